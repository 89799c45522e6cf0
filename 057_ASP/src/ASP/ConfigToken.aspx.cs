/*
 * Builds the control tree of the identity token configuration page each time an instance handles a
 * request. The constructor fills the shared file-dependency list once per type.
 * FrameworkInitialize then calls __BuildControlTree, which picks the master page and registers two
 * content templates, "head" and "ContentPlaceHolder". When those templates are instantiated, each
 * builder method creates one control, stores it in the field the base class declares, sets its
 * properties and hooks Click or Tick to base-class handlers. It then adds the control, between
 * literal HTML, to its parent through IParserAccessor.AddParsedSubObject, so the call order inside
 * each builder is the render order.
 */
namespace ASP {
    using System;
    using System.Runtime.CompilerServices;
    using System.ComponentModel;
    using System.Diagnostics;
    using System.Web;
    using System.Web.Profile;
    using System.Web.Caching;
    using System.Web.SessionState;
    using System.Web.Security;
    using System.Web.UI;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;
    using System.Web.UI.HtmlControls;
    
    
    /// <summary>
    /// The page class derives from the code-behind type, which supplies the control fields and the
    /// event handlers assigned below. IRequiresSessionState gives each request read and write
    /// access to session state, and IHttpHandler lets the runtime call ProcessRequest on it
    /// directly.
    /// </summary>
    public class panels_computer_assistants_identitymanagement_configtoken_aspx : global::Panels_Computer_Assistants_IdentityManagement_ConfigToken, System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler {
        /// <summary>
        /// Gates the one-time dependency setup in the constructor. It is static, so it is shared by
        /// every instance in the application domain, and it stays true once set.
        /// </summary>
        private static bool @__initialized;
        
        /// <summary>
        /// Holds the wrapped form of the dependency list built in the constructor. Every instance
        /// reuses this one object when FrameworkInitialize passes it to AddWrappedFileDependencies.
        /// </summary>
        private static object @__fileDependencies;

        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public panels_computer_assistants_identitymanagement_configtoken_aspx() {
            // Only assigned inside the first-time branch. Later instances never touch it.
            string[] dependencies;
            this.AppRelativeVirtualPath = "~/Panels/Computer/Assistants/IdentityManagement/ConfigToken.aspx";
            // Only the first instance builds the list. After that, the static field already holds
            // the wrapped result.
            if ((global::ASP.panels_computer_assistants_identitymanagement_configtoken_aspx.@__initialized == false)) {
                // The array size must match the highest index plus one. Adding a fifteenth path
                // without raising 14 throws IndexOutOfRangeException on the first request.
                dependencies = new string[14];
                // The list covers markup and code files of the page, the Config master page and
                // the Button, ConfigRow, ConfigRowEmpty, ConfigTab and ConfigTabs user controls.
                // The order of entries carries no meaning.
                dependencies[0] = "~/UserControls/Button.ascx.cs";
                dependencies[1] = "~/UserControls/Config/ConfigTabsControl.ascx.cs";
                dependencies[2] = "~/UserControls/Button.ascx";
                dependencies[3] = "~/UserControls/Config/ConfigRowControl.ascx.cs";
                dependencies[4] = "~/Panels/Computer/Assistants/IdentityManagement/ConfigToken.aspx.cs";
                dependencies[5] = "~/UserControls/Config/ConfigRowEmptyControl.ascx";
                dependencies[6] = "~/MasterPages/Config.master.cs";
                dependencies[7] = "~/MasterPages/Config.master";
                dependencies[8] = "~/UserControls/Config/ConfigTabControl.ascx.cs";
                dependencies[9] = "~/UserControls/Config/ConfigRowEmptyControl.ascx.cs";
                dependencies[10] = "~/UserControls/Config/ConfigTabsControl.ascx";
                dependencies[11] = "~/Panels/Computer/Assistants/IdentityManagement/ConfigToken.aspx";
                dependencies[12] = "~/UserControls/Config/ConfigTabControl.ascx";
                dependencies[13] = "~/UserControls/Config/ConfigRowControl.ascx";
                // GetWrappedFileDependencies turns the virtual paths into the object form that
                // AddWrappedFileDependencies expects later in FrameworkInitialize.
                global::ASP.panels_computer_assistants_identitymanagement_configtoken_aspx.@__fileDependencies = this.GetWrappedFileDependencies(dependencies);
                // The flag is raised only after the field is assigned, so any instance that sees
                // true also finds a filled dependency object.
                global::ASP.panels_computer_assistants_identitymanagement_configtoken_aspx.@__initialized = true;
            }
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlContent1(System.Web.UI.Control @__ctrl) {
            @__ctrl.SetRenderMethodDelegate(new System.Web.UI.RenderMethod(this.@__RenderContent1));
        }
        
        /// <summary>
        /// Writes a stylesheet link into the master page's head placeholder. parameterContainer is
        /// not used, because the output does not depend on the container.
        /// </summary>
        private void @__RenderContent1(System.Web.UI.HtmlTextWriter @__w, System.Web.UI.Control parameterContainer) {
            @__w.Write("\r\n    <link rel=\"stylesheet\" type=\"text/css\" href=\"");
            // ResolveUrl expands the leading "~" against the application root. The link therefore
            // keeps working whatever virtual directory the site is installed under. The query
            // string after the file name is passed through unchanged as part of the href.
            @__w.Write(this.Page.ResolveUrl("~/css/altavio-identities.css?rev16382"));
            @__w.Write("\"/>\r\n");
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.HiddenField @__BuildControlHiddenFieldToken() {
            System.Web.UI.WebControls.HiddenField @__ctrl;
            #line 1 "ConfigToken.aspx"
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = (System.Web.UI.WebControls.HiddenField)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.HiddenField)));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.HiddenField();
            }
            
