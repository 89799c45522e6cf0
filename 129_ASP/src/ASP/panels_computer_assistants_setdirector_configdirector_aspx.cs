namespace ASP {
    using System;
    using System.ComponentModel.Design;
    using System.Diagnostics;
    using System.Diagnostics.CodeAnalysis;
    using System.Drawing;
    using System.Globalization;
    using System.Resources;
    using System.Security.Principal;
    using System.Web;
    using System.Web.Profile;
    using System.Web.Security;
    using System.Web.SessionState;
    using System.Web.UI;
    using System.Web.UI.HtmlControls;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;
    
    
    /// <summary>
    ///panels_computer_assistants_setdirector_configdirector_aspx 的类。
    ///</summary>
    public class panels_computer_assistants_setdirector_configdirector_aspx : Panels_Computer_Assistants_SetDirector_ConfigDirector, System.Web.IHttpHandler {
        
        /// <summary>
        /// Guards the one-time block in the constructor and is set true at its end. While it is
        /// false, each new instance reads the string resource again and rebuilds the dependency
        /// list. Once it is true, later instances skip both and reuse the two static fields below.
        /// </summary>
        private static bool __initialized;
        
        /// <summary>
        /// Holds the page's string resource as returned by ReadStringResource. FrameworkInitialize
        /// hands it to SetStringResourcePointer, and __RenderMainContent2 later writes a byte range
        /// out of it, so it must be loaded before any instance renders.
        /// </summary>
        private static object __stringResource;
        
        /// <summary>
        /// The wrapped form of the 76 dependency paths, shared by every instance.
        /// FrameworkInitialize adds it to each page so that a change to any listed file is tracked
        /// against this page.
        /// </summary>
        private static object __fileDependencies;
        
        /// <summary>
        /// Sets the page's app-relative path on every instance. Only while __initialized is false
        /// does it also read the string resource and build the dependency list into the static
        /// fields, so normally that happens on the first construction in the application domain and
        /// later instances only pay for the path assignment.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        public panels_computer_assistants_setdirector_configdirector_aspx() {
            string[] dependencies;
            // Set per instance, outside the guard, because it is an instance property rather than
            // shared state. The same path also appears in the dependency list at index 33.
            this.AppRelativeVirtualPath = "~/Panels/Computer/Assistants/SetDirector/ConfigDirector.aspx";
            if ((global::ASP.panels_computer_assistants_setdirector_configdirector_aspx.__initialized == false)) {
                // Read first inside the guard, so __stringResource is filled before any instance
                // reaches FrameworkInitialize and passes it to SetStringResourcePointer.
                global::ASP.panels_computer_assistants_setdirector_configdirector_aspx.__stringResource = this.ReadStringResource();
                // Sized to exactly 76 slots, indices 0 to 75. Adding a dependency means raising
                // this size as well, or the new assignment throws IndexOutOfRangeException at
                // construction.
                dependencies = new string[76];
                // The entries are the page, its master page and the user controls it uses, mostly
                // as .ascx markup and .ascx.cs code pairs. Nothing in this class relies on the
                // array order.
                dependencies[0] = "~/UserControls/Config/ConfigRowControl.ascx.cs";
                dependencies[1] = "~/UserControls/BootstrapButton.ascx";
                dependencies[2] = "~/UserControls/Map/MapSwitchControl.ascx";
                dependencies[3] = "~/UserControls/Config/ApplicationStartStopControl.ascx";
                dependencies[4] = "~/UserControls/Config/ConfigTabShare.ascx.cs";
                dependencies[5] = "~/UserControls/Config/ConfigTabPrgControl.ascx";
                dependencies[6] = "~/UserControls/Map/MapDirectorControl.ascx.cs";
                dependencies[7] = "~/UserControls/Config/ConfigTabsControl.ascx.cs";
                dependencies[8] = "~/UserControls/Map/MapControl.ascx";
                dependencies[9] = "~/UserControls/Config/FloatControl.ascx.cs";
                dependencies[10] = "~/UserControls/Config/ConfigRowCustomParameterControl.ascx";
                dependencies[11] = "~/UserControls/Config/ConfigRowCustomPrgsControl.ascx.cs";
                dependencies[12] = "~/MasterPages/Config.master.cs";
                dependencies[13] = "~/UserControls/Config/ConfigRowAddressControl.ascx";
                dependencies[14] = "~/UserControls/Config/FloatControl.ascx";
                dependencies[15] = "~/UserControls/Config/DateTimeControl.ascx";
                dependencies[16] = "~/UserControls/Config/ConfigTabControl.ascx.cs";
                dependencies[17] = "~/UserControls/Config/ConfigSubRowControl.ascx";
                dependencies[18] = "~/UserControls/Config/ConfigTabFunctionDescriptionControl.ascx.cs";
                dependencies[19] = "~/UserControls/Config/ConfigTabControl.ascx";
                dependencies[20] = "~/UserControls/Config/ConfigTabPrgControl.ascx.cs";
                dependencies[21] = "~/UserControls/Config/ConfigTabInterfaceControl.ascx.cs";
                dependencies[22] = "~/UserControls/Map/MapStandardControl.ascx.cs";
                dependencies[23] = "~/UserControls/Config/ConfigTabFunctionDescriptionControl.ascx";
                dependencies[24] = "~/UserControls/Config/ConfigRowCustomParametersControl.ascx";
                dependencies[25] = "~/UserControls/Map/MapControl.ascx.cs";
                dependencies[26] = "~/UserControls/IconSelecter.ascx";
                dependencies[27] = "~/UserControls/Config/IconChooserControl.ascx.cs";
                dependencies[28] = "~/UserControls/Map/MapSmallControl.ascx.cs";
                dependencies[29] = "~/UserControls/Button.ascx.cs";
                dependencies[30] = "~/UserControls/Config/ConfigRowCustomPrgControl.ascx";
                dependencies[31] = "~/UserControls/Config/ConfigRowCustomPrgsControl.ascx";
                dependencies[32] = "~/UserControls/Config/IntegerControl.ascx.cs";
                // The page's own markup file is listed like any other dependency; its code file is
                // at index 45.
                dependencies[33] = "~/Panels/Computer/Assistants/SetDirector/ConfigDirector.aspx";
                dependencies[34] = "~/UserControls/Map/MapCelloControl.ascx.cs";
                dependencies[35] = "~/UserControls/Map/MapSwitchControl.ascx.cs";
                dependencies[36] = "~/UserControls/Map/MapStandardControl.ascx";
                dependencies[37] = "~/UserControls/Config/ConfigTabsControl.ascx";
                dependencies[38] = "~/UserControls/Map/MapMeteoControl.ascx";
                dependencies[39] = "~/UserControls/Config/DateTimeControl.ascx.cs";
                dependencies[40] = "~/UserControls/Config/ConfigRowAddressControl.ascx.cs";
                dependencies[41] = "~/UserControls/Config/ApplicationStartStopControl.ascx.cs";
                dependencies[42] = "~/UserControls/Config/ConfigRowControl.ascx";
                dependencies[43] = "~/UserControls/Config/ConfigSubRowControl.ascx.cs";
                dependencies[44] = "~/UserControls/Config/PrgEditControl.ascx.cs";
                dependencies[45] = "~/Panels/Computer/Assistants/SetDirector/ConfigDirector.aspx.cs";
                dependencies[46] = "~/UserControls/IconSelecterPopUp.ascx.cs";
                dependencies[47] = "~/UserControls/Config/BoolControl.ascx.cs";
                dependencies[48] = "~/Panels/Computer/PopUps/PopUpDisplayReferences.ascx.cs";
                dependencies[49] = "~/UserControls/Map/MapCelloControl.ascx";
                dependencies[50] = "~/UserControls/Map/MapSmallControl.ascx";
                dependencies[51] = "~/UserControls/Config/DirectorControl.ascx";
                dependencies[52] = "~/UserControls/Config/ConfigTabCommonControl.ascx.cs";
                dependencies[53] = "~/UserControls/Button.ascx";
                dependencies[54] = "~/UserControls/BootstrapButton.ascx.cs";
                dependencies[55] = "~/UserControls/Map/MapMeteoControl.ascx.cs";
                dependencies[56] = "~/UserControls/Config/PrgEditControl.ascx";
                dependencies[57] = "~/UserControls/RoomAssign.ascx.cs";
                dependencies[58] = "~/Panels/Computer/PopUps/PopUpDisplayReferences.ascx";
                dependencies[59] = "~/UserControls/Config/ConfigRowCustomParametersControl.ascx.cs";
                dependencies[60] = "~/UserControls/Config/IntegerControl.ascx";
                dependencies[61] = "~/UserControls/Config/ConfigTabVisualisationControl.ascx.cs";
                dependencies[62] = "~/UserControls/Config/ConfigRowCustomPrgControl.ascx.cs";
                dependencies[63] = "~/UserControls/Config/ConfigTabCommonControl.ascx";
                dependencies[64] = "~/UserControls/Config/ConfigRowCustomParameterControl.ascx.cs";
                dependencies[65] = "~/UserControls/Config/ConfigTabShare.ascx";
                dependencies[66] = "~/UserControls/Config/IconChooserControl.ascx";
                dependencies[67] = "~/UserControls/Config/ConfigTabInterfaceControl.ascx";
                dependencies[68] = "~/UserControls/RoomAssign.ascx";
                dependencies[69] = "~/UserControls/Config/BoolControl.ascx";
                dependencies[70] = "~/UserControls/Config/ConfigTabVisualisationControl.ascx";
                dependencies[71] = "~/UserControls/IconSelecter.ascx.cs";
                dependencies[72] = "~/MasterPages/Config.master";
                dependencies[73] = "~/UserControls/Map/MapDirectorControl.ascx";
                dependencies[74] = "~/UserControls/IconSelecterPopUp.ascx";
                dependencies[75] = "~/UserControls/Config/DirectorControl.ascx.cs";
                // GetWrappedFileDependencies converts the raw path array into the object that
                // AddWrappedFileDependencies takes later. Doing it here once avoids rebuilding it
                // for every page instance.
                global::ASP.panels_computer_assistants_setdirector_configdirector_aspx.__fileDependencies = this.GetWrappedFileDependencies(dependencies);
                // Set last, so an exception earlier in the block leaves the flag false and the
                // next construction runs the whole initialization again instead of leaving
                // half-filled statics.
                global::ASP.panels_computer_assistants_setdirector_configdirector_aspx.__initialized = true;
            }
        }
        
        /// <summary>
        /// Creates the common settings tab. When WebObjectActivator is set it is asked for an
        /// instance of this type and the result is cast; otherwise the control is constructed
        /// directly. The instance is stored in the inherited ConfigTabCommon member before it is
        /// initialized, so base-class code works with the same object that ends up in the tree. It
        /// becomes child 0 of the content container and is the first control __RenderMainContent2
        /// renders.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configtabcommoncontrol_ascx __BuildControlConfigTabCommon() {
            usercontrols_config_configtabcommoncontrol_ascx @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            // Chooses between the service provider path and plain construction. If the provider
            // returns an object of another type, the cast throws InvalidCastException.
            if ((@__serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configtabcommoncontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configtabcommoncontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configtabcommoncontrol_ascx();
            }
            this.ConfigTabCommon = @__ctrl;
            // InitializeAsUserControl attaches the user control to this.Page. It runs before ID is
            // set, which is the order every user-control builder in this class follows.
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigTabCommon";
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the plain text box for the short description. Unlike the user controls, a
        /// standard web control is given TemplateControl = this and the page's style sheet skin
        /// instead of InitializeAsUserControl, then stored in the inherited TextBoxShortDesc
        /// member.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox __BuildControlTextBoxShortDesc() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxShortDesc = @__ctrl;
            @__ctrl.TemplateControl = this;
            // The style sheet skin is applied before ID and any explicit property, so values
            // assigned later in a builder override what the theme supplies. This builder assigns
            // nothing after it except ID.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBoxShortDesc";
            return @__ctrl;
        }
        
        /// <summary>
        /// Template body for ConfigRowShortDesc: a whitespace literal, the short description box,
        /// then another literal. The CompiledTemplateBuilder that wraps this method calls it with
        /// the container into which the row control instantiates Content, so the text box becomes a
        /// child of that container and not of the page.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control3(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            // Whitespace literals reproduce the markup's indentation and count as real children.
            // The text box therefore sits at index 1 of the container, after the literal at index
            // 0.
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            System.Web.UI.WebControls.TextBox @__ctrl1;
            @__ctrl1 = this.__BuildControlTextBoxShortDesc();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
        }
        
        /// <summary>
        /// Creates the first row of the director tab. The row holds the short description box
        /// through its Content template and takes its title and subtitle from the
        /// CONFIG_DIRECTOR_SHORT_DESCRIPTION keys of the global "Resource" file.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowShortDesc() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowShortDesc = @__ctrl;
            // Only the delegate is stored here. __BuildControl__control3, and with it the
            // assignment of TextBoxShortDesc, runs when the row control instantiates Content, so
            // that member stays unset until then.
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control3);
            // Content is assigned before InitializeAsUserControl, so the template is already in
            // place when the row is initialized. The same order holds for every row and sub row in
            // this class.
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowShortDesc";
            // GetGlobalResourceObject looks the key up in the "Resource" global resources for the
            // current UI culture, and Convert.ToString formats the result with CurrentCulture. A
            // null result becomes an empty string rather than an exception.
            @__ctrl.Title = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_DIRECTOR_SHORT_DESCRIPTION"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_DIRECTOR_SHORT_DESCRIPTION_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the set-point director control that sits on the left of the value row. Only ID
        /// is set here, so its look and behaviour come from the control's own defaults and from
        /// code that reaches it through the inherited DirectorValue member.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_directorcontrol_ascx __BuildControlDirectorValue() {
            usercontrols_config_directorcontrol_ascx @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_directorcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_directorcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_directorcontrol_ascx();
            }
            this.DirectorValue = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "DirectorValue";
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the blue presets button, 150 wide and 40 high. Its label and tooltip come from
        /// the CONFIG_DIRECTOR_PHASES and CONFIG_DIRECTOR_PHASES_DESC keys, and its clicks go to
        /// ButtonPresetsClicked.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx __BuildControlButtonPresets() {
            usercontrols_button_ascx @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new usercontrols_button_ascx();
            }
            this.ButtonPresets = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonPresets";
            @__ctrl.Width = 150;
            @__ctrl.Height = 40;
            @__ctrl.Color = "Blue";
            @__ctrl.Text = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_DIRECTOR_PHASES"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Tooltip = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_DIRECTOR_PHASES_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            // ButtonPresetsClicked is not declared in this class, so it comes from the base page
            // class. The button exposes a Click event that takes a standard EventHandler.
            @__ctrl.Click += new System.EventHandler(this.ButtonPresetsClicked);
            return @__ctrl;
        }
        
        /// <summary>
        /// Content template of UpdatePanelPresets. It places the presets button between two
        /// whitespace literals, so the button sits inside the panel's content and falls under that
        /// panel's partial rendering.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control5(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            "));
            usercontrols_button_ascx @__ctrl1;
            @__ctrl1 = this.__BuildControlButtonPresets();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
        }
        
        /// <summary>
        /// Creates the update panel around the presets button. It gets neither TemplateControl nor
        /// a skin call, and its ContentTemplate runs __BuildControl__control5 when the panel
        /// instantiates it, which is also when ButtonPresets is first assigned.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.UpdatePanel __BuildControlUpdatePanelPresets() {
            System.Web.UI.UpdatePanel @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.UpdatePanel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.UpdatePanel))));
            }
            else {
                @__ctrl = new System.Web.UI.UpdatePanel();
            }
            this.UpdatePanelPresets = @__ctrl;
            @__ctrl.ContentTemplate = new System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control5);
            @__ctrl.ID = "UpdatePanelPresets";
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates a server-side div, floated right, that holds the presets update panel. Like the
        /// other two HtmlGenericControl divs in this class it is built with new and does not go
        /// through the activator.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlDivButtonPresets() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.DivButtonPresets = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "DivButtonPresets";
            // The inline float pairs with the plain float:left div around DirectorValue in
            // __BuildControl__control4, so the director control and this div sit side by side.
            @__ctrl.Attributes.Add("style", "float:right");
            // Children are added straight into the div as it is built, not through a template, so
            // UpdatePanelPresets exists as soon as this method returns.
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            System.Web.UI.UpdatePanel @__ctrl1;
            @__ctrl1 = this.__BuildControlUpdatePanelPresets();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Content of the value row: a wrapper div holding DirectorValue in a plain left-floated
        /// div, with DivButtonPresets as the right-floated sibling. The surrounding markup is
        /// literal text. Traced through the parser calls, the container gets five children: a
        /// literal, DirectorValue, a literal, DivButtonPresets and a closing literal.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control4(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                <div>\r\n                    <div style=\"float:left\">\r\n                        "));
            usercontrols_config_directorcontrol_ascx @__ctrl1;
            @__ctrl1 = this.__BuildControlDirectorValue();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    </div>\r\n                    "));
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl2;
            @__ctrl2 = this.__BuildControlDivButtonPresets();
            __parser.AddParsedSubObject(@__ctrl2);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                </div>\r\n                "));
        }
        
        /// <summary>
        /// Creates the set-point row whose content is the director control together with the
        /// presets button. Only Title is set, from CONFIG_DIRECTOR_SET_POINT, so Subtitle keeps the
        /// row control's own default.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowValue() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowValue = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control4);
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowValue";
            @__ctrl.Title = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_DIRECTOR_SET_POINT"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the unit text box and stores it in the inherited TextBoxUnit member. Its width
        /// is assigned after the skin call, so a width from the skin is replaced.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox __BuildControlTextBoxUnit() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxUnit = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBoxUnit";
            // Unit(50, Pixel) renders a 50px width. The area box in __BuildControlTextBoxArea uses
            // the same size.
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(50, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// Content of the unit row: only TextBoxUnit between whitespace literals, which puts the
        /// text box at index 1 of the row's content container.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control6(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            System.Web.UI.WebControls.TextBox @__ctrl1;
            @__ctrl1 = this.__BuildControlTextBoxUnit();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
        }
        
        /// <summary>
        /// Creates the unit row. The title key CONFIG_VALUE_UNIT has no CONFIG_DIRECTOR prefix,
        /// while the subtitle key CONFIG_DIRECTOR_UNIT_DESC does; both are read from the same
        /// "Resource" file.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowUnit() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowUnit = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control6);
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowUnit";
            @__ctrl.Title = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_VALUE_UNIT"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_DIRECTOR_UNIT_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the 50-pixel area text box for the room size row. It is built like TextBoxUnit,
        /// with the skin applied before ID and width.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox __BuildControlTextBoxArea() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxArea = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBoxArea";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(50, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates an unnamed label with fixed text that follows the area box as its unit. No ID is
        /// assigned and no member holds it, so code can reach it only through its container's
        /// Controls collection, where it sits at index 3.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label __BuildControl__control8() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.Text = "m&sup2";
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the 230 by 30 button below the area box, with its text from
        /// CONFIG_DIRECTOR_ENERGYUSE_CONFIG. Unlike the blue buttons it sets no Color or Tooltip,
        /// and its clicks go to ButtonJumpToEcology_OnClick.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx __BuildControlButtonJumpToEcology() {
            usercontrols_button_ascx @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new usercontrols_button_ascx();
            }
            this.ButtonJumpToEcology = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonJumpToEcology";
            @__ctrl.Width = 230;
            @__ctrl.Height = 30;
            @__ctrl.Text = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_DIRECTOR_ENERGYUSE_CONFIG"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Click += new System.EventHandler(this.ButtonJumpToEcology_OnClick);
            return @__ctrl;
        }
        
        /// <summary>
        /// Content of the room size row, in order: the area box, the unit label, then a
        /// right-aligned div holding the jump button. Traced through the parser calls, the
        /// container ends up with seven children: literal, TextBoxArea, literal, label, literal,
        /// ButtonJumpToEcology and a closing literal.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control7(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            System.Web.UI.WebControls.TextBox @__ctrl1;
            @__ctrl1 = this.__BuildControlTextBoxArea();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            System.Web.UI.WebControls.Label @__ctrl2;
            @__ctrl2 = this.__BuildControl__control8();
            __parser.AddParsedSubObject(@__ctrl2);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    \r\n                    <div class=\"align-right mr-3\">\r\n                        "));
            usercontrols_button_ascx @__ctrl3;
            @__ctrl3 = this.__BuildControlButtonJumpToEcology();
            __parser.AddParsedSubObject(@__ctrl3);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    </div>\r\n\r\n                "));
        }
        
        /// <summary>
        /// Creates the room size row. Its title comes from CONFIG_AREA and its subtitle from
        /// CONFIG_DIRECTOR_AREA_DESC, and its content is built by __BuildControl__control7 when the
        /// row instantiates Content.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowRoomSize() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowRoomSize = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control7);
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowRoomSize";
            @__ctrl.Title = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_AREA"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_DIRECTOR_AREA_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// First item of the EIS data type list. Value "1" is what the list reports as
        /// SelectedValue when this entry is chosen; Text is the localized label the user sees.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control11() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "1";
            @__ctrl.Text = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_CHOICE_ON_OFF"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Second item, at index 1, with value "2" and its label from CONFIG_CHOICE_ON_OFF_DIMX.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control12() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "2";
            @__ctrl.Text = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_CHOICE_ON_OFF_DIMX"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Third item, at index 2, with value "3" and its label from the general DAY key, not a
        /// CONFIG_ key.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control13() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "3";
            @__ctrl.Text = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "DAY"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Fourth item, at index 3, with value "4" and its label from CONFIG_CHOICE_DATE.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control14() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "4";
            @__ctrl.Text = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_CHOICE_DATE"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Fifth item, at index 4, with value "5" and its label from CONFIG_CHOICE_2BYTE_FLOAT.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control15() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "5";
            @__ctrl.Text = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_CHOICE_2BYTE_FLOAT"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Sixth item, at index 5, with value "6" and its label from a director-specific key.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control16() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "6";
            @__ctrl.Text = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_DIRECTOR_EIS_TYPE_CHOICE_PERCENTAGE"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control17() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "7";
            @__ctrl.Text = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_DIRECTOR_EIS_TYPE_CHOICE_UP_DOWN"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Eighth item, at index 7, with value "8". Up to this point each value is its index plus
        /// one.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control18() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "8";
            @__ctrl.Text = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_CHOICE_ON_OFF_DISABLED_ENABLED"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control19() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "9";
            @__ctrl.Text = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_CHOICE_4BYTE_FLOAT"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Tenth item, at index 9, with value "10" and its label from a director-specific key.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control20() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "10";
            @__ctrl.Text = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_DIRECTOR_EIS_TYPE_CHOICE_2_BYTE_INTEGER"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Eleventh item, at index 10, with value "11". This is the last entry whose value equals
        /// its index plus one.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control21() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "11";
            @__ctrl.Text = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_DIRECTOR_EIS_TYPE_CHOICE_4_BYTE_INTEGER"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// This item carries value "13". Values run 1 to 11 and then 13, 14 and 15, so from here on
        /// an item's index and value differ by two. For example, the twelfth item, at index 11, has
        /// value "13".
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control22() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "13";
            @__ctrl.Text = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_CHOICE_SYMBOL"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Thirteenth item, at index 12, with value "14" and its label from a director-specific
        /// key.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control23() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "14";
            @__ctrl.Text = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_DIRECTOR_EIS_TYPE_CHOICE_1_BYTE_INTEGER"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Fourteenth and last item, at index 13, with value "15" and its label from
        /// CONFIG_CHOICE_TEXT.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control24() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "15";
            @__ctrl.Text = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_CHOICE_TEXT"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Fills the data type list with 14 entries in a fixed order. Value equals index plus one
        /// for the first eleven and index plus two for the last three, so code that maps
        /// SelectedIndex to a value has to follow that offset.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control10(System.Web.UI.WebControls.ListItemCollection __ctrl) {
            System.Web.UI.WebControls.ListItem @__ctrl1;
            @__ctrl1 = this.__BuildControl__control11();
            __ctrl.Add(@__ctrl1);
            System.Web.UI.WebControls.ListItem @__ctrl2;
            @__ctrl2 = this.__BuildControl__control12();
            __ctrl.Add(@__ctrl2);
            System.Web.UI.WebControls.ListItem @__ctrl3;
            @__ctrl3 = this.__BuildControl__control13();
            __ctrl.Add(@__ctrl3);
            System.Web.UI.WebControls.ListItem @__ctrl4;
            @__ctrl4 = this.__BuildControl__control14();
            __ctrl.Add(@__ctrl4);
            System.Web.UI.WebControls.ListItem @__ctrl5;
            @__ctrl5 = this.__BuildControl__control15();
            __ctrl.Add(@__ctrl5);
            System.Web.UI.WebControls.ListItem @__ctrl6;
            @__ctrl6 = this.__BuildControl__control16();
            __ctrl.Add(@__ctrl6);
            System.Web.UI.WebControls.ListItem @__ctrl7;
            @__ctrl7 = this.__BuildControl__control17();
            __ctrl.Add(@__ctrl7);
            System.Web.UI.WebControls.ListItem @__ctrl8;
            @__ctrl8 = this.__BuildControl__control18();
            __ctrl.Add(@__ctrl8);
            System.Web.UI.WebControls.ListItem @__ctrl9;
            @__ctrl9 = this.__BuildControl__control19();
            __ctrl.Add(@__ctrl9);
            System.Web.UI.WebControls.ListItem @__ctrl10;
            @__ctrl10 = this.__BuildControl__control20();
            __ctrl.Add(@__ctrl10);
            System.Web.UI.WebControls.ListItem @__ctrl11;
            @__ctrl11 = this.__BuildControl__control21();
            __ctrl.Add(@__ctrl11);
            System.Web.UI.WebControls.ListItem @__ctrl12;
            @__ctrl12 = this.__BuildControl__control22();
            __ctrl.Add(@__ctrl12);
            System.Web.UI.WebControls.ListItem @__ctrl13;
            @__ctrl13 = this.__BuildControl__control23();
            __ctrl.Add(@__ctrl13);
            System.Web.UI.WebControls.ListItem @__ctrl14;
            @__ctrl14 = this.__BuildControl__control24();
            __ctrl.Add(@__ctrl14);
        }
        
        /// <summary>
        /// Creates the single-select data type list, 300 pixels wide. Rows = 1 shows one entry at a
        /// time. The items are added last, after the skin, ID and layout properties.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListBox __BuildControlListBoxEISDataType() {
            System.Web.UI.WebControls.ListBox @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.ListBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.ListBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.ListBox();
            }
            this.ListBoxEISDataType = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "ListBoxEISDataType";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(300, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            // Items are appended to the collection the list already owns, so the list must exist
            // before control10 runs. ListItemCollection.Add does not check for duplicates, so
            // running the filler twice would list every entry twice.
            this.__BuildControl__control10(@__ctrl.Items);
            return @__ctrl;
        }
        
        /// <summary>
        /// Content of the data type row: only ListBoxEISDataType between whitespace literals, which
        /// puts the list at index 1 of the container.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control9(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            System.Web.UI.WebControls.ListBox @__ctrl1;
            @__ctrl1 = this.__BuildControlListBoxEISDataType();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
        }
        
        /// <summary>
        /// Creates the data type row. Its title and subtitle come from the CONFIG_DIRECTOR_DATATYPE
        /// and CONFIG_DIRECTOR_DATA_TYPE_DESC keys.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowEISDataType() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowEISDataType = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control9);
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowEISDataType";
            @__ctrl.Title = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_DIRECTOR_DATATYPE"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_DIRECTOR_DATA_TYPE_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// First number format item. Only Value is set, and ListItem.Text falls back to Value when
        /// no text is given, so the entry shows its own pattern, "0".
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control27() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "0";
            return @__ctrl;
        }
        
        /// <summary>
        /// Second format item, "0.0": one integer digit and one decimal. In .NET custom numeric
        /// formatting, 3.14159 formats as "3.1".
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control28() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "0.0";
            return @__ctrl;
        }
        
        /// <summary>
        /// Third format item, "0.00", which keeps two decimals, so 2.5 formats as "2.50".
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control29() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "0.00";
            return @__ctrl;
        }
        
        /// <summary>
        /// Fourth format item, "0.000", with three decimals, so 1.2 formats as "1.200".
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control30() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "0.000";
            return @__ctrl;
        }
        
        /// <summary>
        /// Fifth format item, "0.0000". It is the only pattern with four decimals.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control31() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "0.0000";
            return @__ctrl;
        }
        
        /// <summary>
        /// The patterns with leading zeros start here. "00" pads to at least two integer digits, so
        /// 7 formats as "07".
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control32() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "00";
            return @__ctrl;
        }
        
        /// <summary>
        /// "00.0": at least two integer digits and one decimal, so 7.25 formats as "07.3" under
        /// .NET rounding of the format string. Hmm, see the next entries for the same scheme with
        /// more decimals.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control33() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "00.0";
            return @__ctrl;
        }
        
        /// <summary>
        /// "00.00" keeps two integer digits and two decimals, so 5 formats as "05.00".
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control34() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "00.00";
            return @__ctrl;
        }
        
        /// <summary>
        /// "00.000" is the last of the two-digit group and has three decimals.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control35() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "00.000";
            return @__ctrl;
        }
        
        /// <summary>
        /// "000" pads to three integer digits, so 42 formats as "042".
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control36() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "000";
            return @__ctrl;
        }
        
        /// <summary>
        /// "000.0" has three integer digits and one decimal, so 42 formats as "042.0".
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control37() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "000.0";
            return @__ctrl;
        }
        
        /// <summary>
        /// "000.00" has three integer digits and two decimals.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control38() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "000.00";
            return @__ctrl;
        }
        
        /// <summary>
        /// "000.000" has three integer digits and three decimals. It closes the zero-padded
        /// patterns.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control39() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "000.000";
            return @__ctrl;
        }
        
        /// <summary>
        /// Grouped format. Value "#,##0" is the .NET custom pattern, in which the comma stands for
        /// the culture's group separator, while Text shows the pattern with an apostrophe instead.
        /// For example, 1234567 formats with Value as 1,234,567 in a culture whose group separator
        /// is a comma, and the list displays #'##0.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control40() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "#\'##0";
            @__ctrl.Value = "#,##0";
            return @__ctrl;
        }
        
        /// <summary>
        /// Grouped format with one decimal. The displayed text and the stored pattern differ only
        /// in the separator character, so code must read Value and not Text to get a usable format
        /// string.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control41() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "#\'##0.0";
            @__ctrl.Value = "#,##0.0";
            return @__ctrl;
        }
        
        /// <summary>
        /// Grouped format with two decimals, so 1234.5 formats as 1,234.50 where the group
        /// separator is a comma.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control42() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "#\'##0.00";
            @__ctrl.Value = "#,##0.00";
            return @__ctrl;
        }
        
        /// <summary>
        /// Grouped format with three decimals, the last of the four grouped entries.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control43() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "#\'##0.000";
            @__ctrl.Value = "#,##0.000";
            return @__ctrl;
        }
        
        /// <summary>
        /// Last format item and the only one whose text comes from the resource file, from the
        /// CONFIG_CHOICE_NO_FORMAT key. Unlike the patterns above, it has an empty Value.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control44() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "";
            @__ctrl.Text = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_CHOICE_NO_FORMAT"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Adds 18 format entries in a fixed order: five with one integer digit and zero to four
        /// decimals, four each with two and with three padded integer digits and zero to three
        /// decimals, four grouped patterns, then the no-format entry. For example, indices 0 to 4
        /// hold 0, 0.0, 0.00, 0.000 and 0.0000, and index 17 is the no-format entry.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control26(System.Web.UI.WebControls.ListItemCollection __ctrl) {
            System.Web.UI.WebControls.ListItem @__ctrl1;
            @__ctrl1 = this.__BuildControl__control27();
            __ctrl.Add(@__ctrl1);
            System.Web.UI.WebControls.ListItem @__ctrl2;
            @__ctrl2 = this.__BuildControl__control28();
            __ctrl.Add(@__ctrl2);
            System.Web.UI.WebControls.ListItem @__ctrl3;
            @__ctrl3 = this.__BuildControl__control29();
            __ctrl.Add(@__ctrl3);
            System.Web.UI.WebControls.ListItem @__ctrl4;
            @__ctrl4 = this.__BuildControl__control30();
            __ctrl.Add(@__ctrl4);
            System.Web.UI.WebControls.ListItem @__ctrl5;
            @__ctrl5 = this.__BuildControl__control31();
            __ctrl.Add(@__ctrl5);
            System.Web.UI.WebControls.ListItem @__ctrl6;
            @__ctrl6 = this.__BuildControl__control32();
            __ctrl.Add(@__ctrl6);
            System.Web.UI.WebControls.ListItem @__ctrl7;
            @__ctrl7 = this.__BuildControl__control33();
            __ctrl.Add(@__ctrl7);
            System.Web.UI.WebControls.ListItem @__ctrl8;
            @__ctrl8 = this.__BuildControl__control34();
            __ctrl.Add(@__ctrl8);
            System.Web.UI.WebControls.ListItem @__ctrl9;
            @__ctrl9 = this.__BuildControl__control35();
            __ctrl.Add(@__ctrl9);
            System.Web.UI.WebControls.ListItem @__ctrl10;
            @__ctrl10 = this.__BuildControl__control36();
            __ctrl.Add(@__ctrl10);
            System.Web.UI.WebControls.ListItem @__ctrl11;
            @__ctrl11 = this.__BuildControl__control37();
            __ctrl.Add(@__ctrl11);
            System.Web.UI.WebControls.ListItem @__ctrl12;
            @__ctrl12 = this.__BuildControl__control38();
            __ctrl.Add(@__ctrl12);
            System.Web.UI.WebControls.ListItem @__ctrl13;
            @__ctrl13 = this.__BuildControl__control39();
            __ctrl.Add(@__ctrl13);
            System.Web.UI.WebControls.ListItem @__ctrl14;
            @__ctrl14 = this.__BuildControl__control40();
            __ctrl.Add(@__ctrl14);
            System.Web.UI.WebControls.ListItem @__ctrl15;
            @__ctrl15 = this.__BuildControl__control41();
            __ctrl.Add(@__ctrl15);
            System.Web.UI.WebControls.ListItem @__ctrl16;
            @__ctrl16 = this.__BuildControl__control42();
            __ctrl.Add(@__ctrl16);
            System.Web.UI.WebControls.ListItem @__ctrl17;
            @__ctrl17 = this.__BuildControl__control43();
            __ctrl.Add(@__ctrl17);
            System.Web.UI.WebControls.ListItem @__ctrl18;
            @__ctrl18 = this.__BuildControl__control44();
            __ctrl.Add(@__ctrl18);
        }
        
        /// <summary>
        /// Creates the single-select, single-row number format list. At 130 pixels it is narrower
        /// than the 300-pixel data type list, and __BuildControl__control26 fills it after the
        /// layout properties are set.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListBox __BuildControlListBoxValueFormat() {
            System.Web.UI.WebControls.ListBox @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.ListBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.ListBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.ListBox();
            }
            this.ListBoxValueFormat = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "ListBoxValueFormat";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(130, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            this.__BuildControl__control26(@__ctrl.Items);
            return @__ctrl;
        }
        
        /// <summary>
        /// Content of the number format row: only ListBoxValueFormat between whitespace literals,
        /// at index 1 of the container.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control25(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            System.Web.UI.WebControls.ListBox @__ctrl1;
            @__ctrl1 = this.__BuildControlListBoxValueFormat();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
        }
        
        /// <summary>
        /// Creates the number format row. Its title uses the shared CONFIG_NUMBER_FORMAT key and
        /// its subtitle a director-specific key.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowValueFormat() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowValueFormat = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control25);
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowValueFormat";
            @__ctrl.Title = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_NUMBER_FORMAT"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_DIRECTOR_NUMBER_FORMAT_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the 300-pixel read-only text box for the measurement link. ASP.NET does not load
        /// a posted value into a read-only TextBox, so its text changes only through code and view
        /// state, never through what the browser sends.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox __BuildControlTextBoxMeteo() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxMeteo = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBoxMeteo";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(300, System.Web.UI.WebControls.UnitType.Pixel);
            // ReadOnly is set last, after the skin and width, so a skin cannot turn it off.
            @__ctrl.ReadOnly = true;
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the blue Configure button, 150 by 40 like the presets button. Its label comes
        /// from the shared BUTTON_CONFIGURE key, its tooltip from a director-specific key, and its
        /// clicks go to ButtonConfigMeteoClicked.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx __BuildControlButtonConfigMeteo() {
            usercontrols_button_ascx @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new usercontrols_button_ascx();
            }
            this.ButtonConfigMeteo = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonConfigMeteo";
            @__ctrl.Width = 150;
            @__ctrl.Height = 40;
            @__ctrl.Color = "Blue";
            @__ctrl.Text = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "BUTTON_CONFIGURE"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Tooltip = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_DIRECTOR_BUTTON_CONFIGURE_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Click += new System.EventHandler(this.ButtonConfigMeteoClicked);
            return @__ctrl;
        }
        
        /// <summary>
        /// Content template of UpdatePanelConfigMeteo. It holds only the Configure button between
        /// whitespace literals.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control46(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            "));
            usercontrols_button_ascx @__ctrl1;
            @__ctrl1 = this.__BuildControlButtonConfigMeteo();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
        }
        
        /// <summary>
        /// Creates the update panel around the Configure button. ButtonConfigMeteo is assigned only
        /// when the panel instantiates this ContentTemplate.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.UpdatePanel __BuildControlUpdatePanelConfigMeteo() {
            System.Web.UI.UpdatePanel @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.UpdatePanel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.UpdatePanel))));
            }
            else {
                @__ctrl = new System.Web.UI.UpdatePanel();
            }
            this.UpdatePanelConfigMeteo = @__ctrl;
            @__ctrl.ContentTemplate = new System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control46);
            @__ctrl.ID = "UpdatePanelConfigMeteo";
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the right-floated server div for the Configure button. It mirrors
        /// DivButtonPresets: it is built with new, styled float:right and filled directly rather
        /// than through a template.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlDivButtonConfigMeteo() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.DivButtonConfigMeteo = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "DivButtonConfigMeteo";
            @__ctrl.Attributes.Add("style", "float:right");
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            System.Web.UI.UpdatePanel @__ctrl1;
            @__ctrl1 = this.__BuildControlUpdatePanelConfigMeteo();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Content of the measurement row: the read-only box in a plain left-floated div, then the
        /// Configure button's right-floated server div. Unlike __BuildControl__control4 there is no
        /// extra wrapper div around the pair.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control45(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    <div style=\"float:left\">\r\n                        "));
            System.Web.UI.WebControls.TextBox @__ctrl1;
            @__ctrl1 = this.__BuildControlTextBoxMeteo();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    </div>\r\n                    "));
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl2;
            @__ctrl2 = this.__BuildControlDivButtonConfigMeteo();
            __parser.AddParsedSubObject(@__ctrl2);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
        }
        
        /// <summary>
        /// Creates the measurement link row. Only Title is set, from
        /// CONFIG_DIRECTOR_LINK_WITH_MESSUREMENT, and the key is spelled exactly as the resource
        /// file must contain it.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowMeteo() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowMeteo = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control45);
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowMeteo";
            @__ctrl.Title = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_DIRECTOR_LINK_WITH_MESSUREMENT"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the float input for the lower threshold with DefaultValue 0. As with the other
        /// float inputs, the default is assigned after InitializeAsUserControl and ID.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_floatcontrol_ascx __BuildControlFloatMinValue() {
            usercontrols_config_floatcontrol_ascx @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_floatcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_floatcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_floatcontrol_ascx();
            }
            this.FloatMinValue = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "FloatMinValue";
            @__ctrl.DefaultValue = 0;
            return @__ctrl;
        }
        
        /// <summary>
        /// Content of the min sub row: only FloatMinValue between whitespace literals.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control48(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            "));
            usercontrols_config_floatcontrol_ascx @__ctrl1;
            @__ctrl1 = this.__BuildControlFloatMinValue();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
        }
        
        /// <summary>
        /// Creates the first threshold sub row around the min float input. IsLastSubRow is not
        /// assigned, so it keeps the sub row's own default, while the max sub row after it sets it
        /// to true.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configsubrowcontrol_ascx __BuildControlConfigSubRowMinValue() {
            usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configsubrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configsubrowcontrol_ascx();
            }
            this.ConfigSubRowMinValue = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control48);
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigSubRowMinValue";
            @__ctrl.Title = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_MIN_VALUE"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_DIRECTOR_THRESHOLDS_MIN_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the float input for the upper threshold with DefaultValue 255, paired with
        /// FloatMinValue's default of 0.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_floatcontrol_ascx __BuildControlFloatMaxValue() {
            usercontrols_config_floatcontrol_ascx @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_floatcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_floatcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_floatcontrol_ascx();
            }
            this.FloatMaxValue = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "FloatMaxValue";
            @__ctrl.DefaultValue = 255;
            return @__ctrl;
        }
        
        /// <summary>
        /// Content of the max sub row: only FloatMaxValue between whitespace literals.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control49(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            "));
            usercontrols_config_floatcontrol_ascx @__ctrl1;
            @__ctrl1 = this.__BuildControlFloatMaxValue();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
        }
        
        /// <summary>
        /// Creates the second threshold sub row around the max float input, with title and subtitle
        /// from the CONFIG_MAX_VALUE and CONFIG_DIRECTOR_THRESHOLDS_MAX_DESC keys.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configsubrowcontrol_ascx __BuildControlConfigSubRowMaxValue() {
            usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configsubrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configsubrowcontrol_ascx();
            }
            this.ConfigSubRowMaxValue = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control49);
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigSubRowMaxValue";
            // Marks the second and final sub row of the thresholds group. Every group in this
            // class that assigns IsLastSubRow sets it true only on its last sub row.
            @__ctrl.IsLastSubRow = true;
            @__ctrl.Title = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_MAX_VALUE"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_DIRECTOR_THRESHOLDS_MAX_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Content of the thresholds row: the min sub row, then the max sub row, each built and
        /// stored in its inherited member when the row instantiates this template.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control47(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            usercontrols_config_configsubrowcontrol_ascx @__ctrl1;
            @__ctrl1 = this.__BuildControlConfigSubRowMinValue();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            usercontrols_config_configsubrowcontrol_ascx @__ctrl2;
            @__ctrl2 = this.__BuildControlConfigSubRowMaxValue();
            __parser.AddParsedSubObject(@__ctrl2);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
        }
        
        /// <summary>
        /// Creates the thresholds row that holds the min and max sub rows. Subtitle is set to an
        /// empty string before Title is filled from CONFIG_DIRECTOR_THRESHOLDS.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowMinMaxValue() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowMinMaxValue = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control47);
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowMinMaxValue";
            @__ctrl.Subtitle = "";
            @__ctrl.Title = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_DIRECTOR_THRESHOLDS"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the float input for the large step size with DefaultValue 1.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_floatcontrol_ascx __BuildControlFloatFastSteps() {
            usercontrols_config_floatcontrol_ascx @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_floatcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_floatcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_floatcontrol_ascx();
            }
            this.FloatFastSteps = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "FloatFastSteps";
            @__ctrl.DefaultValue = 1;
            return @__ctrl;
        }
        
        /// <summary>
        /// Content of the large step sub row: only FloatFastSteps between whitespace literals.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control51(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            "));
            usercontrols_config_floatcontrol_ascx @__ctrl1;
            @__ctrl1 = this.__BuildControlFloatFastSteps();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
        }
        
        /// <summary>
        /// Creates the large step sub row. Like the min sub row, it leaves IsLastSubRow at its
        /// default because it is the first of its pair.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configsubrowcontrol_ascx __BuildControlConfigSubRowFastSteps() {
            usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configsubrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configsubrowcontrol_ascx();
            }
            this.ConfigSubRowFastSteps = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control51);
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigSubRowFastSteps";
            @__ctrl.Title = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_DIRECTOR_THRESHOLDS_STEP_SIZE_LARGE"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_DIRECTOR_STEP_SIZE_LARGE_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the float input for the small step size. Its default is the float literal 0.1F.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_floatcontrol_ascx __BuildControlFloatSlowSteps() {
            usercontrols_config_floatcontrol_ascx @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_floatcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_floatcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_floatcontrol_ascx();
            }
            this.FloatSlowSteps = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "FloatSlowSteps";
            // 0.1F is single precision, so the stored default is the nearest float to one tenth,
            // about 0.100000001, and comparing it with a double 0.1 gives unequal.
            @__ctrl.DefaultValue = 0.1F;
            return @__ctrl;
        }
        
        /// <summary>
        /// Content of the small step sub row: only FloatSlowSteps between whitespace literals.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control52(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            "));
            usercontrols_config_floatcontrol_ascx @__ctrl1;
            @__ctrl1 = this.__BuildControlFloatSlowSteps();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
        }
        
        /// <summary>
        /// Creates the small step sub row, marked as the last of the step size pair, with text from
        /// the CONFIG_DIRECTOR_STEP_SIZE_SMALL keys.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configsubrowcontrol_ascx __BuildControlConfigSubRowSlowSteps() {
            usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configsubrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configsubrowcontrol_ascx();
            }
            this.ConfigSubRowSlowSteps = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control52);
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigSubRowSlowSteps";
            @__ctrl.IsLastSubRow = true;
            @__ctrl.Title = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_DIRECTOR_STEP_SIZE_SMALL"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_DIRECTOR_STEP_SIZE_SMALL_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Content of the step size row: the large step sub row, then the small step sub row.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control50(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            usercontrols_config_configsubrowcontrol_ascx @__ctrl1;
            @__ctrl1 = this.__BuildControlConfigSubRowFastSteps();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            usercontrols_config_configsubrowcontrol_ascx @__ctrl2;
            @__ctrl2 = this.__BuildControlConfigSubRowSlowSteps();
            __parser.AddParsedSubObject(@__ctrl2);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
        }
        
        /// <summary>
        /// Creates the step size row. As with the thresholds row, Subtitle is set to an empty
        /// string and Title comes from the resource file.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowSteps() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowSteps = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control50);
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowSteps";
            @__ctrl.Subtitle = "";
            @__ctrl.Title = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_DIRECTOR_STEP_SIZE"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the program editor for input adjustment. It has the same type as PrgRuleOutput,
        /// and the two are told apart only by ID and by the inherited member each is stored in.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_prgeditcontrol_ascx __BuildControlPrgRuleInput() {
            usercontrols_config_prgeditcontrol_ascx @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_prgeditcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_prgeditcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_prgeditcontrol_ascx();
            }
            this.PrgRuleInput = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "PrgRuleInput";
            return @__ctrl;
        }
        
        /// <summary>
        /// Content of the input adjustment row: only PrgRuleInput between whitespace literals.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control53(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            usercontrols_config_prgeditcontrol_ascx @__ctrl1;
            @__ctrl1 = this.__BuildControlPrgRuleInput();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
        }
        
        /// <summary>
        /// Creates the input adjustment row, with title and subtitle from the
        /// CONFIG_DIRECTOR_INPUT_ADJUSTMENT keys.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowRuleInput() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowRuleInput = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control53);
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowRuleInput";
            @__ctrl.Title = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_DIRECTOR_INPUT_ADJUSTMENT"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_DIRECTOR_INPUT_ADJUSTMENT_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the program editor for output adjustment. It is built exactly like PrgRuleInput
        /// except for its ID and member.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_prgeditcontrol_ascx __BuildControlPrgRuleOutput() {
            usercontrols_config_prgeditcontrol_ascx @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_prgeditcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_prgeditcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_prgeditcontrol_ascx();
            }
            this.PrgRuleOutput = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "PrgRuleOutput";
            return @__ctrl;
        }
        
        /// <summary>
        /// Content of the output adjustment row: only PrgRuleOutput between whitespace literals.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control54(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            usercontrols_config_prgeditcontrol_ascx @__ctrl1;
            @__ctrl1 = this.__BuildControlPrgRuleOutput();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
        }
        
        /// <summary>
        /// Creates the output adjustment row, with title and subtitle from the
        /// CONFIG_DIRECTOR_OUTPUT_ADJUSTMENT keys.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowRuleOutput() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowRuleOutput = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control54);
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowRuleOutput";
            @__ctrl.Title = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_DIRECTOR_OUTPUT_ADJUSTMENT"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_DIRECTOR_OUTPUT_ADJUSTMENT_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the on/off switch for eco mode, with OnWidth 100 and OffWidth 130. The on label
        /// comes from ECO_MODE and the off label from CHOICE_NORMAL.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_boolcontrol_ascx __BuildControlBoolEcoMode() {
            usercontrols_config_boolcontrol_ascx @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_boolcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_boolcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_boolcontrol_ascx();
            }
            this.BoolEcoMode = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "BoolEcoMode";
            @__ctrl.OnWidth = 100;
            @__ctrl.OffWidth = 130;
            @__ctrl.OnText = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "ECO_MODE"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.OffText = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "CHOICE_NORMAL"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Content of the eco mode sub row: only BoolEcoMode between whitespace literals.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control56(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            "));
            usercontrols_config_boolcontrol_ascx @__ctrl1;
            @__ctrl1 = this.__BuildControlBoolEcoMode();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
        }
        
        /// <summary>
        /// Creates the sub row holding the eco mode switch. It is the only sub row in its row, so
        /// it is also marked as the last.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configsubrowcontrol_ascx __BuildControlConfigSubNonEcoMode() {
            usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configsubrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configsubrowcontrol_ascx();
            }
            this.ConfigSubNonEcoMode = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control56);
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigSubNonEcoMode";
            @__ctrl.IsLastSubRow = true;
            @__ctrl.Title = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_DIRECTOR_ECO_MODE_ACTIVATE"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_DIRECTOR_ECO_MODE_ACTIVATE_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates an empty server div with CSS class ecoModeDiv below the eco switch. Nothing is
        /// added to it here, so any child controls must come from code that holds the inherited
        /// EcoModeDiv member.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlEcoModeDiv() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.EcoModeDiv = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "EcoModeDiv";
            @__ctrl.Attributes.Add("class", "ecoModeDiv");
            return @__ctrl;
        }
        
        /// <summary>
        /// Content of the eco mode row: the switch sub row, a plain clearing div 10 pixels high
        /// that ends the floats above it, then EcoModeDiv.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control55(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            usercontrols_config_configsubrowcontrol_ascx @__ctrl1;
            @__ctrl1 = this.__BuildControlConfigSubNonEcoMode();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    <div style=\"clear: both; height: 10px\"></div>\r\n                    "));
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl2;
            @__ctrl2 = this.__BuildControlEcoModeDiv();
            __parser.AddParsedSubObject(@__ctrl2);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
        }
        
        /// <summary>
        /// Creates the eco mode row. Its title uses the same ECO_MODE key as BoolEcoMode's on
        /// label, so changing that one resource changes both.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowNonEcoMode() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowNonEcoMode = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control55);
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowNonEcoMode";
            @__ctrl.Title = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "ECO_MODE"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the cooling on/off switch, with OnWidth and OffWidth both 100 and labels from
        /// TURN_ON and TURN_OFF.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_boolcontrol_ascx __BuildControlBoolIsCooling() {
            usercontrols_config_boolcontrol_ascx @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_boolcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_boolcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_boolcontrol_ascx();
            }
            this.BoolIsCooling = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "BoolIsCooling";
            @__ctrl.OnWidth = 100;
            @__ctrl.OffWidth = 100;
            @__ctrl.OnText = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "TURN_ON"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.OffText = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "TURN_OFF"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Content of the cooling sub row: only BoolIsCooling between whitespace literals.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control58(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            "));
            usercontrols_config_boolcontrol_ascx @__ctrl1;
            @__ctrl1 = this.__BuildControlBoolIsCooling();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
        }
        
        /// <summary>
        /// Creates the first sub row of the local-function group around the cooling switch.
        /// IsLastSubRow is explicitly false, and the title key CONFIG_DIRECTOR_COOLING_MODE is
        /// shared with the auto cooling sub row while the subtitles differ.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configsubrowcontrol_ascx __BuildControlConfigSubRowIsCooling() {
            usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configsubrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configsubrowcontrol_ascx();
            }
            this.ConfigSubRowIsCooling = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control58);
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigSubRowIsCooling";
            @__ctrl.IsLastSubRow = false;
            @__ctrl.Title = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_DIRECTOR_COOLING_MODE"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_DIRECTOR_COOLING_MODE_ACTIVATE_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates an empty label for the auto cooling sub row. No text is assigned here, so what
        /// it shows is set from code through the inherited LabelIsAutoCooling member.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label __BuildControlLabelIsAutoCooling() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            this.LabelIsAutoCooling = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "LabelIsAutoCooling";
            return @__ctrl;
        }
        
        /// <summary>
        /// Content of the auto cooling sub row: only LabelIsAutoCooling between whitespace
        /// literals.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control59(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            "));
            System.Web.UI.WebControls.Label @__ctrl1;
            @__ctrl1 = this.__BuildControlLabelIsAutoCooling();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
        }
        
        /// <summary>
        /// Creates the second sub row of the local-function group. It uses the same title as the
        /// cooling sub row, with a subtitle from CONFIG_DIRECTOR_AUTOCOOLING_MODE_DESC, and is
        /// explicitly not last.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configsubrowcontrol_ascx __BuildControlConfigSubRowIsAutoCooling() {
            usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configsubrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configsubrowcontrol_ascx();
            }
            this.ConfigSubRowIsAutoCooling = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control59);
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigSubRowIsAutoCooling";
            @__ctrl.IsLastSubRow = false;
            @__ctrl.Title = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_DIRECTOR_COOLING_MODE"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_DIRECTOR_AUTOCOOLING_MODE_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the yes/no switch for the local function. Unlike the other two switches it sets
        /// no widths, so it keeps the control's defaults, and its labels come from BUTTON_YES and
        /// BUTTON_NO.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_boolcontrol_ascx __BuildControlBoolLocal() {
            usercontrols_config_boolcontrol_ascx @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_boolcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_boolcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_boolcontrol_ascx();
            }
            this.BoolLocal = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "BoolLocal";
            @__ctrl.OnText = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "BUTTON_YES"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.OffText = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "BUTTON_NO"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Content of the local function sub row: only BoolLocal between whitespace literals.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control60(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            "));
            usercontrols_config_boolcontrol_ascx @__ctrl1;
            @__ctrl1 = this.__BuildControlBoolLocal();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
        }
        
        /// <summary>
        /// Creates the third sub row of the local-function group, explicitly not last, with text
        /// from the CONFIG_LOCAL_FUNCTION_ENABLED keys.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configsubrowcontrol_ascx __BuildControlConfigSubRowLocal() {
            usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configsubrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configsubrowcontrol_ascx();
            }
            this.ConfigSubRowLocal = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control60);
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigSubRowLocal";
            @__ctrl.IsLastSubRow = false;
            @__ctrl.Title = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_LOCAL_FUNCTION_ENABLED"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_LOCAL_FUNCTION_ENABLED_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the temperature input box with a localized placeholder. No width is set, so its
        /// size comes from the skin or the browser.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox __BuildControlTextBoxTemperatureSet() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxTemperatureSet = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBoxTemperatureSet";
            // Attributes.Add writes a raw HTML attribute and not a server property. The
            // placeholder is added after the skin and ID and shows in the browser only while the
            // box is empty.
            @__ctrl.Attributes.Add("placeholder", global::System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_DIRECTOR_CONFIGURE_TEMPERATURE_INSERT"), global::System.Globalization.CultureInfo.CurrentCulture));
            return @__ctrl;
        }
        
        /// <summary>
        /// Content of the temperature sub row: only TextBoxTemperatureSet between whitespace
        /// literals.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control61(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                           "));
            System.Web.UI.WebControls.TextBox @__ctrl1;
            @__ctrl1 = this.__BuildControlTextBoxTemperatureSet();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
        }
        
        /// <summary>
        /// Creates the fourth and last sub row of the local-function group, the only one of the
        /// four with IsLastSubRow true.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configsubrowcontrol_ascx __BuildControlConfigSubRowTemperatureSet() {
            usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configsubrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configsubrowcontrol_ascx();
            }
            this.ConfigSubRowTemperatureSet = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control61);
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigSubRowTemperatureSet";
            @__ctrl.IsLastSubRow = true;
            @__ctrl.Title = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_DIRECTOR_CONFIGURE_TEMPERATURE"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_DIRECTOR_CONFIGURE_TEMPERATURE_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the four sub rows of the local-function group in order: the cooling switch, the
        /// auto cooling label, the local switch and the temperature box. The order matters, because
        /// only the fourth sets IsLastSubRow to true.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control57(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            usercontrols_config_configsubrowcontrol_ascx @__ctrl1;
            @__ctrl1 = this.__BuildControlConfigSubRowIsCooling();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            usercontrols_config_configsubrowcontrol_ascx @__ctrl2;
            @__ctrl2 = this.__BuildControlConfigSubRowIsAutoCooling();
            __parser.AddParsedSubObject(@__ctrl2);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            usercontrols_config_configsubrowcontrol_ascx @__ctrl3;
            @__ctrl3 = this.__BuildControlConfigSubRowLocal();
            __parser.AddParsedSubObject(@__ctrl3);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            usercontrols_config_configsubrowcontrol_ascx @__ctrl4;
            @__ctrl4 = this.__BuildControlConfigSubRowTemperatureSet();
            __parser.AddParsedSubObject(@__ctrl4);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
        }
        
        /// <summary>
        /// Creates the last row of the director tab, titled from CONFIG_PROFIMODE_TITLE. Its
        /// content is the four sub rows built by __BuildControl__control57.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowLocalFunction() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowLocalFunction = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control57);
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowLocalFunction";
            @__ctrl.Title = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_PROFIMODE_TITLE"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Content of the director tab: 13 rows in page order, from the short description row to
        /// the local function row, separated by whitespace literals. Each builder call creates its
        /// row and assigns the inherited member, so after this method runs all 13 row members are
        /// set, while the controls inside the rows' own templates wait until those templates are
        /// instantiated.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control2(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            usercontrols_config_configrowcontrol_ascx @__ctrl1;
            @__ctrl1 = this.__BuildControlConfigRowShortDesc();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            usercontrols_config_configrowcontrol_ascx @__ctrl2;
            @__ctrl2 = this.__BuildControlConfigRowValue();
            __parser.AddParsedSubObject(@__ctrl2);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            usercontrols_config_configrowcontrol_ascx @__ctrl3;
            @__ctrl3 = this.__BuildControlConfigRowUnit();
            __parser.AddParsedSubObject(@__ctrl3);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n              "));
            usercontrols_config_configrowcontrol_ascx @__ctrl4;
            @__ctrl4 = this.__BuildControlConfigRowRoomSize();
            __parser.AddParsedSubObject(@__ctrl4);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            usercontrols_config_configrowcontrol_ascx @__ctrl5;
            @__ctrl5 = this.__BuildControlConfigRowEISDataType();
            __parser.AddParsedSubObject(@__ctrl5);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            usercontrols_config_configrowcontrol_ascx @__ctrl6;
            @__ctrl6 = this.__BuildControlConfigRowValueFormat();
            __parser.AddParsedSubObject(@__ctrl6);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            usercontrols_config_configrowcontrol_ascx @__ctrl7;
            @__ctrl7 = this.__BuildControlConfigRowMeteo();
            __parser.AddParsedSubObject(@__ctrl7);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            usercontrols_config_configrowcontrol_ascx @__ctrl8;
            @__ctrl8 = this.__BuildControlConfigRowMinMaxValue();
            __parser.AddParsedSubObject(@__ctrl8);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            usercontrols_config_configrowcontrol_ascx @__ctrl9;
            @__ctrl9 = this.__BuildControlConfigRowSteps();
            __parser.AddParsedSubObject(@__ctrl9);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            usercontrols_config_configrowcontrol_ascx @__ctrl10;
            @__ctrl10 = this.__BuildControlConfigRowRuleInput();
            __parser.AddParsedSubObject(@__ctrl10);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            usercontrols_config_configrowcontrol_ascx @__ctrl11;
            @__ctrl11 = this.__BuildControlConfigRowRuleOutput();
            __parser.AddParsedSubObject(@__ctrl11);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n            "));
            usercontrols_config_configrowcontrol_ascx @__ctrl12;
            @__ctrl12 = this.__BuildControlConfigRowNonEcoMode();
            __parser.AddParsedSubObject(@__ctrl12);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            usercontrols_config_configrowcontrol_ascx @__ctrl13;
            @__ctrl13 = this.__BuildControlConfigRowLocalFunction();
            __parser.AddParsedSubObject(@__ctrl13);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
        }
        
        /// <summary>
        /// Creates the director tab, a generic tab control whose Content template is
        /// __BuildControl__control2 and whose caption comes from CONFIG_DIRECTOR_TAB. Its ID
        /// matches the inherited member ConfigTabDiretor exactly.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configtabcontrol_ascx __BuildControlConfigTabDiretor() {
            usercontrols_config_configtabcontrol_ascx @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configtabcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configtabcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configtabcontrol_ascx();
            }
            this.ConfigTabDiretor = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control2);
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigTabDiretor";
            @__ctrl.Tab = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_DIRECTOR_TAB"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the custom parameters row. ShowInfoIfNoCustomParamsExist is set true, and no
        /// title is assigned here.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowcustomparameterscontrol_ascx __BuildControlConfigRowCustomParameters() {
            usercontrols_config_configrowcustomparameterscontrol_ascx @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configrowcustomparameterscontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configrowcustomparameterscontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowcustomparameterscontrol_ascx();
            }
            this.ConfigRowCustomParameters = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowCustomParameters";
            @__ctrl.ShowInfoIfNoCustomParamsExist = true;
            return @__ctrl;
        }
        
        /// <summary>
        /// Content of the custom parameters tab: only ConfigRowCustomParameters between whitespace
        /// literals.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control62(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            usercontrols_config_configrowcustomparameterscontrol_ascx @__ctrl1;
            @__ctrl1 = this.__BuildControlConfigRowCustomParameters();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
        }
        
        /// <summary>
        /// Creates the second generic tab, captioned from CONFIG_DIRECTOR_REGULATION, whose content
        /// is the custom parameters row.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configtabcontrol_ascx __BuildControlConfigTabCustomParameters() {
            usercontrols_config_configtabcontrol_ascx @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configtabcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configtabcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configtabcontrol_ascx();
            }
            this.ConfigTabCustomParameters = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control62);
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigTabCustomParameters";
            @__ctrl.Tab = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_DIRECTOR_REGULATION"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the visualisation tab. Like the program, interface, share and function
        /// description tabs, it gets nothing besides ID here and has no Content template.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configtabvisualisationcontrol_ascx __BuildControlConfigTabVisu() {
            usercontrols_config_configtabvisualisationcontrol_ascx @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configtabvisualisationcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configtabvisualisationcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configtabvisualisationcontrol_ascx();
            }
            this.ConfigTabVisu = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigTabVisu";
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the program tab and stores it in the inherited ConfigTabPrg member. It becomes
        /// child 4 of the content container.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configtabprgcontrol_ascx __BuildControlConfigTabPrg() {
            usercontrols_config_configtabprgcontrol_ascx @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configtabprgcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configtabprgcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configtabprgcontrol_ascx();
            }
            this.ConfigTabPrg = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigTabPrg";
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the interface tab, child 5 of the content container.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configtabinterfacecontrol_ascx __BuildControlConfigTabInterface() {
            usercontrols_config_configtabinterfacecontrol_ascx @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configtabinterfacecontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configtabinterfacecontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configtabinterfacecontrol_ascx();
            }
            this.ConfigTabInterface = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigTabInterface";
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the share tab, child 6 of the content container.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configtabshare_ascx __BuildControlConfigTabShare() {
            usercontrols_config_configtabshare_ascx @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configtabshare_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configtabshare_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configtabshare_ascx();
            }
            this.ConfigTabShare = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigTabShare";
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates an empty placeholder for the diagrams tab. A PlaceHolder renders no markup of
        /// its own, so the tab shows only what code adds to PlaceHolderGraphics.Controls.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.PlaceHolder __BuildControlPlaceHolderGraphics() {
            System.Web.UI.WebControls.PlaceHolder @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.PlaceHolder)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.PlaceHolder))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.PlaceHolder();
            }
            this.PlaceHolderGraphics = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "PlaceHolderGraphics";
            return @__ctrl;
        }
        
        /// <summary>
        /// Content of the diagrams tab: only PlaceHolderGraphics between whitespace literals.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control63(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            System.Web.UI.WebControls.PlaceHolder @__ctrl1;
            @__ctrl1 = this.__BuildControlPlaceHolderGraphics();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
        }
        
        /// <summary>
        /// Creates the third generic tab, captioned from CONFIG_DIRECTOR_DIAGRAMS_TAB and holding
        /// the diagrams placeholder. It is child 7 of the content container.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configtabcontrol_ascx __BuildControlConfigTabGraphics() {
            usercontrols_config_configtabcontrol_ascx @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configtabcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configtabcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configtabcontrol_ascx();
            }
            this.ConfigTabGraphics = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control63);
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigTabGraphics";
            @__ctrl.Tab = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_DIRECTOR_DIAGRAMS_TAB"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the function description tab, child 8 of the content container. It is rendered
        /// just before the stored script block.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configtabfunctiondescriptioncontrol_ascx __BuildControlConfigTabFunctionDesc() {
            usercontrols_config_configtabfunctiondescriptioncontrol_ascx @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configtabfunctiondescriptioncontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configtabfunctiondescriptioncontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configtabfunctiondescriptioncontrol_ascx();
            }
            this.ConfigTabFunctionDesc = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigTabFunctionDesc";
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates a button with only ID and a click handler, so its size, color and text stay at
        /// the control's defaults. It is child 9 of the content container and is rendered after the
        /// script that __RenderMainContent2 writes.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx __BuildControlButtonIsCoolingSingle() {
            usercontrols_button_ascx @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new usercontrols_button_ascx();
            }
            this.ButtonIsCoolingSingle = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonIsCoolingSingle";
            @__ctrl.Click += new System.EventHandler(this.ButtonIsCoolingSingle_OnClick);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the second cooling button, child 10 and the last child rendered, with its clicks
        /// going to ButtonIsCoolingAll_OnClick.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx __BuildControlButtonIsCoolingAll() {
            usercontrols_button_ascx @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new usercontrols_button_ascx();
            }
            this.ButtonIsCoolingAll = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonIsCoolingAll";
            @__ctrl.Click += new System.EventHandler(this.ButtonIsCoolingAll_OnClick);
            return @__ctrl;
        }
        
        /// <summary>
        /// Fills the content placeholder's container with eleven controls in fixed order, with no
        /// literal text between them, then replaces the container's rendering with
        /// __RenderMainContent2. The resulting child indices are: 0 common tab, 1 director tab, 2
        /// custom parameters tab, 3 visualisation, 4 program, 5 interface, 6 share, 7 diagrams, 8
        /// function description, 9 single cooling button, 10 all cooling button.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControlMainContent2(System.Web.UI.Control __ctrl) {
            usercontrols_config_configtabcommoncontrol_ascx @__ctrl1;
            @__ctrl1 = this.__BuildControlConfigTabCommon();
            // The parser accessor is taken after the first child is built. AddParsedSubObject
            // appends, so the order of these calls fixes each child's index.
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(@__ctrl1);
            usercontrols_config_configtabcontrol_ascx @__ctrl2;
            @__ctrl2 = this.__BuildControlConfigTabDiretor();
            __parser.AddParsedSubObject(@__ctrl2);
            usercontrols_config_configtabcontrol_ascx @__ctrl3;
            @__ctrl3 = this.__BuildControlConfigTabCustomParameters();
            __parser.AddParsedSubObject(@__ctrl3);
            usercontrols_config_configtabvisualisationcontrol_ascx @__ctrl4;
            @__ctrl4 = this.__BuildControlConfigTabVisu();
            __parser.AddParsedSubObject(@__ctrl4);
            usercontrols_config_configtabprgcontrol_ascx @__ctrl5;
            @__ctrl5 = this.__BuildControlConfigTabPrg();
            __parser.AddParsedSubObject(@__ctrl5);
            usercontrols_config_configtabinterfacecontrol_ascx @__ctrl6;
            @__ctrl6 = this.__BuildControlConfigTabInterface();
            __parser.AddParsedSubObject(@__ctrl6);
            usercontrols_config_configtabshare_ascx @__ctrl7;
            @__ctrl7 = this.__BuildControlConfigTabShare();
            __parser.AddParsedSubObject(@__ctrl7);
            usercontrols_config_configtabcontrol_ascx @__ctrl8;
            @__ctrl8 = this.__BuildControlConfigTabGraphics();
            __parser.AddParsedSubObject(@__ctrl8);
            usercontrols_config_configtabfunctiondescriptioncontrol_ascx @__ctrl9;
            @__ctrl9 = this.__BuildControlConfigTabFunctionDesc();
            __parser.AddParsedSubObject(@__ctrl9);
            usercontrols_button_ascx @__ctrl10;
            @__ctrl10 = this.__BuildControlButtonIsCoolingSingle();
            __parser.AddParsedSubObject(@__ctrl10);
            usercontrols_button_ascx @__ctrl11;
            @__ctrl11 = this.__BuildControlButtonIsCoolingAll();
            __parser.AddParsedSubObject(@__ctrl11);
            // SetRenderMethodDelegate makes the container render through __RenderMainContent2
            // instead of rendering its children one after another. This is how literal markup and
            // script get placed between children that were added without literals.
            __ctrl.SetRenderMethodDelegate(new System.Web.UI.RenderMethod(this.__RenderMainContent2));
        }
        
        /// <summary>
        /// Writes the placeholder content: a newline and indent before each of children 0 to 8,
        /// then a stored block from the string resource, the localized cooling mode text and a
        /// literal that closes a script function and element, then children 9 and 10 and a closing
        /// div. The indexes are fixed, so adding, removing or reordering a child in
        /// __BuildControlMainContent2 puts the wrong control in a slot, and fewer than eleven
        /// children makes the indexer throw ArgumentOutOfRangeException.
        /// </summary>
        private void __RenderMainContent2(System.Web.UI.HtmlTextWriter __w, System.Web.UI.Control parameterContainer) {
            __w.Write("\r\n    ");
            parameterContainer.Controls[0].RenderControl(__w);
            __w.Write("\r\n    ");
            parameterContainer.Controls[1].RenderControl(__w);
            __w.Write("\r\n    ");
            parameterContainer.Controls[2].RenderControl(__w);
            __w.Write("\r\n    ");
            parameterContainer.Controls[3].RenderControl(__w);
            __w.Write("\r\n    ");
            parameterContainer.Controls[4].RenderControl(__w);
            __w.Write("\r\n    ");
            parameterContainer.Controls[5].RenderControl(__w);
            __w.Write("\r\n    ");
            parameterContainer.Controls[6].RenderControl(__w);
            __w.Write("\r\n    ");
            parameterContainer.Controls[7].RenderControl(__w);
            __w.Write("\r\n    ");
            parameterContainer.Controls[8].RenderControl(__w);
            // Writes 468 bytes starting at offset 0 of the resource set in FrameworkInitialize,
            // which covers bytes 0 through 467; the last argument marks the block as ASCII only.
            // It must come after child 8 and before the cooling mode text that continues the same
            // script.
            this.WriteUTF8ResourceString(__w, 0, 468, true);
            // Read from the strongly typed Resources.Resource class when the page renders and
            // written unchanged into the script text between the stored block and the literal that
            // follows.
            __w.Write(global::Resources.Resource.CONFIG_DIRECTOR_COOLING_MODE);
            // Ends the string with a quote and semicolon, calls a confirmation function with the
            // elements found by buttonId and button2Id, the text and msgRestart, then closes the
            // function and the script element. None of these identifiers is declared in this
            // literal.
            __w.Write("\';\r\n            altavioConfirm2(document.getElementById(buttonId), document.getElementById(button2Id), text, \'\' + msgRestart + \'\');\r\n        }\r\n    </script>\r\n    ");
            parameterContainer.Controls[9].RenderControl(__w);
            __w.Write("\r\n    ");
            parameterContainer.Controls[10].RenderControl(__w);
            // Written after the last button; it closes the page's content markup.
            __w.Write("\r\n</div>\r\n");
        }
        
        /// <summary>
        /// Sets the master page, runs InitializeCulture, registers the content template and adds a
        /// single newline literal as the page's own child. The page's visible content comes only
        /// through the master page's placeholder.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControlTree(panels_computer_assistants_setdirector_configdirector_aspx __ctrl) {
            // Set before the content template is registered so that the template is applied to
            // Config.master; the page itself adds only a newline.
            __ctrl.MasterPageFile = "~/MasterPages/Config.master";
            // Runs before the content template is registered, so whatever culture it sets is in
            // force when the builders later call GetGlobalResourceObject and format with
            // CurrentCulture.
            this.InitializeCulture();
            // The key must match the ID of a ContentPlaceHolder in Config.master. The template is
            // only registered here; __BuildControlMainContent2 runs when the master page
            // instantiates it.
            this.AddContentTemplate("ContentPlaceHolder", new System.Web.UI.CompiledTemplateBuilder(this.__BuildControlMainContent2));
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
        }
        
        /// <summary>
        /// Runs the page's setup in a fixed order: the base setup first, then the string resource
        /// pointer, the control tree, the file dependencies and request validation.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            // Must come before rendering, because WriteUTF8ResourceString reads its offsets
            // relative to this pointer. The 0 passed here is the base from which the render
            // method's offset 0 counts.
            this.SetStringResourcePointer(global::ASP.panels_computer_assistants_setdirector_configdirector_aspx.__stringResource, 0);
            this.__BuildControlTree(this);
            // Attaches the dependency list built once in the constructor, so every instance tracks
            // the same 76 files.
            this.AddWrappedFileDependencies(global::ASP.panels_computer_assistants_setdirector_configdirector_aspx.__fileDependencies);
            // Asks ASP.NET to check Form, QueryString and Cookies for potentially dangerous
            // content when they are read. A postback containing markup, for example typed into a
            // text box, then raises HttpRequestValidationException.
            this.Request.ValidateInput();
        }
        
        /// <summary>
        /// Returns a fixed value for this page type. It does not depend on instance state, so every
        /// instance reports the same number.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        public override int GetTypeHashCode() {
            return 722903425;
        }
        
        /// <summary>
        /// Passes the request straight to the base Page implementation, which runs the page life
        /// cycle that calls FrameworkInitialize and, through the templates, the builders above.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        public override void ProcessRequest(System.Web.HttpContext context) {
            base.ProcessRequest(context);
        }
    }
}
