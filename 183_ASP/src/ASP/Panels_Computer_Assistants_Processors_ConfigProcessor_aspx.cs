/*
 * Builds the control tree of the processor settings page on top of the
 * Panels_Computer_Assistants_Processors_ConfigProcessor base class, which declares the fields this
 * code fills and the click handlers it wires. The constructor fills three static fields the first
 * time it finds __initialized false. FrameworkInitialize then calls __BuildControlTree, which
 * attaches Config.master and registers two content templates. When the master's content controls
 * expand those templates, the nested builders run top-down: a tab control holds six config rows,
 * and the parameter row holds nine sub-rows, each with a description box and a value box. Each
 * control the builders create comes from WebObjectActivatorStandIn.WebObjectActivator when that
 * provider is set, and from a plain constructor otherwise.
 */
namespace ASP {
    using System;
    using System.Globalization;
    using System.Resources;
    using System.Web;
    using System.Web.Security;
    using System.Web.Caching;
    using System.Web.SessionState;
    using System.Web.Profile;
    using System.Web.UI;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;
    using System.Web.UI.HtmlControls;



    /// <summary>
    /// Page and HTTP handler for the processor settings form. Fields such as DescTextBox,
    /// ScanRateTextBox, PrgEntry, ButtonExecute and the TextBoxParamterNDesc/TextBoxParamterNValue
    /// pairs are assigned here but not declared here, so they come from the base class. Code there
    /// can reach these controls once the templates holding them have been expanded.
    /// </summary>
    public class panels_computer_assistants_processors_configprocessor_aspx : global::Panels_Computer_Assistants_Processors_ConfigProcessor, System.Web.IHttpHandler {

        /// <summary>
        /// Static flag shared by all instances of this page class. While it is false, the
        /// constructor reads the string resource and rebuilds the dependency list. The constructor
        /// sets it to true only after both steps finish.
        /// </summary>
        private static bool __initialized;

        /// <summary>
        /// Object returned by ReadStringResource in the constructor. FrameworkInitialize hands it
        /// to SetStringResourcePointer with offset 0 for each new instance, so the resource is read
        /// once and reused by later instances.
        /// </summary>
        private static object __stringResource;

        /// <summary>
        /// Wrapped form of the sixteen virtual paths listed in the constructor. Each instance
        /// passes it to AddWrappedFileDependencies in FrameworkInitialize, which registers those
        /// files as dependencies of the response.
        /// </summary>
        private static object __fileDependencies;

        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public panels_computer_assistants_processors_configprocessor_aspx() {
            // Only used inside the one-time block below; instances that find the flag already set
            // never touch it.
            string[] dependencies;
            ((System.Web.UI.TemplateControl)(this)).AppRelativeVirtualPath = "~/Panels/Computer/Assistants/Processors/ConfigProcessor.aspx";
            // An instance that finds the flag false loads the shared data. Once the flag is true,
            // construction does nothing more than set the virtual path above.
            if ((global::ASP.panels_computer_assistants_processors_configprocessor_aspx.@__initialized == false)) {
                // Runs before the dependency list is built. If it throws, __initialized stays
                // false and the next instance tries again.
                global::ASP.panels_computer_assistants_processors_configprocessor_aspx.@__stringResource = this.ReadStringResource();
                // The array length must match the highest index used below plus one. Indices 0 to
                // 15 fill it exactly, so adding a seventeenth path without raising the length
                // would throw IndexOutOfRangeException.
                dependencies = new string[16];
                // The sixteen entries are eight markup/code pairs: Button, ConfigTabsControl,
                // Config.master, ConfigRowControl, ConfigSubRowControl, this page, PrgEditControl
                // and ConfigTabControl, with the code file sometimes listed before the markup
                // file.
                dependencies[0] = "~/UserControls/Button.ascx.cs";
                dependencies[1] = "~/UserControls/Config/ConfigTabsControl.ascx.cs";
                dependencies[2] = "~/UserControls/Button.ascx";
                dependencies[3] = "~/MasterPages/Config.master.cs";
                dependencies[4] = "~/UserControls/Config/ConfigRowControl.ascx.cs";
                dependencies[5] = "~/UserControls/Config/ConfigSubRowControl.ascx.cs";
                dependencies[6] = "~/UserControls/Config/ConfigRowControl.ascx";
                dependencies[7] = "~/MasterPages/Config.master";
                // The page's own code file and markup (index 14) are listed among the dependencies
                // along with the controls and master it uses.
                dependencies[8] = "~/Panels/Computer/Assistants/Processors/ConfigProcessor.aspx.cs";
                dependencies[9] = "~/UserControls/Config/ConfigSubRowControl.ascx";
                dependencies[10] = "~/UserControls/Config/ConfigTabsControl.ascx";
                dependencies[11] = "~/UserControls/Config/PrgEditControl.ascx.cs";
                dependencies[12] = "~/UserControls/Config/ConfigTabControl.ascx";
                dependencies[13] = "~/UserControls/Config/ConfigTabControl.ascx.cs";
                dependencies[14] = "~/Panels/Computer/Assistants/Processors/ConfigProcessor.aspx";
                dependencies[15] = "~/UserControls/Config/PrgEditControl.ascx";
                // GetWrappedFileDependencies turns the plain path array into the object form that
                // AddWrappedFileDependencies accepts. Only that wrapped form is kept; the local
                // array is not stored.
                global::ASP.panels_computer_assistants_processors_configprocessor_aspx.@__fileDependencies = this.GetWrappedFileDependencies(dependencies);
                // Set last, so an exception anywhere above leaves the shared fields to be filled
                // again by the next instance.
                global::ASP.panels_computer_assistants_processors_configprocessor_aspx.@__initialized = true;
            }
        }

        /// <summary>
        /// Template body for the "head" content area registered in __BuildControlTree. It adds no
        /// child controls; it only attaches a render delegate, so the head markup is written
        /// straight to the output when the container renders.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlContent1(System.Web.UI.Control @__ctrl) {
            // Once this delegate is set, the container calls __RenderContent1 with the writer and
            // itself in place of rendering child controls. Adding parsed children here as well
            // would need that delegate to render them.
            @__ctrl.SetRenderMethodDelegate(new System.Web.UI.RenderMethod(this.@__RenderContent1));
        }