            #line default
            #line hidden
            #line 1 "ConfigToken.aspx"
            // Storing the control in the inherited field is what lets code-behind read or set its
            // Value. Until this builder runs, the field is null.
            this.HiddenFieldToken = @__ctrl;
            
            #line default
            #line hidden
            #line 1 "ConfigToken.aspx"
            // Setting TemplateControl ties the control to this page, so resource and path lookups
            // made through it resolve against the page.
            @__ctrl.TemplateControl = this;
            
            #line default
            #line hidden
            #line 1 "ConfigToken.aspx"
            // The ID is what postback data, view state and FindControl use to match this control
            // across requests. Renaming it breaks any lookup by the old name.
            @__ctrl.ID = "HiddenFieldToken";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.HiddenField @__BuildControlHiddenFieldReader() {
            System.Web.UI.WebControls.HiddenField @__ctrl;
            #line 2 "ConfigToken.aspx"
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = (System.Web.UI.WebControls.HiddenField)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.HiddenField)));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.HiddenField();
            }
            
            #line default
            #line hidden
            #line 2 "ConfigToken.aspx"
            this.HiddenFieldReader = @__ctrl;
            
            #line default
            #line hidden
            #line 2 "ConfigToken.aspx"
            @__ctrl.TemplateControl = this;
            
            #line default
            #line hidden
            #line 2 "ConfigToken.aspx"
            @__ctrl.ID = "HiddenFieldReader";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.DropDownList @__BuildControlReaderDropdown() {
            System.Web.UI.WebControls.DropDownList @__ctrl;
            #line 137 "ConfigToken.aspx"
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = (System.Web.UI.WebControls.DropDownList)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.DropDownList)));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.DropDownList();
            }
            
            #line default
            #line hidden
            #line 137 "ConfigToken.aspx"
            this.ReaderDropdown = @__ctrl;
            
            #line default
            #line hidden
            #line 137 "ConfigToken.aspx"
            @__ctrl.TemplateControl = this;
            
            #line default
            #line hidden
            #line 137 "ConfigToken.aspx"
            // The stylesheet skin is applied before ID, Width and AutoPostBack are set. Those
            // explicit values therefore override whatever the theme's skin supplies for
            // DropDownList.
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));
            
            #line default
            #line hidden
            #line 137 "ConfigToken.aspx"
            @__ctrl.ID = "ReaderDropdown";
            
            #line default
            #line hidden
            #line 137 "ConfigToken.aspx"
            // Fixed at 300 pixels, the same width given to OptionDropDown, so the two lists line
            // up.
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(300, System.Web.UI.WebControls.UnitType.Pixel);
            
            #line default
            #line hidden
            #line 137 "ConfigToken.aspx"
            // With AutoPostBack on, changing the selection submits the form at once, without
            // waiting for a button press.
            @__ctrl.AutoPostBack = true;
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_button_ascx @__BuildControlButtonStart() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            #line 139 "ConfigToken.aspx"
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = (global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx)));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            
            #line default
            #line hidden
            #line 139 "ConfigToken.aspx"
            this.ButtonStart = @__ctrl;
            
            #line default
            #line hidden
            #line 139 "ConfigToken.aspx"
            // InitializeAsUserControl attaches the user control to the page before its own
            // properties are set, so its inner controls exist when ID, Width, Color and Text are
            // assigned.
            @__ctrl.InitializeAsUserControl(this.Page);
            
            #line default
            #line hidden
            #line 139 "ConfigToken.aspx"
            @__ctrl.ID = "ButtonStart";
            
            #line default
            #line hidden
            #line 139 "ConfigToken.aspx"
            // Width is an integer property of the Button user control here, not a WebControl Unit,
            // so the value 80 is passed as a plain number.
            @__ctrl.Width = 80;
            
            #line default
            #line hidden
            #line 139 "ConfigToken.aspx"
            @__ctrl.Color = "Green";
            
            #line default
            #line hidden
            #line 139 "ConfigToken.aspx"
            // Text comes from the global resource file "Resource" under BUTTON_START, in the
            // current UI culture. If the key is missing, GetGlobalResourceObject returns null and
            // Convert.ToString turns that into an empty string, so the button shows no label
            // rather than failing.
            @__ctrl.Text = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "BUTTON_START"), global::System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            #line 139 "ConfigToken.aspx"
            // The handler lives in the base class. It runs during postback event handling, after
            // control state has been restored.
            @__ctrl.Click += new System.EventHandler(this.ButtonStart_OnClick);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_button_ascx @__BuildControlButtonStop() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            #line 141 "ConfigToken.aspx"
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = (global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx)));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            
            #line default
            #line hidden
            #line 141 "ConfigToken.aspx"
            this.ButtonStop = @__ctrl;
            
            #line default
            #line hidden
            #line 141 "ConfigToken.aspx"
            @__ctrl.InitializeAsUserControl(this.Page);
            
            #line default
            #line hidden
            #line 141 "ConfigToken.aspx"
            @__ctrl.ID = "ButtonStop";
            
            #line default
            #line hidden
            #line 141 "ConfigToken.aspx"
            @__ctrl.Color = "Red";
            
            #line default
            #line hidden
            #line 141 "ConfigToken.aspx"
            @__ctrl.Text = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "BUTTON_STOP"), global::System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            #line 141 "ConfigToken.aspx"
            // Clicks go to ButtonStop_OnClick in the base class.
            @__ctrl.Click += new System.EventHandler(this.ButtonStop_OnClick);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.DropDownList @__BuildControlOptionDropDown() {
            System.Web.UI.WebControls.DropDownList @__ctrl;
            #line 151 "ConfigToken.aspx"
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = (System.Web.UI.WebControls.DropDownList)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.DropDownList)));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.DropDownList();
            }
            
            #line default
            #line hidden
            #line 151 "ConfigToken.aspx"
            this.OptionDropDown = @__ctrl;
            
            #line default
            #line hidden
            #line 151 "ConfigToken.aspx"
            // The skin is applied first here too, so the width set below wins over any skinned
            // width.
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));
            
            #line default
            #line hidden
            #line 151 "ConfigToken.aspx"
            @__ctrl.ID = "OptionDropDown";
            
            #line default
            #line hidden
            #line 151 "ConfigToken.aspx"
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(300, System.Web.UI.WebControls.UnitType.Pixel);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Panel @__BuildControlOptionPanel() {
            System.Web.UI.WebControls.Panel @__ctrl;
            #line 156 "ConfigToken.aspx"
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = (System.Web.UI.WebControls.Panel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Panel)));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Panel();
            }
            
            #line default
            #line hidden
            #line 156 "ConfigToken.aspx"
            this.OptionPanel = @__ctrl;
            
            #line default
            #line hidden
            #line 156 "ConfigToken.aspx"
            @__ctrl.TemplateControl = this;
            
            #line default
            #line hidden
            #line 156 "ConfigToken.aspx"
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));
            
            #line default
            #line hidden
            #line 156 "ConfigToken.aspx"
            // Any inline attribute set through IAttributeAccessor is written verbatim as a style
            // attribute. "clear: both" pushes the panel below the floated reader and button blocks
            // that precede it.
            @__ctrl.ID = "OptionPanel";
            
            #line default
            #line hidden
            #line 156 "ConfigToken.aspx"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "clear: both;float: left");
            
            #line default
            #line hidden
            // Children are added through the parser accessor in document order: whitespace
            // literal, the dropdown, then whitespace. Changing the order changes the rendered
            // markup.
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            #line 158 "ConfigToken.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            // OptionDropDown is created only at this point. OptionDropDown is therefore null until
            // the panel itself has been built.
            System.Web.UI.WebControls.DropDownList @__ctrl1 = this.@__BuildControlOptionDropDown();
            #line default
            #line hidden
            #line 159 "ConfigToken.aspx"
            @__parser.AddParsedSubObject(@__ctrl1);
            #line 160 "ConfigToken.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control3(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            #line 97 "ConfigToken.aspx"
            // The literal text opens the left-floated div. The markup is split across literals and
            // controls, so every opening tag here is closed by a later literal in this same
            // method.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n                    <div style=\"float: left;\">\r\n                        "));
            System.Web.UI.WebControls.DropDownList @__ctrl1 = this.@__BuildControlReaderDropdown();
            #line default
            #line hidden
            #line 100 "ConfigToken.aspx"
            @__parser.AddParsedSubObject(@__ctrl1);
            #line 101 "ConfigToken.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    </div>\r\n\r\n                    <div style=\"float: right\">\r\n                        "));
            // The builder returns the compiled ascx type, and the local holds it as its
            // UserControls_Button base type. Either works for AddParsedSubObject.
            global::UserControls_Button @__ctrl2 = this.@__BuildControlButtonStart();
            #line default
            #line hidden
            #line 105 "ConfigToken.aspx"
            @__parser.AddParsedSubObject(@__ctrl2);
            #line 106 "ConfigToken.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            global::UserControls_Button @__ctrl3 = this.@__BuildControlButtonStop();
            #line default
            #line hidden
            #line 107 "ConfigToken.aspx"
            @__parser.AddParsedSubObject(@__ctrl3);
            #line 108 "ConfigToken.aspx"
            // Closes the right-floated button div before the option panel. This leaves the panel
            // outside both floats so its clear rule can take effect.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    </div>\r\n                    \r\n                    \r\n                    "));
            System.Web.UI.WebControls.Panel @__ctrl4 = this.@__BuildControlOptionPanel();
            #line default
            #line hidden
            #line 162 "ConfigToken.aspx"
            @__parser.AddParsedSubObject(@__ctrl4);
            #line 163 "ConfigToken.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n                "));
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx @__BuildControlConfigRowReader() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            #line 81 "ConfigToken.aspx"
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = (global::ASP.usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx)));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            
            #line default
            #line hidden
            #line 81 "ConfigToken.aspx"
            this.ConfigRowReader = @__ctrl;
            
            #line default
            #line hidden
            #line 81 "ConfigToken.aspx"
            // Content is assigned before InitializeAsUserControl, so the template is already in
            // place when the row control initializes and instantiates it.
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control3));
            
            #line default
            #line hidden
            #line 81 "ConfigToken.aspx"
            @__ctrl.InitializeAsUserControl(this.Page);
            
            #line default
            #line hidden
            #line 81 "ConfigToken.aspx"
            @__ctrl.ID = "ConfigRowReader";
            
            #line default
            #line hidden
            #line 81 "ConfigToken.aspx"
            // The title uses HOUSEBASE_TYPE_READER_SHORT and the subtitle
            // CONFIG_IDENTITY_TOKEN_READER_DESC. Both fall back to an empty string if the resource
            // is missing.
            @__ctrl.Title = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "HOUSEBASE_TYPE_READER_SHORT"), global::System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            #line 81 "ConfigToken.aspx"
            @__ctrl.Subtitle = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_IDENTITY_TOKEN_READER_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label @__BuildControl__control5() {
            System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = (System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label)));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            // TemplateControl is set before ApplyStyleSheetSkin, the same order the other skinned
            // controls use.
            @__ctrl.TemplateControl = this;
            #line 175 "ConfigToken.aspx"
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));
            
            #line default
            #line hidden
            #line 175 "ConfigToken.aspx"
            // The CSS class is assigned after the skin is applied, so it replaces any skinned
            // CssClass.
            @__ctrl.CssClass = "console-Title";
            
            #line default
            #line hidden
            #line 175 "ConfigToken.aspx"
            @__ctrl.Text = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_IDENTITY_READER_ENROLL_TOKEN"), global::System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label @__BuildControl__control6() {
            System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = (System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label)));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            @__ctrl.TemplateControl = this;
            #line 177 "ConfigToken.aspx"
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));
            
            #line default
            #line hidden
            #line 177 "ConfigToken.aspx"
            @__ctrl.Text = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_IDENTITY_READER_ENROLL_TOKEN_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.TextBox @__BuildControlConsole() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            #line 182 "ConfigToken.aspx"
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = (System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox)));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            
            #line default
            #line hidden
            #line 182 "ConfigToken.aspx"
            this.Console = @__ctrl;
            
            #line default
            #line hidden
            #line 182 "ConfigToken.aspx"
            @__ctrl.TemplateControl = this;
            
            #line default
            #line hidden
            #line 182 "ConfigToken.aspx"
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));
            
            #line default
            #line hidden
            #line 182 "ConfigToken.aspx"
            @__ctrl.ID = "Console";
            
            #line default
            #line hidden
            #line 182 "ConfigToken.aspx"
            // MultiLine renders a textarea, so text containing line breaks shows as separate
            // lines.
            @__ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine;
            
            #line default
            #line hidden
            #line 182 "ConfigToken.aspx"
            @__ctrl.CssClass = "console";
            
            #line default
            #line hidden
            #line 182 "ConfigToken.aspx"
            // ReadOnly stops the user from editing the text in the browser. What it shows is
            // whatever the server put into Text.
            @__ctrl.ReadOnly = true;
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control7(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            #line 186 "ConfigToken.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            <div class=\"spaceTop-Double\">\r\n                                "));
            System.Web.UI.WebControls.TextBox @__ctrl1 = this.@__BuildControlConsole();
            #line default
            #line hidden
            #line 189 "ConfigToken.aspx"
            @__parser.AddParsedSubObject(@__ctrl1);
            #line 190 "ConfigToken.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            </div>\r\n\r\n                        "));
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.UpdatePanel @__BuildControlConsoleUpdatePanel() {
            System.Web.UI.UpdatePanel @__ctrl;
            #line 184 "ConfigToken.aspx"
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = (System.Web.UI.UpdatePanel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.UpdatePanel)));
            }
            else {
                @__ctrl = new System.Web.UI.UpdatePanel();
            }
            
            #line default
            #line hidden
            #line 184 "ConfigToken.aspx"
            this.ConsoleUpdatePanel = @__ctrl;
            
            #line default
            #line hidden
            #line 184 "ConfigToken.aspx"
            @__ctrl.TemplateControl = this;
            
            #line default
            #line hidden
            #line 184 "ConfigToken.aspx"
            // ContentTemplate is set before the ID and mode. The panel instantiates it later,
            // during its own initialization, which is when Console gets created.
            @__ctrl.ContentTemplate = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control7));
            
            #line default
            #line hidden
            #line 184 "ConfigToken.aspx"
            @__ctrl.ID = "ConsoleUpdatePanel";
            
            #line default
            #line hidden
            #line 184 "ConfigToken.aspx"
            @__ctrl.UpdateMode = System.Web.UI.UpdatePanelUpdateMode.Conditional;
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control4(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            #line 171 "ConfigToken.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n                    <div class=\"console-Container\">\r\n                        "));
            System.Web.UI.WebControls.Label @__ctrl1 = this.@__BuildControl__control5();
            #line default
            #line hidden
            #line 174 "ConfigToken.aspx"
            @__parser.AddParsedSubObject(@__ctrl1);
            #line 175 "ConfigToken.aspx"
            // The br literal puts the description label on its own line below the heading.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        <br/>\r\n                        "));
            System.Web.UI.WebControls.Label @__ctrl2 = this.@__BuildControl__control6();
            #line default
            #line hidden
            #line 177 "ConfigToken.aspx"
            @__parser.AddParsedSubObject(@__ctrl2);
            #line 178 "ConfigToken.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n                    </div>\r\n\r\n                    "));
            // The update panel is added after the labels and outside their div, so partial
            // refreshes leave the heading and description untouched.
            System.Web.UI.UpdatePanel @__ctrl3 = this.@__BuildControlConsoleUpdatePanel();
            #line default
            #line hidden
            #line 193 "ConfigToken.aspx"
            @__parser.AddParsedSubObject(@__ctrl3);
            #line 194 "ConfigToken.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n                "));
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowemptycontrol_ascx @__BuildControlConsoleRow() {
            global::ASP.usercontrols_config_configrowemptycontrol_ascx @__ctrl;
            #line 169 "ConfigToken.aspx"
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = (global::ASP.usercontrols_config_configrowemptycontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowemptycontrol_ascx)));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowemptycontrol_ascx();
            }
            
            #line default
            #line hidden
            #line 169 "ConfigToken.aspx"
            this.ConsoleRow = @__ctrl;
            
            #line default
            #line hidden
            #line 169 "ConfigToken.aspx"
            // Content is attached before InitializeAsUserControl, as with the other row controls,
            // so the template exists when the row initializes.
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control4));
            
            #line default
            #line hidden
            #line 169 "ConfigToken.aspx"
            @__ctrl.InitializeAsUserControl(this.Page);
            
            #line default
            #line hidden
            #line 169 "ConfigToken.aspx"
            @__ctrl.ID = "ConsoleRow";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_button_ascx @__BuildControlButtonDelteToken() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            #line 204 "ConfigToken.aspx"
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = (global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx)));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            
            #line default
            #line hidden
            #line 204 "ConfigToken.aspx"
            this.ButtonDelteToken = @__ctrl;
            
            #line default
            #line hidden
            #line 204 "ConfigToken.aspx"
            @__ctrl.InitializeAsUserControl(this.Page);
            
            #line default
            #line hidden
            #line 204 "ConfigToken.aspx"
            @__ctrl.ID = "ButtonDelteToken";
            
            #line default
            #line hidden
            #line 204 "ConfigToken.aspx"
            @__ctrl.Width = 150;
            
            #line default
            #line hidden
            #line 204 "ConfigToken.aspx"
            @__ctrl.Height = 40;
            
            #line default
            #line hidden
            #line 204 "ConfigToken.aspx"
            @__ctrl.Color = "Red";
            
            #line default
            #line hidden
            #line 204 "ConfigToken.aspx"
            @__ctrl.Text = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "BUTTON_DELETE"), global::System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            #line 204 "ConfigToken.aspx"
            // A handler name that does not exist on the base class would stop the page type from
            // compiling, so it must change together with the base class member.
            @__ctrl.Click += new System.EventHandler(this.ButtonDelteToken_OnClick);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control8(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            #line 200 "ConfigToken.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    <div>\r\n                        <div class=\"right-Button\">\r\n                            "));
            global::UserControls_Button @__ctrl1 = this.@__BuildControlButtonDelteToken();
            #line default
            #line hidden
            #line 203 "ConfigToken.aspx"
            @__parser.AddParsedSubObject(@__ctrl1);
            #line 204 "ConfigToken.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        </div>\r\n                    </div>\r\n                "));
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx @__BuildControlConfigRowDeleteIdentity() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            #line 198 "ConfigToken.aspx"
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = (global::ASP.usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx)));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            
            #line default
            #line hidden
            #line 198 "ConfigToken.aspx"
            this.ConfigRowDeleteIdentity = @__ctrl;
            
            #line default
            #line hidden
            #line 198 "ConfigToken.aspx"
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control8));
            
            #line default
            #line hidden
            #line 198 "ConfigToken.aspx"
            @__ctrl.InitializeAsUserControl(this.Page);
            
            #line default
            #line hidden
            #line 198 "ConfigToken.aspx"
            @__ctrl.ID = "ConfigRowDeleteIdentity";
            
            #line default
            #line hidden
            #line 198 "ConfigToken.aspx"
            @__ctrl.Title = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "DELETE"), global::System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control2(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            #line 3 "ConfigToken.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n            "));
            // The hidden fields are created first, so HiddenFieldToken and HiddenFieldReader exist
            // before any row's controls are built.
            System.Web.UI.WebControls.HiddenField @__ctrl1 = this.@__BuildControlHiddenFieldToken();
            #line default
            #line hidden
            #line 5 "ConfigToken.aspx"
            @__parser.AddParsedSubObject(@__ctrl1);
            #line 6 "ConfigToken.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            System.Web.UI.WebControls.HiddenField @__ctrl2 = this.@__BuildControlHiddenFieldReader();
            #line default
            #line hidden
            #line 7 "ConfigToken.aspx"
            @__parser.AddParsedSubObject(@__ctrl2);
            #line 8 "ConfigToken.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n            \r\n            "));
            global::UserControls_Config_ConfigRowControl @__ctrl3 = this.@__BuildControlConfigRowReader();
            #line default
            #line hidden
            #line 165 "ConfigToken.aspx"
            @__parser.AddParsedSubObject(@__ctrl3);
            #line 166 "ConfigToken.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n\r\n            \r\n            "));
            global::UserControls_Config_ConfigRowEmptyControl @__ctrl4 = this.@__BuildControlConsoleRow();
            #line default
            #line hidden
            #line 196 "ConfigToken.aspx"
            @__parser.AddParsedSubObject(@__ctrl4);
            #line 197 "ConfigToken.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n\r\n            \r\n            "));
            global::UserControls_Config_ConfigRowControl @__ctrl5 = this.@__BuildControlConfigRowDeleteIdentity();
            #line default
            #line hidden
            #line 206 "ConfigToken.aspx"
            @__parser.AddParsedSubObject(@__ctrl5);
            #line 207 "ConfigToken.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n        "));
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configtabcontrol_ascx @__BuildControlConfigTokenTab() {
            global::ASP.usercontrols_config_configtabcontrol_ascx @__ctrl;
            #line 71 "ConfigToken.aspx"
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = (global::ASP.usercontrols_config_configtabcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configtabcontrol_ascx)));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configtabcontrol_ascx();
            }
            
            #line default
            #line hidden
            #line 71 "ConfigToken.aspx"
            this.ConfigTokenTab = @__ctrl;
            
            #line default
            #line hidden
            #line 71 "ConfigToken.aspx"
            // The tab's Content template is __BuildControl__control2. Every control in the tab
            // therefore comes into being only when this tab instantiates its template.
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control2));
            
            #line default
            #line hidden
            #line 71 "ConfigToken.aspx"
            @__ctrl.InitializeAsUserControl(this.Page);
            
            #line default
            #line hidden
            #line 71 "ConfigToken.aspx"
            @__ctrl.ID = "ConfigTokenTab";
            
            #line default
            #line hidden
            #line 71 "ConfigToken.aspx"
            @__ctrl.Tab = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_IDENTITY_TOKEN_EDIT"), global::System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            #line 71 "ConfigToken.aspx"
            @__ctrl.Title = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_IDENTITY_TOKEN_EDIT"), global::System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.Timer @__BuildControlTimerAutoPostBack() {
            System.Web.UI.Timer @__ctrl;
            #line 9 "ConfigToken.aspx"
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = (System.Web.UI.Timer)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.Timer)));
            }
            else {
                @__ctrl = new System.Web.UI.Timer();
            }
            
            #line default
            #line hidden
            #line 9 "ConfigToken.aspx"
            this.TimerAutoPostBack = @__ctrl;
            
            #line default
            #line hidden
            #line 9 "ConfigToken.aspx"
            @__ctrl.TemplateControl = this;
            
            #line default
            #line hidden
            #line 9 "ConfigToken.aspx"
            @__ctrl.ID = "TimerAutoPostBack";
            
            #line default
            #line hidden
            #line 9 "ConfigToken.aspx"
            // Interval is in milliseconds, so 5000 means one tick every 5 seconds while the timer
            // is enabled.
            @__ctrl.Interval = 5000;
            
            #line default
            #line hidden
            #line 9 "ConfigToken.aspx"
            // The timer starts disabled. No tick fires until server code sets Enabled to true, and
            // setting it back to false stops further ticks.
            @__ctrl.Enabled = false;
            
            #line default
            #line hidden
            #line 9 "ConfigToken.aspx"
            // Each tick raises a postback from inside UpdatePanelAutoPostBack, so it arrives as a
            // partial postback handled by Timer_Tick.
            @__ctrl.Tick += new System.EventHandler<System.EventArgs>(this.Timer_Tick);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control9(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            #line 10 "ConfigToken.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            System.Web.UI.Timer @__ctrl1 = this.@__BuildControlTimerAutoPostBack();
            #line default
            #line hidden
            #line 11 "ConfigToken.aspx"
            @__parser.AddParsedSubObject(@__ctrl1);
            #line 12 "ConfigToken.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.UpdatePanel @__BuildControlUpdatePanelAutoPostBack() {
            System.Web.UI.UpdatePanel @__ctrl;
            #line 8 "ConfigToken.aspx"
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = (System.Web.UI.UpdatePanel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.UpdatePanel)));
            }
            else {
                @__ctrl = new System.Web.UI.UpdatePanel();
            }
            
            #line default
            #line hidden
            #line 8 "ConfigToken.aspx"
            this.UpdatePanelAutoPostBack = @__ctrl;
            
            #line default
            #line hidden
            #line 8 "ConfigToken.aspx"
            @__ctrl.TemplateControl = this;
            
            #line default
            #line hidden
            #line 8 "ConfigToken.aspx"
            // The template is set before the mode. The timer is created only when the panel
            // instantiates this template.
            @__ctrl.ContentTemplate = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control9));
            
            #line default
            #line hidden
            #line 8 "ConfigToken.aspx"
            @__ctrl.ID = "UpdatePanelAutoPostBack";
            
            #line default
            #line hidden
            #line 8 "ConfigToken.aspx"
            @__ctrl.UpdateMode = System.Web.UI.UpdatePanelUpdateMode.Conditional;
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlContent2(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            #line 64 "ConfigToken.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n\r\n    "));
            // The tab is built and added before the timer panel. In the markup, the timer panel
            // therefore follows all of the tab's rows.
            global::UserControls_Config_ConfigTabControl @__ctrl1 = this.@__BuildControlConfigTokenTab();
            #line default
            #line hidden
            #line 68 "ConfigToken.aspx"
            @__parser.AddParsedSubObject(@__ctrl1);
            #line 69 "ConfigToken.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n\r\n    "));
            System.Web.UI.UpdatePanel @__ctrl2 = this.@__BuildControlUpdatePanelAutoPostBack();
            #line default
            #line hidden
            #line 7 "ConfigToken.aspx"
            @__parser.AddParsedSubObject(@__ctrl2);
            #line 15 "ConfigToken.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n"));
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlTree(ASP.panels_computer_assistants_identitymanagement_configtoken_aspx @__ctrl) {
            // The master page is chosen here, inside FrameworkInitialize. Code that wants a
            // different master must set MasterPageFile no later than PreInit.
            this.MasterPageFile = "~/MasterPages/Config.master";
            // InitializeCulture runs before any template is instantiated. The culture it sets
            // therefore decides which language every resource-based Text, Title and Tab receives.
            this.InitializeCulture();
            #line 1 "ConfigToken.aspx"
            // The names "head" and "ContentPlaceHolder" must match ContentPlaceHolder IDs in
            // Config.master. If a name has no matching placeholder, ASP.NET throws when the master
            // page is applied.
            this.AddContentTemplate("head", new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControlContent1)));
            
            #line default
            #line hidden
            #line 1 "ConfigToken.aspx"
            this.AddContentTemplate("ContentPlaceHolder", new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControlContent2)));
            
            #line default
            #line hidden
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            #line 1 "ConfigToken.aspx"
            // The only direct child of the page itself is a whitespace literal. With a master
            // page, all visible output must come through the content templates.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            this.@__BuildControlTree(this);
            // Registers the shared dependency list built in the constructor, so a change to any
            // listed file makes the compiled page out of date.
            this.AddWrappedFileDependencies(global::ASP.panels_computer_assistants_identitymanagement_configtoken_aspx.@__fileDependencies);
            // ValidateInput switches on request validation. Later reads of Form, QueryString or
            // Cookies that contain markup-like input throw HttpRequestValidationException instead
            // of returning the value.
            this.Request.ValidateInput();
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public override int GetTypeHashCode() {
            return 1883812579;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public override void ProcessRequest(HttpContext context) {
            base.ProcessRequest(context);
        }
    }
}