        /// <summary>
        /// Writes one stylesheet link element into the master page's head area. The
        /// parameterContainer argument, which is the container that set the delegate, is not used.
        /// </summary>
        private void @__RenderContent1(global::System.Web.UI.HtmlTextWriter @__w, System.Web.UI.Control parameterContainer) {
            @__w.Write("\r\n    <link rel=\"stylesheet\" type=\"text/css\" href=\"");
            // ResolveUrl expands the leading "~" to the application root. For an application
            // hosted at /Site, this gives /Site/css/altavio-processor.css?rev16382; the query part
            // is passed through as written.
            @__w.Write(this.Page.ResolveUrl("~/css/altavio-processor.css?rev16382"));
            @__w.Write("\"/>\r\n");
        }

        /// <summary>
        /// Creates the single-line text box for the processor description and stores it in
        /// DescTextBox. Only __BuildControl__control3 calls it, when the description row expands
        /// its content template.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox @__BuildControlDescTextBox() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            // The provider is copied into a local only for the null test. The GetService call on
            // the next line reads the static property a second time.
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            // With a provider set, the object it returns is cast to TextBox. An object of another
            // type makes the cast throw InvalidCastException. A null result passes the cast and
            // then fails at the first member access below.
            if (serviceProvider != null) {
                @__ctrl = ((global::System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.TextBox))));
            }
            else {
                // Without a provider, a plain TextBox is constructed; the setup that follows is
                // the same on both paths.
                @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            }
            // The field is assigned before any other setup. Code in the base class therefore reads
            // the same instance that is placed in the tree, and the field stays null until the
            // description row's template has been expanded.
            this.DescTextBox = @__ctrl;
            // TemplateControl links the box to this page before skinning. ApplyStyleSheetSkin then
            // applies any stylesheet skin from the page theme.
            @__ctrl.TemplateControl = this;
            // The skin is applied before ID, Width and Height are set, so those later assignments
            // override whatever the skin set for the same properties.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            // This ID, combined with the IDs of the naming containers above it, forms the posted
            // form key through which the box's text is restored on postback.
            @__ctrl.ID = "DescTextBox";
            // Width is 490 pixels and height 26 pixels. The width is the same as the 490px
            // parameter sub-row divs further down.
            @__ctrl.Width = new global::System.Web.UI.WebControls.Unit(490D, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.Height = new global::System.Web.UI.WebControls.Unit(26D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }

        /// <summary>
        /// Content template for the description row. It wraps DescTextBox in a div with a 20px top
        /// margin.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control3(System.Web.UI.Control @__ctrl) {
            // AddParsedSubObject appends to the container's Controls in call order, so the opening
            // literal, the text box and the closing literal render in that order.
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    <div style=\"margin-top: 20px\">\r\n                        "));
            // Creating the box here, inside the template, is what triggers the DescTextBox
            // assignment. If the row never expands its template, the field is never set.
            global::System.Web.UI.WebControls.TextBox @__ctrl1 = this.@__BuildControlDescTextBox();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    </div>\r\n                "));
        }

        /// <summary>
        /// Builds the config row for the description setting, stores it in ConfigRowDescription,
        /// and hands it __BuildControl__control3 as its content template.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx @__BuildControlConfigRowDescription() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            // Same provider-or-new choice as the text box builders, here resolving the config row
            // control type.
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowDescription = @__ctrl;
            // Content is set before InitializeAsUserControl, so the template is already in place
            // when the row control starts its own initialization.
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control3));
            // InitializeAsUserControl, given this page, sets up the row control's own control tree
            // as if it had been declared in markup. The ID, Title and Subtitle assignments that
            // follow therefore land on a control that already has its children.
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowDescription";
            // Title and Subtitle are looked up in the global resource class "Resource" by key, for
            // the current UI culture. Convert.ToString with CurrentCulture turns a null lookup
            // result into an empty string rather than null.
            @__ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "DESCRIPTION"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_PROCESSOR_SETTING_DESCRIPTION_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }

        /// <summary>
        /// Creates the scan-rate text box and stores it in ScanRateTextBox. It follows the same
        /// sequence as DescTextBox: field assignment, template link, skin, then explicit ID and
        /// size.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox @__BuildControlScanRateTextBox() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = ((global::System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            }
            // Like DescTextBox, this field holds its value only after the scan-rate row has
            // expanded its template.
            this.ScanRateTextBox = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "ScanRateTextBox";
            // Width is 250 pixels, about half the 490 used for the description box; height is the
            // same 26 pixels.
            @__ctrl.Width = new global::System.Web.UI.WebControls.Unit(250D, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.Height = new global::System.Web.UI.WebControls.Unit(26D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }

        /// <summary>
        /// Content template for the scan-rate row. It places ScanRateTextBox in a div with a 25px
        /// top margin, 5px more than the description row's margin.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control4(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    <div style=\"margin-top: 25px\">\r\n                        "));
            // Called between the two literals, so the text box renders inside the div opened by
            // the first literal.
            global::System.Web.UI.WebControls.TextBox @__ctrl1 = this.@__BuildControlScanRateTextBox();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    </div>\r\n                "));
        }

        /// <summary>
        /// Builds the interval row, stores it in ConfigRowScanRate, and gives it
        /// __BuildControl__control4 as content. Its title comes from CONFIG_SETTING_INTERVAL, a key
        /// without the CONFIG_PROCESSOR_ prefix used by most other keys in this page.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx @__BuildControlConfigRowScanRate() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowScanRate = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control4));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowScanRate";
            // A missing resource entry yields an empty title through Convert.ToString, not an
            // exception from this line.
            @__ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_SETTING_INTERVAL"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_PROCESSOR_SETTING_INTERVAL_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }

        /// <summary>
        /// Creates the program editor user control and stores it in PrgEntry. It is a user control,
        /// so it is set up with InitializeAsUserControl and not given a TemplateControl or a
        /// stylesheet skin like the TextBox and Label builders.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_prgeditcontrol_ascx @__BuildControlPrgEntry() {
            global::ASP.usercontrols_config_prgeditcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = ((global::ASP.usercontrols_config_prgeditcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_prgeditcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_prgeditcontrol_ascx();
            }
            this.PrgEntry = @__ctrl;
            // Initialized before the ID and HideTestButton are set, so those values are applied to
            // a control whose own tree already exists.
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "PrgEntry";
            // HideTestButton is set to true for this page. The page instead places its own execute
            // button, built next, under the editor.
            @__ctrl.HideTestButton = true;
            return @__ctrl;
        }

        /// <summary>
        /// Creates the execute button user control, stores it in ButtonExecute, and subscribes
        /// ButtonExecute_OnClick, a handler that is not declared in this class.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_button_ascx @__BuildControlButtonExecute() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            this.ButtonExecute = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            // Width is 470 and height 30. These are plain numbers handed to the button control,
            // unlike the Unit values used for the text boxes.
            @__ctrl.Width = 470;
            @__ctrl.Height = 30;
            // Color "Blue" and TextColor "000000" are passed as plain strings; how the button
            // turns them into styles is up to that control.
            @__ctrl.Color = "Blue";
            @__ctrl.TextColor = "000000";
            @__ctrl.ID = "ButtonExecute";
            // The caption comes from BUTTON_EXECUTE in the global "Resource" class; a missing
            // entry becomes an empty caption.
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "BUTTON_EXECUTE"), global::System.Globalization.CultureInfo.CurrentCulture);
            // The handler is attached after all other setup. The subscription is made each time
            // this builder runs, that is, once per page instance.
            @__ctrl.Click += new System.EventHandler(this.ButtonExecute_OnClick);
            return @__ctrl;
        }

        /// <summary>
        /// Content template for the program row. It holds the program editor followed by the
        /// execute button, separated only by whitespace literals.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control5(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            // Building the editor first gives it the earlier position among the container's
            // children, so it renders above the button.
            global::ASP.usercontrols_config_prgeditcontrol_ascx @__ctrl1 = this.@__BuildControlPrgEntry();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n                    "));
            // The button is built second. Both it and the editor are children of the same content
            // container, so they share one naming container.
            global::ASP.usercontrols_button_ascx @__ctrl2 = this.@__BuildControlButtonExecute();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(" \r\n                "));
        }

        /// <summary>
        /// Builds the program row, stores it in ConfigRowPRG, and passes __BuildControl__control5
        /// as content, which fills PrgEntry and ButtonExecute once the template is expanded.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx @__BuildControlConfigRowPRG() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowPRG = @__ctrl;
            // The editor and button fields stay null until this row instantiates its content, so
            // code in the base class that reads them has to run after that has happened.
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control5));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowPRG";
            @__ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_PROGRAM"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_PROCESSOR_SETTING_PROGRAM_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }

        /// <summary>
        /// Creates the caption label for parameter 1's description box. It is neither given an ID
        /// nor stored in a field, so it can only be reached through its parent's Controls
        /// collection.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControl__control9() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            // The caption comes from the DESCRIPTION resource, the same key used as the title of
            // the top description row.
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "DESCRIPTION"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }

        /// <summary>
        /// Creates the description box of parameter 1 and stores it in TextBoxParamter1Desc. Unlike
        /// DescTextBox, it gets no explicit Width or Height, so its size comes from any skin or
        /// from the styles of its surrounding rightTextBox div.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox @__BuildControlTextBoxParamter1Desc() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = ((global::System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            }
            // Assigned first, like every field-backed box in this page, so base-class code and the
            // tree share one instance.
            this.TextBoxParamter1Desc = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            // The ID is set after the skin, keeping the same override order as the other boxes.
            // The number 1 in the ID ties the box to the first sub-row.
            @__ctrl.ID = "TextBoxParamter1Desc";
            return @__ctrl;
        }

        /// <summary>
        /// Creates the caption label for parameter 1's value box, with text from the VALUE
        /// resource. Like its sibling label, it has no ID and no field.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControl__control10() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "VALUE"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }

        /// <summary>
        /// Creates the value box of parameter 1 and stores it in TextBoxParamter1Value. Like the
        /// description box, it has no explicit size.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox @__BuildControlTextBoxParamter1Value() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = ((global::System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxParamter1Value = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBoxParamter1Value";
            return @__ctrl;
        }

        /// <summary>
        /// Content template of the first parameter sub-row. It lays out two label-and-box lines
        /// inside a 490px wide div.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control8(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // The leftText and rightTextBox classes come from stylesheets outside this class. Each
            // label goes in a leftText div and each box in a rightTextBox div.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            <div style=\"width: 490px\">\r\n\r\n                                <div class=\"leftText\">\r\n                                    "));
            // Call order sets the visual order: description label, description box, value label,
            // value box.
            global::System.Web.UI.WebControls.Label @__ctrl1 = this.@__BuildControl__control9();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                                </div>\r\n\r\n                                <div class=\"rightTextBox\">\r\n                                    "));
            global::System.Web.UI.WebControls.TextBox @__ctrl2 = this.@__BuildControlTextBoxParamter1Desc();
            @__parser.AddParsedSubObject(@__ctrl2);
            // The clear: both div between the two lines starts the value line below any floated
            // element above it, so the second label and box do not sit beside the first pair.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                                </div>\r\n\r\n                                <div style=\"clear: both\"></div>\r\n                                <div class=\"leftText\">\r\n                                    "));
            global::System.Web.UI.WebControls.Label @__ctrl3 = this.@__BuildControl__control10();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n                                </div>\r\n                                <div class=\"rightTextBox\">\r\n                                    "));
            global::System.Web.UI.WebControls.TextBox @__ctrl4 = this.@__BuildControlTextBoxParamter1Value();
            @__parser.AddParsedSubObject(@__ctrl4);
            // The closing literal ends both the last rightTextBox div and the 490px wrapper. The
            // markup is split across literals, so an opening tag and its closing tag are often in
            // different strings.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                                </div>\r\n\r\n                            </div>\r\n                        "));
        }

        /// <summary>
        /// Builds the first parameter sub-row with title CONFIG_PROCESSOR_SETTING_PARAM_1. Numbers
        /// follow one pattern: sub-row N has template N+1, which uses labels N+2 and N+3. Here
        /// control7 uses control8, which builds control9 and control10.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configsubrowcontrol_ascx @__BuildControl__control7() {
            global::ASP.usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = ((global::ASP.usercontrols_config_configsubrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configsubrowcontrol_ascx();
            }
            // The template is attached before initialization, as with the full config rows. Unlike
            // those rows, this sub-row is given no ID, no Subtitle and no field.
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control8));
            // Without an ID of its own, the sub-row gets an automatic ID from ASP.NET when one is
            // needed. Its boxes still keep their own IDs for postback.
            @__ctrl.InitializeAsUserControl(this.Page);
            // Each sub-row uses a different title key, ending in _1 to _9. Only the title differs;
            // the template layout is the same.
            @__ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_PROCESSOR_SETTING_PARAM_1"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }

        /// <summary>
        /// Caption label for parameter 2's description box; the same pattern as control9, with text
        /// from DESCRIPTION.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControl__control13() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "DESCRIPTION"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }

        /// <summary>
        /// Creates the description box of parameter 2 and stores it in TextBoxParamter2Desc. The
        /// numbers in the ID and the field match the sub-row that holds them.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox @__BuildControlTextBoxParamter2Desc() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = ((global::System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            }
            // As with the other boxes, this field is null until sub-row 2 expands its template
            // during the parameter row's build.
            this.TextBoxParamter2Desc = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBoxParamter2Desc";
            return @__ctrl;
        }

        /// <summary>
        /// Caption label for parameter 2's value box, with text from VALUE; it has no ID and no
        /// field.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControl__control14() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "VALUE"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }

        /// <summary>
        /// Creates the value box of parameter 2 and stores it in TextBoxParamter2Value. Its setup
        /// matches parameter 1's value box except for the number.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox @__BuildControlTextBoxParamter2Value() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = ((global::System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxParamter2Value = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBoxParamter2Value";
            return @__ctrl;
        }

        /// <summary>
        /// Content template of sub-row 2. It produces the same structure as control8; the literals
        /// differ only in blank lines, which do not change the rendered layout.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control12(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            <div style=\"width: 490px\">\r\n                                <div class=\"leftText\">\r\n                                    "));
            global::System.Web.UI.WebControls.Label @__ctrl1 = this.@__BuildControl__control13();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                                </div>\r\n                                <div class=\"rightTextBox\">\r\n                                    "));
            global::System.Web.UI.WebControls.TextBox @__ctrl2 = this.@__BuildControlTextBoxParamter2Desc();
            @__parser.AddParsedSubObject(@__ctrl2);
            // The clear: both div again separates the description line from the value line.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                                </div>\r\n                                <div style=\"clear: both\"></div>\r\n                                <div class=\"leftText\">\r\n                                    "));
            global::System.Web.UI.WebControls.Label @__ctrl3 = this.@__BuildControl__control14();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                                </div>\r\n                                <div class=\"rightTextBox\">\r\n                                    "));
            global::System.Web.UI.WebControls.TextBox @__ctrl4 = this.@__BuildControlTextBoxParamter2Value();
            @__parser.AddParsedSubObject(@__ctrl4);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                                </div>\r\n                            </div>\r\n                        "));
        }

        /// <summary>
        /// Sub-row 2 with title CONFIG_PROCESSOR_SETTING_PARAM_2. Tracing the pattern: control11
        /// uses template control12, which builds labels control13 and control14.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configsubrowcontrol_ascx @__BuildControl__control11() {
            global::ASP.usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = ((global::ASP.usercontrols_config_configsubrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configsubrowcontrol_ascx();
            }
            // Attached before InitializeAsUserControl, like every content template in this page.
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control12));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_PROCESSOR_SETTING_PARAM_2"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }

        /// <summary>
        /// Caption label for parameter 3's description box, with text from DESCRIPTION; it is only
        /// reachable through the Controls collection.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControl__control17() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "DESCRIPTION"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }

        /// <summary>
        /// Creates the description box of parameter 3 and stores it in TextBoxParamter3Desc. It has
        /// no explicit size, like the other parameter boxes.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox @__BuildControlTextBoxParamter3Desc() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = ((global::System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            }
            // Assigned before TemplateControl and skinning, in the same order as every other
            // field-backed box.
            this.TextBoxParamter3Desc = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBoxParamter3Desc";
            return @__ctrl;
        }

        /// <summary>
        /// Caption label for parameter 3's value box, with text from VALUE.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControl__control18() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "VALUE"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }

        /// <summary>
        /// Creates the value box of parameter 3 and stores it in TextBoxParamter3Value.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox @__BuildControlTextBoxParamter3Value() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = ((global::System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxParamter3Value = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBoxParamter3Value";
            return @__ctrl;
        }

        /// <summary>
        /// Content template of sub-row 3. It uses the same four-part layout and the same call order
        /// as the other parameter templates.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control16(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            <div style=\"width: 490px\">\r\n                                <div class=\"leftText\">\r\n                                    "));
            // The label is built before its box, so it renders first inside its leftText div.
            global::System.Web.UI.WebControls.Label @__ctrl1 = this.@__BuildControl__control17();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                                </div>\r\n                                <div class=\"rightTextBox\">\r\n                                    "));
            global::System.Web.UI.WebControls.TextBox @__ctrl2 = this.@__BuildControlTextBoxParamter3Desc();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                                </div>\r\n                                <div style=\"clear: both\"></div>\r\n                                <div class=\"leftText\">\r\n                                    "));
            global::System.Web.UI.WebControls.Label @__ctrl3 = this.@__BuildControl__control18();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                                </div>\r\n                                <div class=\"rightTextBox\">\r\n                                    "));
            global::System.Web.UI.WebControls.TextBox @__ctrl4 = this.@__BuildControlTextBoxParamter3Value();
            @__parser.AddParsedSubObject(@__ctrl4);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                                </div>\r\n                            </div>\r\n                        "));
        }

        /// <summary>
        /// Sub-row 3 with title CONFIG_PROCESSOR_SETTING_PARAM_3: control15 uses template
        /// control16, which builds labels control17 and control18.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configsubrowcontrol_ascx @__BuildControl__control15() {
            global::ASP.usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = ((global::ASP.usercontrols_config_configsubrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configsubrowcontrol_ascx();
            }
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control16));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_PROCESSOR_SETTING_PARAM_3"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }

        /// <summary>
        /// Caption label for parameter 4's description box, with text from DESCRIPTION.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControl__control21() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "DESCRIPTION"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }

        /// <summary>
        /// Creates the description box of parameter 4 and stores it in TextBoxParamter4Desc.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox @__BuildControlTextBoxParamter4Desc() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = ((global::System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxParamter4Desc = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            // The ID has to stay unique among the boxes of this naming container, so the number in
            // each ID must change together with its field name.
            @__ctrl.ID = "TextBoxParamter4Desc";
            return @__ctrl;
        }

        /// <summary>
        /// Caption label for parameter 4's value box, with text from VALUE.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControl__control22() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "VALUE"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }

        /// <summary>
        /// Creates the value box of parameter 4 and stores it in TextBoxParamter4Value.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox @__BuildControlTextBoxParamter4Value() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = ((global::System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxParamter4Value = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBoxParamter4Value";
            return @__ctrl;
        }

        /// <summary>
        /// Content template of sub-row 4. It builds the label and box for the description line
        /// first, then the label and box for the value line.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control20(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            <div style=\"width: 490px\">\r\n                                <div class=\"leftText\">\r\n                                    "));
            global::System.Web.UI.WebControls.Label @__ctrl1 = this.@__BuildControl__control21();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                                </div>\r\n                                <div class=\"rightTextBox\">\r\n                                    "));
            global::System.Web.UI.WebControls.TextBox @__ctrl2 = this.@__BuildControlTextBoxParamter4Desc();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                                </div>\r\n                                <div style=\"clear: both\"></div>\r\n                                <div class=\"leftText\">\r\n                                    "));
            global::System.Web.UI.WebControls.Label @__ctrl3 = this.@__BuildControl__control22();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                                </div>\r\n                                <div class=\"rightTextBox\">\r\n                                    "));
            global::System.Web.UI.WebControls.TextBox @__ctrl4 = this.@__BuildControlTextBoxParamter4Value();
            @__parser.AddParsedSubObject(@__ctrl4);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                                </div>\r\n                            </div>\r\n                        "));
        }

        /// <summary>
        /// Sub-row 4 with title CONFIG_PROCESSOR_SETTING_PARAM_4: control19 uses template
        /// control20, which builds labels control21 and control22.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configsubrowcontrol_ascx @__BuildControl__control19() {
            global::ASP.usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = ((global::ASP.usercontrols_config_configsubrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configsubrowcontrol_ascx();
            }
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control20));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_PROCESSOR_SETTING_PARAM_4"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }

        /// <summary>
        /// Caption label for parameter 5's description box, with text from DESCRIPTION.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControl__control25() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "DESCRIPTION"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }

        /// <summary>
        /// Creates the description box of parameter 5 and stores it in TextBoxParamter5Desc.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox @__BuildControlTextBoxParamter5Desc() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = ((global::System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxParamter5Desc = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBoxParamter5Desc";
            return @__ctrl;
        }

        /// <summary>
        /// Caption label for parameter 5's value box, with text from VALUE.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControl__control26() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "VALUE"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }

        /// <summary>
        /// Creates the value box of parameter 5 and stores it in TextBoxParamter5Value.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox @__BuildControlTextBoxParamter5Value() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = ((global::System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxParamter5Value = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBoxParamter5Value";
            return @__ctrl;
        }

        /// <summary>
        /// Content template of sub-row 5. It uses the same 490px wrapper as the others, matching
        /// the width of the top-level description box.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control24(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            <div style=\"width: 490px\">\r\n                                <div class=\"leftText\">\r\n                                    "));
            global::System.Web.UI.WebControls.Label @__ctrl1 = this.@__BuildControl__control25();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                                </div>\r\n                                <div class=\"rightTextBox\">\r\n                                    "));
            global::System.Web.UI.WebControls.TextBox @__ctrl2 = this.@__BuildControlTextBoxParamter5Desc();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                                </div>\r\n                                <div style=\"clear: both\"></div>\r\n                                <div class=\"leftText\">\r\n                                    "));
            global::System.Web.UI.WebControls.Label @__ctrl3 = this.@__BuildControl__control26();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                                </div>\r\n                                <div class=\"rightTextBox\">\r\n                                    "));
            global::System.Web.UI.WebControls.TextBox @__ctrl4 = this.@__BuildControlTextBoxParamter5Value();
            @__parser.AddParsedSubObject(@__ctrl4);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                                </div>\r\n                            </div>\r\n                        "));
        }

        /// <summary>
        /// Sub-row 5 with title CONFIG_PROCESSOR_SETTING_PARAM_5: control23 uses template
        /// control24, which builds labels control25 and control26.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configsubrowcontrol_ascx @__BuildControl__control23() {
            global::ASP.usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = ((global::ASP.usercontrols_config_configsubrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configsubrowcontrol_ascx();
            }
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control24));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_PROCESSOR_SETTING_PARAM_5"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }

        /// <summary>
        /// Caption label for parameter 6's description box, with text from DESCRIPTION.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControl__control29() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "DESCRIPTION"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }

        /// <summary>
        /// Creates the description box of parameter 6 and stores it in TextBoxParamter6Desc.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox @__BuildControlTextBoxParamter6Desc() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = ((global::System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxParamter6Desc = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBoxParamter6Desc";
            return @__ctrl;
        }

        /// <summary>
        /// Caption label for parameter 6's value box, with text from VALUE.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControl__control30() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "VALUE"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }

        /// <summary>
        /// Creates the value box of parameter 6 and stores it in TextBoxParamter6Value.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox @__BuildControlTextBoxParamter6Value() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = ((global::System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxParamter6Value = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBoxParamter6Value";
            return @__ctrl;
        }

        /// <summary>
        /// Content template of sub-row 6. It builds two lines of label plus box, separated by the
        /// clear: both div.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control28(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            <div style=\"width: 490px\">\r\n                                <div class=\"leftText\">\r\n                                    "));
            global::System.Web.UI.WebControls.Label @__ctrl1 = this.@__BuildControl__control29();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                                </div>\r\n                                <div class=\"rightTextBox\">\r\n                                    "));
            global::System.Web.UI.WebControls.TextBox @__ctrl2 = this.@__BuildControlTextBoxParamter6Desc();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                                </div>\r\n                                <div style=\"clear: both\"></div>\r\n                                <div class=\"leftText\">\r\n                                    "));
            global::System.Web.UI.WebControls.Label @__ctrl3 = this.@__BuildControl__control30();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                                </div>\r\n                                <div class=\"rightTextBox\">\r\n                                    "));
            global::System.Web.UI.WebControls.TextBox @__ctrl4 = this.@__BuildControlTextBoxParamter6Value();
            @__parser.AddParsedSubObject(@__ctrl4);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                                </div>\r\n                            </div>\r\n                        "));
        }

        /// <summary>
        /// Sub-row 6 with title CONFIG_PROCESSOR_SETTING_PARAM_6: control27 uses template
        /// control28, which builds labels control29 and control30.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configsubrowcontrol_ascx @__BuildControl__control27() {
            global::ASP.usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = ((global::ASP.usercontrols_config_configsubrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configsubrowcontrol_ascx();
            }
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control28));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_PROCESSOR_SETTING_PARAM_6"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }

        /// <summary>
        /// Caption label for parameter 7's description box, with text from DESCRIPTION.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControl__control33() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "DESCRIPTION"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }

        /// <summary>
        /// Creates the description box of parameter 7 and stores it in TextBoxParamter7Desc.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox @__BuildControlTextBoxParamter7Desc() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = ((global::System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxParamter7Desc = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBoxParamter7Desc";
            return @__ctrl;
        }

        /// <summary>
        /// Caption label for parameter 7's value box, with text from VALUE.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControl__control34() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "VALUE"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }

        /// <summary>
        /// Creates the value box of parameter 7 and stores it in TextBoxParamter7Value.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox @__BuildControlTextBoxParamter7Value() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = ((global::System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxParamter7Value = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBoxParamter7Value";
            return @__ctrl;
        }

        /// <summary>
        /// Content template of sub-row 7, in the same order and with the same wrapper as the other
        /// sub-rows.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control32(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            <div style=\"width: 490px\">\r\n                                <div class=\"leftText\">\r\n                                    "));
            global::System.Web.UI.WebControls.Label @__ctrl1 = this.@__BuildControl__control33();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                                </div>\r\n                                <div class=\"rightTextBox\">\r\n                                    "));
            global::System.Web.UI.WebControls.TextBox @__ctrl2 = this.@__BuildControlTextBoxParamter7Desc();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                                </div>\r\n                                <div style=\"clear: both\"></div>\r\n                                <div class=\"leftText\">\r\n                                    "));
            global::System.Web.UI.WebControls.Label @__ctrl3 = this.@__BuildControl__control34();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                                </div>\r\n                                <div class=\"rightTextBox\">\r\n                                    "));
            global::System.Web.UI.WebControls.TextBox @__ctrl4 = this.@__BuildControlTextBoxParamter7Value();
            @__parser.AddParsedSubObject(@__ctrl4);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                                </div>\r\n                            </div>\r\n                        "));
        }

        /// <summary>
        /// Sub-row 7 with title CONFIG_PROCESSOR_SETTING_PARAM_7: control31 uses template
        /// control32, which builds labels control33 and control34.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configsubrowcontrol_ascx @__BuildControl__control31() {
            global::ASP.usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = ((global::ASP.usercontrols_config_configsubrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configsubrowcontrol_ascx();
            }
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control32));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_PROCESSOR_SETTING_PARAM_7"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }

        /// <summary>
        /// Caption label for parameter 8's description box, with text from DESCRIPTION.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControl__control37() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "DESCRIPTION"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }

        /// <summary>
        /// Creates the description box of parameter 8 and stores it in TextBoxParamter8Desc.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox @__BuildControlTextBoxParamter8Desc() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = ((global::System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxParamter8Desc = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBoxParamter8Desc";
            return @__ctrl;
        }

        /// <summary>
        /// Caption label for parameter 8's value box, with text from VALUE.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControl__control38() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "VALUE"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }

        /// <summary>
        /// Creates the value box of parameter 8 and stores it in TextBoxParamter8Value.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox @__BuildControlTextBoxParamter8Value() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = ((global::System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxParamter8Value = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBoxParamter8Value";
            return @__ctrl;
        }

        /// <summary>
        /// Content template of sub-row 8. Its two rightTextBox divs hold TextBoxParamter8Desc and
        /// TextBoxParamter8Value.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control36(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            <div style=\"width: 490px\">\r\n                                <div class=\"leftText\">\r\n                                    "));
            global::System.Web.UI.WebControls.Label @__ctrl1 = this.@__BuildControl__control37();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                                </div>\r\n                                <div class=\"rightTextBox\">\r\n                                    "));
            global::System.Web.UI.WebControls.TextBox @__ctrl2 = this.@__BuildControlTextBoxParamter8Desc();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                                </div>\r\n                                <div style=\"clear: both\"></div>\r\n                                <div class=\"leftText\">\r\n                                    "));
            global::System.Web.UI.WebControls.Label @__ctrl3 = this.@__BuildControl__control38();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                                </div>\r\n                                <div class=\"rightTextBox\">\r\n                                    "));
            global::System.Web.UI.WebControls.TextBox @__ctrl4 = this.@__BuildControlTextBoxParamter8Value();
            @__parser.AddParsedSubObject(@__ctrl4);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                                </div>\r\n                            </div>\r\n                        "));
        }

        /// <summary>
        /// Sub-row 8 with title CONFIG_PROCESSOR_SETTING_PARAM_8: control35 uses template
        /// control36, which builds labels control37 and control38.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configsubrowcontrol_ascx @__BuildControl__control35() {
            global::ASP.usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = ((global::ASP.usercontrols_config_configsubrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configsubrowcontrol_ascx();
            }
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control36));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_PROCESSOR_SETTING_PARAM_8"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }

        /// <summary>
        /// Caption label for parameter 9's description box, with text from DESCRIPTION; it is the
        /// last of the nine description labels.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControl__control41() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "DESCRIPTION"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }

        /// <summary>
        /// Creates the description box of parameter 9 and stores it in TextBoxParamter9Desc.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox @__BuildControlTextBoxParamter9Desc() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = ((global::System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxParamter9Desc = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBoxParamter9Desc";
            return @__ctrl;
        }

        /// <summary>
        /// Caption label for parameter 9's value box, with text from VALUE.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControl__control42() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "VALUE"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }

        /// <summary>
        /// Creates the value box of parameter 9 and stores it in TextBoxParamter9Value, the last of
        /// the eighteen parameter boxes.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox @__BuildControlTextBoxParamter9Value() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = ((global::System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxParamter9Value = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBoxParamter9Value";
            return @__ctrl;
        }

        /// <summary>
        /// Content template of sub-row 9. It has the same structure as the other eight parameter
        /// templates.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control40(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            <div style=\"width: 490px\">\r\n                                <div class=\"leftText\">\r\n                                    "));
            global::System.Web.UI.WebControls.Label @__ctrl1 = this.@__BuildControl__control41();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                                </div>\r\n                                <div class=\"rightTextBox\">\r\n                                    "));
            global::System.Web.UI.WebControls.TextBox @__ctrl2 = this.@__BuildControlTextBoxParamter9Desc();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                                </div>\r\n                                <div style=\"clear: both\"></div>\r\n                                <div class=\"leftText\">\r\n                                    "));
            global::System.Web.UI.WebControls.Label @__ctrl3 = this.@__BuildControl__control42();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                                </div>\r\n                                <div class=\"rightTextBox\">\r\n                                    "));
            global::System.Web.UI.WebControls.TextBox @__ctrl4 = this.@__BuildControlTextBoxParamter9Value();
            @__parser.AddParsedSubObject(@__ctrl4);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                                </div>\r\n                            </div>\r\n                        "));
        }

        /// <summary>
        /// Sub-row 9 with title CONFIG_PROCESSOR_SETTING_PARAM_9: control39 uses template
        /// control40, which builds labels control41 and control42.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configsubrowcontrol_ascx @__BuildControl__control39() {
            global::ASP.usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = ((global::ASP.usercontrols_config_configsubrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configsubrowcontrol_ascx();
            }
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control40));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_PROCESSOR_SETTING_PARAM_9"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }

        /// <summary>
        /// Content template of the parameter row. It places the nine sub-rows in ascending order,
        /// from parameter 1 (control7) to parameter 9 (control39), separated by whitespace
        /// literals.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control6(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n                    "));
            // Each call builds a sub-row object and its template builder, but the two boxes inside
            // a sub-row are only created when that sub-row expands its own template.
            global::ASP.usercontrols_config_configsubrowcontrol_ascx @__ctrl1 = this.@__BuildControl__control7();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n\r\n                    "));
            global::ASP.usercontrols_config_configsubrowcontrol_ascx @__ctrl2 = this.@__BuildControl__control11();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n\r\n                    "));
            global::ASP.usercontrols_config_configsubrowcontrol_ascx @__ctrl3 = this.@__BuildControl__control15();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n                    "));
            global::ASP.usercontrols_config_configsubrowcontrol_ascx @__ctrl4 = this.@__BuildControl__control19();
            @__parser.AddParsedSubObject(@__ctrl4);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n                    "));
            global::ASP.usercontrols_config_configsubrowcontrol_ascx @__ctrl5 = this.@__BuildControl__control23();
            @__parser.AddParsedSubObject(@__ctrl5);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n                    "));
            global::ASP.usercontrols_config_configsubrowcontrol_ascx @__ctrl6 = this.@__BuildControl__control27();
            @__parser.AddParsedSubObject(@__ctrl6);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n                    "));
            global::ASP.usercontrols_config_configsubrowcontrol_ascx @__ctrl7 = this.@__BuildControl__control31();
            @__parser.AddParsedSubObject(@__ctrl7);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n                    "));
            global::ASP.usercontrols_config_configsubrowcontrol_ascx @__ctrl8 = this.@__BuildControl__control35();
            @__parser.AddParsedSubObject(@__ctrl8);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n                    "));
            // Sub-row 9 is the last child added before the closing whitespace. A tenth parameter
            // would need its own set of six builders and another pair of calls here.
            global::ASP.usercontrols_config_configsubrowcontrol_ascx @__ctrl9 = this.@__BuildControl__control39();
            @__parser.AddParsedSubObject(@__ctrl9);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n                "));
        }

        /// <summary>
        /// Builds the parameter row, stores it in ConfigRowParameter, and gives it
        /// __BuildControl__control6 as content, so all nine sub-rows hang below this row.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx @__BuildControlConfigRowParameter() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowParameter = @__ctrl;
            // The template is the entry point for every TextBoxParamter field. Until this row
            // expands it, none of those eighteen fields is set.
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control6));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowParameter";
            @__ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_PROCESSOR_SETTING_PARAMETER"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_PROCESSOR_SETTING_PARAMETER_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }

        /// <summary>
        /// Creates the multi-line long-description box and stores it in TextBoxLongDesc. It is the
        /// only box in this page switched to MultiLine mode.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox @__BuildControlTextBoxLongDesc() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = ((global::System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxLongDesc = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBoxLongDesc";
            // MultiLine makes the box render as a textarea, so its Rows value is written as the
            // rows attribute.
            @__ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine;
            @__ctrl.Rows = 3;
            // Width is 99 percent of the containing element, not a pixel value. Height is fixed at
            // 100 pixels and written as an inline style, which browsers use over the rows
            // attribute for the box's displayed height.
            @__ctrl.Width = new global::System.Web.UI.WebControls.Unit(99D, System.Web.UI.WebControls.UnitType.Percentage);
            @__ctrl.Height = new global::System.Web.UI.WebControls.Unit(100D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }

        /// <summary>
        /// Content template of the long-description row. It only surrounds TextBoxLongDesc with
        /// whitespace literals.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control43(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            global::System.Web.UI.WebControls.TextBox @__ctrl1 = this.@__BuildControlTextBoxLongDesc();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
        }

        /// <summary>
        /// Builds the long-description row, stores it in ConfigRowLongDesc, and uses
        /// __BuildControl__control43 as content. Its title and subtitle keys are
        /// CONFIG_PROCESSOR_LONG_DESCRIPTION and its _DESC variant.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx @__BuildControlConfigRowLongDesc() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowLongDesc = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control43));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowLongDesc";
            @__ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_PROCESSOR_LONG_DESCRIPTION"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_PROCESSOR_LONG_DESCRIPTION_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }

        /// <summary>
        /// Creates the delete button, stores it in ButtonDelete, and subscribes DeleteClicked, a
        /// handler that is not declared in this class.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_button_ascx @__BuildControlButtonDelete() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            this.ButtonDelete = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            // Here the ID is set before the size and color, unlike the execute button, where it
            // follows them; both buttons end with an ID, size, color and resource caption.
            @__ctrl.ID = "ButtonDelete";
            @__ctrl.Width = 100;
            @__ctrl.Height = 30;
            // Red and 100 by 30, set apart from the 470-wide blue execute button. No TextColor is
            // assigned, so the button's own default applies.
            @__ctrl.Color = "Red";
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "BUTTON_DELETE"), global::System.Globalization.CultureInfo.CurrentCulture);
            // DeleteClicked is attached as the last step, just as ButtonExecute_OnClick is on the
            // execute button.
            @__ctrl.Click += new System.EventHandler(this.DeleteClicked);
            return @__ctrl;
        }

        /// <summary>
        /// Content template of the delete row. It wraps ButtonDelete in a div with the button-right
        /// class.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control44(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    <div class=\"button-right\">\r\n                        "));
            global::ASP.usercontrols_button_ascx @__ctrl1 = this.@__BuildControlButtonDelete();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    </div>\r\n                "));
        }

        /// <summary>
        /// Builds the delete row, stores it in ConfigRowDelete, and gives it
        /// __BuildControl__control44 as content, with title and subtitle from the DELETE_PROCESSOR
        /// keys.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx @__BuildControlConfigRowDelete() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowDelete = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control44));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowDelete";
            @__ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_PROCESSOR_SETTING_DELETE_PROCESSOR"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_PROCESSOR_SETTING_DELETE_PROCESSOR_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }

        /// <summary>
        /// Content template of the processor tab. It adds the six config rows in display order:
        /// description, scan rate, program, parameters, long description, delete.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control2(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            // Each row builder assigns its ConfigRow field at once. The controls inside a row,
            // however, appear only when that row expands its content template.
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl1 = this.@__BuildControlConfigRowDescription();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n            "));
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl2 = this.@__BuildControlConfigRowScanRate();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n\r\n            "));
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl3 = this.@__BuildControlConfigRowPRG();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n            "));
            // The parameter row is fourth. Its subtree is by far the largest, with nine sub-rows,
            // eighteen labels and eighteen boxes.
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl4 = this.@__BuildControlConfigRowParameter();
            @__parser.AddParsedSubObject(@__ctrl4);
            // This literal holds only line breaks and spaces, so it adds no visible content
            // between the parameter row and the long-description row.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            \r\n            \r\n            \r\n            \r\n            "));
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl5 = this.@__BuildControlConfigRowLongDesc();
            @__parser.AddParsedSubObject(@__ctrl5);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n\r\n            "));
            // The delete row is added last, so the delete button renders at the bottom of the tab.
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl6 = this.@__BuildControlConfigRowDelete();
            @__parser.AddParsedSubObject(@__ctrl6);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n\r\n        "));
        }

        /// <summary>
        /// Builds the tab control that holds every setting row, stores it in ProcessorTab, and
        /// gives it __BuildControl__control2 as content.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configtabcontrol_ascx @__BuildControlProcessorTab() {
            global::ASP.usercontrols_config_configtabcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = ((global::ASP.usercontrols_config_configtabcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configtabcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configtabcontrol_ascx();
            }
            this.ProcessorTab = @__ctrl;
            // Set before InitializeAsUserControl, matching the content-then-initialize order used
            // for every container in this page.
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control2));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ProcessorTab";
            // Title comes from CONFIG_PROCESSOR_TITLE and Tab from CONFIG_PROCESSOR_SETTING_TAB;
            // both become empty strings if the lookup returns null.
            @__ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_PROCESSOR_TITLE"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Tab = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_PROCESSOR_SETTING_TAB"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }

        /// <summary>
        /// Template body for the "ContentPlaceHolder" content area. Its only non-whitespace child
        /// is the ProcessorTab control.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlContent2(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n\r\n    "));
            // Building the tab here, not in __BuildControlTree, means the whole settings tree is
            // created only when the master page's placeholder expands this template.
            global::ASP.usercontrols_config_configtabcontrol_ascx @__ctrl1 = this.@__BuildControlProcessorTab();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n\r\n"));
        }

        /// <summary>
        /// Builds the top level of the page. It sets the master page and registers the head and
        /// body content templates; the page itself gets only a whitespace literal.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlTree(global::ASP.panels_computer_assistants_processors_configprocessor_aspx @__ctrl) {
            // The master page path is set here, during FrameworkInitialize, which comes before the
            // point in the life cycle where ASP.NET applies the master page.
            @__ctrl.MasterPageFile = "~/MasterPages/Config.master";
            // InitializeCulture runs before any template expands, so the resource lookups and
            // CurrentCulture conversions in the builders see whatever culture it sets.
            this.InitializeCulture();
            // Each key must match the ID of a ContentPlaceHolder in Config.master. ASP.NET throws
            // when it applies the master and finds no placeholder with that name. Here "head" gets
            // the stylesheet link and "ContentPlaceHolder" gets the settings tab.
            this.AddContentTemplate("head", new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControlContent1)));
            this.AddContentTemplate("ContentPlaceHolder", new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControlContent2)));
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // A page with a master page may have only whitespace and content templates at its top
            // level. This literal is whitespace only, so adding it does not break that rule.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n\r\n"));
        }

        /// <summary>
        /// Called by the page framework as each new instance begins processing. It links the shared
        /// static data to this instance and builds the top of the control tree.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            // The base setup runs first, before this class adds its own resources and controls.
            base.FrameworkInitialize();
            // Points this instance at the string resource read once in the constructor, starting
            // at offset 0.
            this.SetStringResourcePointer(global::ASP.panels_computer_assistants_processors_configprocessor_aspx.@__stringResource, 0);
            // Passes the page itself as the root, so __BuildControlTree sets MasterPageFile and
            // adds content to this same instance.
            this.@__BuildControlTree(this);
            // Adds the sixteen paths built in the constructor as file dependencies of this
            // request's response.
            this.AddWrappedFileDependencies(global::ASP.panels_computer_assistants_processors_configprocessor_aspx.@__fileDependencies);
            // Turns on request validation. Form, query string and cookie values are then checked
            // when first read, and input that looks like markup or script raises
            // HttpRequestValidationException.
            this.Request.ValidateInput();
        }

        /// <summary>
        /// Returns the same fixed number on every call and for every instance, so the value does
        /// not depend on instance state.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public override int GetTypeHashCode() {
            return 1012946481;
        }

        /// <summary>
        /// IHttpHandler entry point for this page's URL. It passes the request straight to the base
        /// Page.ProcessRequest, which runs the page life cycle, including FrameworkInitialize
        /// above, the click handlers and rendering.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public override void ProcessRequest(System.Web.HttpContext context) {
            base.ProcessRequest(context);
        }
    }
}
#pragma warning restore 1591
