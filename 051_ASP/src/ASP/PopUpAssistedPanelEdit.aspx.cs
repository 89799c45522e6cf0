/*
 * Builds the control tree for a pop-up edit page that uses the PopUpMain master page, filling its
 * "title" and "content" placeholders. The constructor does one-time setup shared by every
 * instance: it reads the page's string resource and a list of file dependencies into static
 * fields. FrameworkInitialize later points the page at that resource, builds the tree, registers
 * the dependencies and turns on request validation. The tree is made by a chain of private builder
 * methods, each returning or filling one control. The content is a text row, an UpdatePanel
 * holding ten configuration rows, and a bar of buttons whose Click events go to handlers in the
 * base class.
 */
namespace ASP
{
    using System;
    using System.Web;
    using System.Web.Security;
    using System.Web.UI;
    using System.Web.UI.HtmlControls;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;
    
    
    /// <summary>
    /// Page class that inherits Panels_Computer_Panel_PopUpAssistedPanelEdit. It adds no fields of
    /// its own apart from the three statics. Every named control is stored in a field the base
    /// class must declare, such as ButtonSave or DropDownTypes, so the base class's handlers can
    /// read the controls after the tree is built.
    /// </summary>
    public class panels_computer_panel_popupassistedpaneledit_aspx : global::Panels_Computer_Panel_PopUpAssistedPanelEdit, System.Web.IHttpHandler {
        
        /// <summary>
        /// Becomes true after the first constructor run has filled the other two statics. Later
        /// instances skip that work and reuse the shared values.
        /// </summary>
        private static bool @__initialized;

        /// <summary>
        /// The page's string resource, read once by the constructor. FrameworkInitialize hands it
        /// to SetStringResourcePointer so that CreateResourceBasedLiteralControl can cut static
        /// markup from it.
        /// </summary>
        private static System.Object @__stringResource;
        
        /// <summary>
        /// Wrapped form of the fourteen dependency paths, produced by GetWrappedFileDependencies
        /// and added to each page instance in FrameworkInitialize.
        /// </summary>
        private static object @__fileDependencies;

        /// <summary>
        /// Sets the page's app-relative path on every construction. The resource and dependency
        /// work runs only while __initialized is false, so normally only the first instance pays
        /// for it.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        public panels_computer_panel_popupassistedpaneledit_aspx() {
            string[] dependencies;
            // Set outside the one-time block because it is per-instance state. Every page object
            // needs its own path even when the statics are already filled.
            this.AppRelativeVirtualPath = "~/Panels/Computer/Panel/PopUpAssistedPanelEdit.aspx";
            // The flag is checked and set without a lock. If two first requests arrive together,
            // both can run the block; each writes the same kind of values into the statics.
            if ((global::ASP.panels_computer_panel_popupassistedpaneledit_aspx.@__initialized == false)) {
                // Must be read before FrameworkInitialize runs. The resource-based literal in the
                // content template reads from this resource through the pointer set there.
                global::ASP.panels_computer_panel_popupassistedpaneledit_aspx.@__stringResource = this.ReadStringResource();
                // The array length must match the fourteen assignments below. Adding a dependency
                // means raising the size as well as adding an index; index 14 in a size-14 array
                // would throw IndexOutOfRangeException.
                dependencies = new string[14];
                dependencies[0] = "~/Panels/Computer/Panel/PopUpAssistedPanelEdit.aspx.cs";
                dependencies[1] = "~/MasterPages/PopUpMain.master.cs";
                dependencies[2] = "~/UserControls/Button.ascx";
                dependencies[3] = "~/Panels/Computer/Panel/PopUpAssistedPanelEdit.aspx";
                dependencies[4] = "~/UserControls/Config/ConfigRowControl.ascx.cs";
                dependencies[5] = "~/MasterPages/PopUpMain.master";
                dependencies[6] = "~/UserControls/Config/ConfigRowControl.ascx";
                dependencies[7] = "~/UserControls/Config/PrgEditControl.ascx.cs";
                dependencies[8] = "~/UserControls/ImageChooser.ascx.cs";
                dependencies[9] = "~/UserControls/Config/ColorChooserControl.ascx";
                dependencies[10] = "~/UserControls/ImageChooser.ascx";
                dependencies[11] = "~/UserControls/Config/ColorChooserControl.ascx.cs";
                dependencies[12] = "~/UserControls/Button.ascx.cs";
                dependencies[13] = "~/UserControls/Config/PrgEditControl.ascx";
                // The raw string array is wrapped once and the result is kept in the static. Each
                // instance then reuses the same object in AddWrappedFileDependencies.
                global::ASP.panels_computer_panel_popupassistedpaneledit_aspx.@__fileDependencies = this.GetWrappedFileDependencies(dependencies);
                // Set last, after both statics hold values, so a later instance never sees the
                // flag without the resource and dependencies in place.
                global::ASP.panels_computer_panel_popupassistedpaneledit_aspx.@__initialized = true;
            }
        }
        
        /// <summary>
        /// Builds the text of the "title" placeholder: a Label with no ID whose text is the
        /// ASSISTANT_EDIT_ITEM global resource. Because it is not stored in any field, code-behind
        /// can reach it only by walking the control tree.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label @__BuildControl__control3() {
            System.Web.UI.WebControls.Label @__ctrl;
            // Every builder that uses this pattern asks the WebObjectActivator for an instance of
            // the needed type when one is set, and otherwise uses the plain constructor. The cast
            // requires that GetService return an object of exactly that control type.
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            // TemplateControl is set before the skin is applied, so the label is tied to this page
            // before the theme's style sheet skin is applied to it.
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            // The resource is looked up under class "Resource" with a null culture, so the current
            // UI culture decides the translation. If the key is absent, GetGlobalResourceObject
            // yields null, and Convert.ToString turns that null into an empty string rather than
            // throwing.
            @__ctrl.Text = global::System.Convert.ToString(global::System.Web.HttpContext.GetGlobalResourceObject("Resource", "ASSISTANT_EDIT_ITEM", null), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Template body for the "title" content: whitespace literal, the title label from
        /// __BuildControl__control3, whitespace literal. The container it receives is the control
        /// the template is instantiated into.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control2(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            // Whitespace literals keep the rendered HTML's line breaks and indentation. Removing
            // them changes only the output text, not behaviour.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            System.Web.UI.WebControls.Label @__ctrl1 = this.@__BuildControl__control3();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
        }
        
        /// <summary>
        /// Builds the small switch button (120 by 30, colour FF8000) shown at the top right of the
        /// content. Its label and tooltip come from the BUTTON_PRO and
        /// CONFIG_PANEL_BUTTON_SWITCH_TO_PROFI_MODE resources.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx @__BuildControlButtonSwitchtoProfi() {
            usercontrols_button_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new usercontrols_button_ascx();
            }
            // Stored in the base class field before any property is set. The field is therefore
            // populated even if a later property setter throws.
            this.ButtonSwitchtoProfi = @__ctrl;
            // User controls are bound to this page through InitializeAsUserControl rather than
            // through TemplateControl and ApplyStyleSheetSkin, as the plain web controls are.
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonSwitchtoProfi";
            // Colour is passed as a six-digit hex string without a leading #. Other buttons here
            // use names such as "Red" or "Green"; how each form is read is up to the button user
            // control.
            @__ctrl.Color = "FF8000";
            @__ctrl.Width = 120;
            @__ctrl.Height = 30;
            @__ctrl.Text = global::System.Convert.ToString(global::System.Web.HttpContext.GetGlobalResourceObject("Resource", "BUTTON_PRO", null), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Tooltip = global::System.Convert.ToString(global::System.Web.HttpContext.GetGlobalResourceObject("Resource", "CONFIG_PANEL_BUTTON_SWITCH_TO_PROFI_MODE", null), global::System.Globalization.CultureInfo.CurrentCulture);
            // The Click event goes to ButtonGotoProfiMode in the base class.
            // ButtonlargeSwitchToProfi hooks the same handler, so both buttons take the same
            // action.
            @__ctrl.Click += new System.EventHandler(this.ButtonGotoProfiMode);
            return @__ctrl;
        }
        
        /// <summary>
        /// Wraps the small switch button in an absolutely positioned div 30px above its positioning
        /// parent and flush right. z-index 11000 keeps it above the page content.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControl__control5() {
            // HtmlGenericControl is created with new, not through the activator, and it gets no
            // skin. It is a plain div with a style attribute.
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            @__ctrl.TemplateControl = this;
            // The style is written as a raw attribute string, so it passes to the browser
            // unchanged. Editing it cannot affect any server-side property.
            @__ctrl.Attributes.Add("style", "position: absolute; top: -30px; right: 0px; z-index: 11000; margin-bottom: 50px;");
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            usercontrols_button_ascx @__ctrl1 = this.@__BuildControlButtonSwitchtoProfi();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the 400px TextBoxText field inside the text configuration row. It has no
        /// AutoPostBack, so its value reaches the server only with the next postback, such as a
        /// Save click.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox @__BuildControlTextBoxText() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxText = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBoxText";
            // The width set through the Width property and the inline style in Attributes are both
            // rendered. Width becomes part of the style output alongside the raw "bottom" and
            // "padding-left" values.
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(400, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.Attributes.Add("style", "bottom: 15px; padding-left: 5px;");
            return @__ctrl;
        }
        
        /// <summary>
        /// Template body for ConfigRowText: TextBoxText wrapped in a div with top and bottom
        /// borders and 5px vertical padding, between literal markup.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control6(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    <div style=\"border-top: 1px solid; border-bottom: 1px solid; padding-bottom: 5px; padding-top: 5px;\">\r\n                        "));
            System.Web.UI.WebControls.TextBox @__ctrl1 = this.@__BuildControlTextBoxText();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    </div>\r\n\r\n                "));
        }
        
        /// <summary>
        /// Builds the configuration row that hosts the text box. Title and subtitle come from the
        /// CONFIG_TEXT and CONFIG_PANEL_TEXT_DESC resources. This row sits outside
        /// DropDownUpdatePanel, so a partial postback from the panel does not re-render it.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowcontrol_ascx @__BuildControlConfigRowText() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowText = @__ctrl;
            // The row's Content template is given as a delegate to __BuildControl__control6. The
            // row decides when to build it; this method only hands the template over, before
            // InitializeAsUserControl.
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control6));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowText";
            // The same GetGlobalResourceObject and Convert.ToString pattern as the labels, so a
            // missing key yields an empty title rather than an exception.
            @__ctrl.Title = global::System.Convert.ToString(global::System.Web.HttpContext.GetGlobalResourceObject("Resource", "CONFIG_TEXT", null), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = global::System.Convert.ToString(global::System.Web.HttpContext.GetGlobalResourceObject("Resource", "CONFIG_PANEL_TEXT_DESC", null), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds DropDownTypes, 400px wide. No items are added here, so the list starts empty
        /// unless the base class fills it.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.DropDownList @__BuildControlDropDownTypes() {
            System.Web.UI.WebControls.DropDownList @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.DropDownList)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.DropDownList))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.DropDownList();
            }
            this.DropDownTypes = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "DropDownTypes";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(400, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.Attributes.Add("style", "padding-left: 5px;");
            // AutoPostBack makes each selection change submit the form. The list is inside
            // DropDownUpdatePanel, whose children trigger an asynchronous postback by default, so
            // only the panel's contents are refreshed. No SelectedIndexChanged handler is attached
            // here.
            @__ctrl.AutoPostBack = true;
            return @__ctrl;
        }
        
        /// <summary>
        /// Template body for ConfigRowType: just DropDownTypes between whitespace literals.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control8(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            System.Web.UI.WebControls.DropDownList @__ctrl1 = this.@__BuildControlDropDownTypes();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
        }
        
        /// <summary>
        /// Builds the first row inside the UpdatePanel, holding DropDownTypes. Its title and
        /// subtitle use the POPUP_DOROPDOWN_TYPE and POPUP_DOROPDOWN_TYPE_DESC resource keys
        /// exactly as spelled.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowcontrol_ascx @__BuildControlConfigRowType() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowType = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control8));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowType";
            @__ctrl.Title = global::System.Convert.ToString(global::System.Web.HttpContext.GetGlobalResourceObject("Resource", "POPUP_DOROPDOWN_TYPE", null), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = global::System.Convert.ToString(global::System.Web.HttpContext.GetGlobalResourceObject("Resource", "POPUP_DOROPDOWN_TYPE_DESC", null), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds DropDownWho, 400px wide with left padding. Unlike DropDownTypes it has no
        /// AutoPostBack, so changing it alone sends nothing to the server. It also starts with no
        /// items here.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.DropDownList @__BuildControlDropDownWho() {
            System.Web.UI.WebControls.DropDownList @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.DropDownList)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.DropDownList))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.DropDownList();
            }
            this.DropDownWho = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "DropDownWho";
            @__ctrl.Attributes.Add("style", "padding-left: 5px;");
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(400, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// Template body for ConfigRowWho: DropDownWho between whitespace literals.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control9(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            System.Web.UI.WebControls.DropDownList @__ctrl1 = this.@__BuildControlDropDownWho();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
        }
        
        /// <summary>
        /// Builds the second row in the UpdatePanel, for DropDownWho, titled from the
        /// POPUP_DOROPDOWN_WHO and POPUP_DOROPDOWN_WHO_DESC keys.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowcontrol_ascx @__BuildControlConfigRowWho() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowWho = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control9));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowWho";
            @__ctrl.Title = global::System.Convert.ToString(global::System.Web.HttpContext.GetGlobalResourceObject("Resource", "POPUP_DOROPDOWN_WHO", null), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = global::System.Convert.ToString(global::System.Web.HttpContext.GetGlobalResourceObject("Resource", "POPUP_DOROPDOWN_WHO_DESC", null), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds DropDownWhat, 400px wide, without AutoPostBack and without items. It sets the
        /// style attribute before Width, the reverse of DropDownTypes; both still end up in the
        /// rendered output.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.DropDownList @__BuildControlDropDownWhat() {
            System.Web.UI.WebControls.DropDownList @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.DropDownList)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.DropDownList))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.DropDownList();
            }
            this.DropDownWhat = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "DropDownWhat";
            @__ctrl.Attributes.Add("style", "padding-left: 5px;");
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(400, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// Template body for ConfigRowWhat: DropDownWhat inside a div with 25px bottom padding and
        /// a bottom border.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control10(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        <div style=\"padding-bottom: 25px; border-bottom: 1px solid;\">\r\n                            "));
            System.Web.UI.WebControls.DropDownList @__ctrl1 = this.@__BuildControlDropDownWhat();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        </div>\r\n                    "));
        }
        
        /// <summary>
        /// Builds the third row in the UpdatePanel, for DropDownWhat, titled from the
        /// POPUP_DOROPDOWN_WHAT and POPUP_DOROPDOWN_WHAT_DESC keys.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowcontrol_ascx @__BuildControlConfigRowWhat() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowWhat = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control10));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowWhat";
            // Only this row gets a style through its own Attributes. A border-bottom here adds to
            // the one on the inner div from __BuildControl__control10; how it renders depends on
            // how the row control emits attributes.
            @__ctrl.Attributes.Add("style", "border-bottom: 1px solid");
            @__ctrl.Title = global::System.Convert.ToString(global::System.Web.HttpContext.GetGlobalResourceObject("Resource", "POPUP_DOROPDOWN_WHAT", null), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = global::System.Convert.ToString(global::System.Web.HttpContext.GetGlobalResourceObject("Resource", "POPUP_DOROPDOWN_WHAT_DESC", null), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds HiddenTextBox, 176px wide with margins on both sides. It lives in
        /// ConfigRowHiddenTextBox, which starts invisible.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox @__BuildControlHiddenTextBox() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            this.HiddenTextBox = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "HiddenTextBox";
            // 176px plus the 15px right and 4px left margins makes 195px of horizontal space.
            // HiddenButton sits after it in the same row.
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(176, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.Attributes.Add("style", "bottom: 15px; margin-right: 15px; margin-left: 4px;");
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds HiddenButton with text "...", 100 by 30, colour "Blue". It starts with Visible
        /// false and has no Click handler here.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx @__BuildControlHiddenButton() {
            usercontrols_button_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new usercontrols_button_ascx();
            }
            this.HiddenButton = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "HiddenButton";
            @__ctrl.Text = "...";
            // With Visible false the button is not rendered at all, so it produces no markup on
            // the client until server code sets Visible to true.
            @__ctrl.Visible = false;
            @__ctrl.Width = 100;
            @__ctrl.Height = 30;
            @__ctrl.Color = "Blue";
            // OnWidth, OffText and OffWidth are added as plain attributes rather than typed
            // properties. Any meaning they have lies in the button user control that reads them.
            @__ctrl.Attributes.Add("OnWidth", "100");
            @__ctrl.Attributes.Add("OffText", "Hidden");
            @__ctrl.Attributes.Add("OffWidth", "100");
            return @__ctrl;
        }
        
        /// <summary>
        /// Template body for ConfigRowHiddenTextBox: HiddenTextBox, a whitespace literal, then
        /// HiddenButton. Their order here is their order on the page.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control11(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            System.Web.UI.WebControls.TextBox @__ctrl1 = this.@__BuildControlHiddenTextBox();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            usercontrols_button_ascx @__ctrl2 = this.@__BuildControlHiddenButton();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n                    "));
        }
        
        /// <summary>
        /// Builds the fourth row in the UpdatePanel, which holds HiddenTextBox and HiddenButton.
        /// Its title and subtitle are set to empty strings rather than resource text.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowcontrol_ascx @__BuildControlConfigRowHiddenTextBox() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowHiddenTextBox = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control11));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowHiddenTextBox";
            // Visible false on the row hides both children, whatever their own Visible values are.
            // HiddenTextBox appears only if server code makes this row visible.
            @__ctrl.Visible = false;
            @__ctrl.Title = "";
            @__ctrl.Subtitle = "";
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the unnamed label before the font list, with text from CONFIG_PANEL_FONT_TYPE.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label @__BuildControl__control13() {
            System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.Text = global::System.Convert.ToString(global::System.Web.HttpContext.GetGlobalResourceObject("Resource", "CONFIG_PANEL_FONT_TYPE", null), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// First font item. As the first entry of FontTypeDropDown, it is the selection a
        /// DropDownList shows when nothing else is selected. Every font item stores its Value
        /// wrapped in double quotes, so SelectedValue here is the 13 characters "robotolight"
        /// including both quote marks.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control15() {
            return new System.Web.UI.WebControls.ListItem() {
                    Value = "\"robotolight\"", Text = "Roboto Light"};
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control16() {
            return new System.Web.UI.WebControls.ListItem() {
                    Value = "\"robotomedium\"", Text = "Roboto Medium"};
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control17() {
            return new System.Web.UI.WebControls.ListItem() {
                    Value = "\"robotoregular\"", Text = "Roboto Regular"};
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control18() {
            return new System.Web.UI.WebControls.ListItem() {
                    Value = "\"robotothin\"", Text = "Roboto Thin"};
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control19() {
            return new System.Web.UI.WebControls.ListItem() {
                    Value = "\"Arial\"", Text = "Arial"};
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control20() {
            return new System.Web.UI.WebControls.ListItem() {
                    Value = "\"Times New Roman\"", Text = "Times New Roman"};
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control21() {
            return new System.Web.UI.WebControls.ListItem() {
                    Value = "\"Arial Narrow\"", Text = "Arial Narrow"};
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control22() {
            return new System.Web.UI.WebControls.ListItem() {
                    Value = "\"Arial Rounded MT Bold\"", Text = "Arial Rounded MT Bold"};
        }
        
        /// <summary>
        /// The display text "Courier " ends with a space, but the value is quoted "Courier" with no
        /// space. Code that matches on Text will not see the same string as code that matches on
        /// Value.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control23() {
            return new System.Web.UI.WebControls.ListItem() {
                    Value = "\"Courier\"", Text = "Courier "};
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control24() {
            return new System.Web.UI.WebControls.ListItem() {
                    Value = "\"Comic Sans MS\"", Text = "Comic Sans MS"};
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control25() {
            return new System.Web.UI.WebControls.ListItem() {
                    Value = "\"Bauhaus 93\"", Text = "Bauhaus 93"};
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control26() {
            return new System.Web.UI.WebControls.ListItem() {
                    Value = "\"Lucida Sans\"", Text = "Lucida Sans"};
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control27() {
            return new System.Web.UI.WebControls.ListItem() {
                    Value = "\"Lucida Console\"", Text = "Lucida Console"};
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control28() {
            return new System.Web.UI.WebControls.ListItem() {
                    Value = "\"Microsoft Sans Serif\"", Text = "Microsoft Sans Serif"};
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control29() {
            return new System.Web.UI.WebControls.ListItem() {
                    Value = "\"Modern\"", Text = "Modern"};
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control30() {
            return new System.Web.UI.WebControls.ListItem() {
                    Value = "\"OCR A Extended\"", Text = "OCR A Extended"};
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control31() {
            return new System.Web.UI.WebControls.ListItem() {
                    Value = "\"Script\"", Text = "Script"};
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control32() {
            return new System.Web.UI.WebControls.ListItem() {
                    Value = "\"Tw Cen MT\"", Text = "Tw Cen MT"};
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control33() {
            return new System.Web.UI.WebControls.ListItem() {
                    Value = "\"Verdana\"", Text = "Verdana"};
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control34() {
            return new System.Web.UI.WebControls.ListItem() {
                    Value = "\"White Rabbit\"", Text = "White Rabbit"};
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control35() {
            return new System.Web.UI.WebControls.ListItem() {
                    Value = "\"Webdings\"", Text = "Webdings"};
        }
        
        /// <summary>
        /// Fills FontTypeDropDown.Items with 21 entries, from __BuildControl__control15 through
        /// __BuildControl__control35, in a fixed order. That order sets their order in the list and
        /// makes Roboto Light the default. Inserting an item in the middle shifts the index of
        /// every later item.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control14(System.Web.UI.WebControls.ListItemCollection @__ctrl) {
            System.Web.UI.WebControls.ListItem @__ctrl1 = this.@__BuildControl__control15();
            @__ctrl.Add(@__ctrl1);
            System.Web.UI.WebControls.ListItem @__ctrl2 = this.@__BuildControl__control16();
            @__ctrl.Add(@__ctrl2);
            System.Web.UI.WebControls.ListItem @__ctrl3 = this.@__BuildControl__control17();
            @__ctrl.Add(@__ctrl3);
            System.Web.UI.WebControls.ListItem @__ctrl4 = this.@__BuildControl__control18();
            @__ctrl.Add(@__ctrl4);
            System.Web.UI.WebControls.ListItem @__ctrl5 = this.@__BuildControl__control19();
            @__ctrl.Add(@__ctrl5);
            System.Web.UI.WebControls.ListItem @__ctrl6 = this.@__BuildControl__control20();
            @__ctrl.Add(@__ctrl6);
            System.Web.UI.WebControls.ListItem @__ctrl7 = this.@__BuildControl__control21();
            @__ctrl.Add(@__ctrl7);
            System.Web.UI.WebControls.ListItem @__ctrl8 = this.@__BuildControl__control22();
            @__ctrl.Add(@__ctrl8);
            System.Web.UI.WebControls.ListItem @__ctrl9 = this.@__BuildControl__control23();
            @__ctrl.Add(@__ctrl9);
            System.Web.UI.WebControls.ListItem @__ctrl10 = this.@__BuildControl__control24();
            @__ctrl.Add(@__ctrl10);
            System.Web.UI.WebControls.ListItem @__ctrl11 = this.@__BuildControl__control25();
            @__ctrl.Add(@__ctrl11);
            System.Web.UI.WebControls.ListItem @__ctrl12 = this.@__BuildControl__control26();
            @__ctrl.Add(@__ctrl12);
            System.Web.UI.WebControls.ListItem @__ctrl13 = this.@__BuildControl__control27();
            @__ctrl.Add(@__ctrl13);
            System.Web.UI.WebControls.ListItem @__ctrl14 = this.@__BuildControl__control28();
            @__ctrl.Add(@__ctrl14);
            System.Web.UI.WebControls.ListItem @__ctrl15 = this.@__BuildControl__control29();
            @__ctrl.Add(@__ctrl15);
            System.Web.UI.WebControls.ListItem @__ctrl16 = this.@__BuildControl__control30();
            @__ctrl.Add(@__ctrl16);
            System.Web.UI.WebControls.ListItem @__ctrl17 = this.@__BuildControl__control31();
            @__ctrl.Add(@__ctrl17);
            System.Web.UI.WebControls.ListItem @__ctrl18 = this.@__BuildControl__control32();
            @__ctrl.Add(@__ctrl18);
            System.Web.UI.WebControls.ListItem @__ctrl19 = this.@__BuildControl__control33();
            @__ctrl.Add(@__ctrl19);
            System.Web.UI.WebControls.ListItem @__ctrl20 = this.@__BuildControl__control34();
            @__ctrl.Add(@__ctrl20);
            System.Web.UI.WebControls.ListItem @__ctrl21 = this.@__BuildControl__control35();
            @__ctrl.Add(@__ctrl21);
        }
        
        /// <summary>
        /// Builds FontTypeDropDown, 180px wide, with the fixed list of 21 fonts. It has no
        /// AutoPostBack, so the chosen font reaches the server with the next postback.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.DropDownList @__BuildControlFontTypeDropDown() {
            System.Web.UI.WebControls.DropDownList @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.DropDownList)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.DropDownList))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.DropDownList();
            }
            this.FontTypeDropDown = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "FontTypeDropDown";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(180, System.Web.UI.WebControls.UnitType.Pixel);
            // Items are added after the ID and width are set. They are built fresh on every
            // request, so a posted selection is matched against this same list.
            this.@__BuildControl__control14(@__ctrl.Items);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the unnamed label that precedes the size field, with text from CONFIG_PANEL_SIZE.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label @__BuildControl__control36() {
            System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.Text = global::System.Convert.ToString(global::System.Web.HttpContext.GetGlobalResourceObject("Resource", "CONFIG_PANEL_SIZE", null), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// A separate label holding only ":", placed between the size caption and FontSizeTextBox.
        /// It is the only label here with fixed text rather than a resource.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label @__BuildControl__control37() {
            System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.Text = ":";
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds FontSizeTextBox, 100px wide. It is a free-text box, so whatever the user types
        /// arrives as a string; no range or format check is attached here.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox @__BuildControlFontSizeTextBox() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            this.FontSizeTextBox = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "FontSizeTextBox";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(100, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// Template body for ConfigRowFontStyle, all inside one bordered div: font caption,
        /// FontTypeDropDown, size caption, ":" label, then FontSizeTextBox. The literals between
        /// them supply the opening and closing div tags.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control12(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n                        <div style=\"border-bottom: 1px solid; padding-bottom: 5px; padding-top: 5px;\">\r\n                            "));
            System.Web.UI.WebControls.Label @__ctrl1 = this.@__BuildControl__control13();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            "));
            System.Web.UI.WebControls.DropDownList @__ctrl2 = this.@__BuildControlFontTypeDropDown();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n                            "));
            System.Web.UI.WebControls.Label @__ctrl3 = this.@__BuildControl__control36();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            "));
            System.Web.UI.WebControls.Label @__ctrl4 = this.@__BuildControl__control37();
            @__parser.AddParsedSubObject(@__ctrl4);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            "));
            System.Web.UI.WebControls.TextBox @__ctrl5 = this.@__BuildControlFontSizeTextBox();
            @__parser.AddParsedSubObject(@__ctrl5);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        </div>\r\n\r\n                    "));
        }
        
        /// <summary>
        /// Builds the fifth row in the UpdatePanel, titled from CONFIG_PANEL_TEXT_STYLE. Unlike the
        /// other resource-titled rows, it sets no Subtitle.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowcontrol_ascx @__BuildControlConfigRowFontStyle() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowFontStyle = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control12));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowFontStyle";
            @__ctrl.Title = global::System.Convert.ToString(global::System.Web.HttpContext.GetGlobalResourceObject("Resource", "CONFIG_PANEL_TEXT_STYLE", null), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds ColorChooserFont for the font colour. It starts with an empty ColorName and has
        /// HideTextBoxAndAssistant set.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_colorchoosercontrol_ascx @__BuildControlColorChooserFont() {
            usercontrols_config_colorchoosercontrol_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((usercontrols_config_colorchoosercontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_colorchoosercontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_colorchoosercontrol_ascx();
            }
            this.ColorChooserFont = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            // ColorName is set before ID. Any stored colour has to be loaded by other code; this
            // builder sets none.
            @__ctrl.ColorName = "";
            @__ctrl.ID = "ColorChooserFont";
            // HideTextBoxAndAssistant is true here and on both pressed-state choosers, but not on
            // ColorChooserBackGround. So only the background chooser keeps whatever the control
            // shows when the flag is false.
            @__ctrl.HideTextBoxAndAssistant = true;
            return @__ctrl;
        }
        
        /// <summary>
        /// Template body for ConfigRowFontColor: ColorChooserFont inside a div with a bottom border
        /// and 5px top margin.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control38(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n\r\n                        <div style=\"border-bottom: 1px solid; margin-top: 5px;\">\r\n                            "));
            usercontrols_config_colorchoosercontrol_ascx @__ctrl1 = this.@__BuildControlColorChooserFont();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        </div>\r\n\r\n                    "));
        }
        
        /// <summary>
        /// Builds the sixth row, for the font colour, titled from CONFIG_PANEL_FONT_COLOR with no
        /// subtitle set.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowcontrol_ascx @__BuildControlConfigRowFontColor() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowFontColor = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control38));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowFontColor";
            @__ctrl.Title = global::System.Convert.ToString(global::System.Web.HttpContext.GetGlobalResourceObject("Resource", "CONFIG_PANEL_FONT_COLOR", null), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds ColorChooserBackGround with an empty ColorName. It is the only one of the four
        /// colour choosers that does not set HideTextBoxAndAssistant.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_colorchoosercontrol_ascx @__BuildControlColorChooserBackGround() {
            usercontrols_config_colorchoosercontrol_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((usercontrols_config_colorchoosercontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_colorchoosercontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_colorchoosercontrol_ascx();
            }
            this.ColorChooserBackGround = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ColorName = "";
            @__ctrl.ID = "ColorChooserBackGround";
            return @__ctrl;
        }
        
        /// <summary>
        /// Template body for ConfigRowBackgroundColor: ColorChooserBackGround inside a div with a
        /// bottom border.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control39(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        <div style=\"border-bottom: 1px solid;\">\r\n                            "));
            usercontrols_config_colorchoosercontrol_ascx @__ctrl1 = this.@__BuildControlColorChooserBackGround();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n                        </div>\r\n                    "));
        }
        
        /// <summary>
        /// Builds the seventh row, for the background colour. Its subtitle is set to an empty
        /// string before the title is read from CONFIG_PANEL_BACKGROUND_COLOR.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowcontrol_ascx @__BuildControlConfigRowBackgroundColor() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowBackgroundColor = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control39));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowBackgroundColor";
            @__ctrl.Subtitle = "";
            @__ctrl.Title = global::System.Convert.ToString(global::System.Web.HttpContext.GetGlobalResourceObject("Resource", "CONFIG_PANEL_BACKGROUND_COLOR", null), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds ColorChooserPressedBackGround with an empty ColorName and HideTextBoxAndAssistant
        /// set, matching the font chooser.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_colorchoosercontrol_ascx @__BuildControlColorChooserPressedBackGround() {
            usercontrols_config_colorchoosercontrol_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((usercontrols_config_colorchoosercontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_colorchoosercontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_colorchoosercontrol_ascx();
            }
            this.ColorChooserPressedBackGround = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ColorName = "";
            @__ctrl.ID = "ColorChooserPressedBackGround";
            @__ctrl.HideTextBoxAndAssistant = true;
            return @__ctrl;
        }
        
        /// <summary>
        /// Template body for ConfigRowPressedColor: ColorChooserPressedBackGround inside a div with
        /// a bottom border.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control40(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        <div style=\"border-bottom: 1px solid;\">\r\n                            "));
            usercontrols_config_colorchoosercontrol_ascx @__ctrl1 = this.@__BuildControlColorChooserPressedBackGround();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        </div>\r\n                    "));
        }
        
        /// <summary>
        /// Builds the eighth row, for the pressed-state background colour.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowcontrol_ascx @__BuildControlConfigRowPressedColor() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowPressedColor = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control40));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowPressedColor";
            // Uses the same title key, CONFIG_PANEL_BACKGROUND_COLOR, as ConfigRowBackgroundColor.
            // The two rows differ on screen only through this row's CONFIG_PANEL_PRESSED subtitle.
            @__ctrl.Title = global::System.Convert.ToString(global::System.Web.HttpContext.GetGlobalResourceObject("Resource", "CONFIG_PANEL_BACKGROUND_COLOR", null), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = global::System.Convert.ToString(global::System.Web.HttpContext.GetGlobalResourceObject("Resource", "CONFIG_PANEL_PRESSED", null), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds ColorChooserPressedFont with an empty ColorName and HideTextBoxAndAssistant set.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_colorchoosercontrol_ascx @__BuildControlColorChooserPressedFont() {
            usercontrols_config_colorchoosercontrol_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((usercontrols_config_colorchoosercontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_colorchoosercontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_colorchoosercontrol_ascx();
            }
            this.ColorChooserPressedFont = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ColorName = "";
            @__ctrl.ID = "ColorChooserPressedFont";
            @__ctrl.HideTextBoxAndAssistant = true;
            return @__ctrl;
        }
        
        /// <summary>
        /// Template body for ConfigRowPressedFontColor: ColorChooserPressedFont inside a plain div
        /// with no border.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control41(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        <div>\r\n                            "));
            usercontrols_config_colorchoosercontrol_ascx @__ctrl1 = this.@__BuildControlColorChooserPressedFont();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        </div>\r\n                    "));
        }
        
        /// <summary>
        /// Builds the ninth row, for the pressed-state font colour, with CONFIG_PANEL_PRESSED as
        /// its subtitle.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowcontrol_ascx @__BuildControlConfigRowPressedFontColor() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowPressedFontColor = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control41));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowPressedFontColor";
            // The title key is FONT_COLOR, not CONFIG_PANEL_FONT_COLOR as on ConfigRowFontColor.
            // The two rows can show different captions depending on what each key holds.
            @__ctrl.Title = global::System.Convert.ToString(global::System.Web.HttpContext.GetGlobalResourceObject("Resource", "FONT_COLOR", null), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = global::System.Convert.ToString(global::System.Web.HttpContext.GetGlobalResourceObject("Resource", "CONFIG_PANEL_PRESSED", null), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the ImageChooser user control with only its ID set. Its content and behaviour
        /// come from the ImageChooser control itself.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_imagechooser_ascx @__BuildControlImageChooser() {
            usercontrols_imagechooser_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((usercontrols_imagechooser_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_imagechooser_ascx))));
            }
            else {
                @__ctrl = new usercontrols_imagechooser_ascx();
            }
            this.ImageChooser = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ImageChooser";
            return @__ctrl;
        }
        
        /// <summary>
        /// Template body for ConfigRowIconChooser: ImageChooser between whitespace literals.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control42(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            usercontrols_imagechooser_ascx @__ctrl1 = this.@__BuildControlImageChooser();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
        }
        
        /// <summary>
        /// Builds the tenth and last row in the UpdatePanel, titled from the IMAGE resource with an
        /// empty subtitle.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowcontrol_ascx @__BuildControlConfigRowIconChooser() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowIconChooser = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control42));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowIconChooser";
            @__ctrl.Subtitle = "";
            @__ctrl.Title = global::System.Convert.ToString(global::System.Web.HttpContext.GetGlobalResourceObject("Resource", "IMAGE", null), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Content of DropDownUpdatePanel: ten configuration rows in this order: Type, Who, What,
        /// HiddenTextBox, FontStyle, FontColor, BackgroundColor, PressedColor, PressedFontColor,
        /// IconChooser. Each builder also stores its row in a base class field, so all ten fields
        /// are set once the template is built.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control7(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n                "));
            usercontrols_config_configrowcontrol_ascx @__ctrl1 = this.@__BuildControlConfigRowType();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n                "));
            usercontrols_config_configrowcontrol_ascx @__ctrl2 = this.@__BuildControlConfigRowWho();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n                "));
            usercontrols_config_configrowcontrol_ascx @__ctrl3 = this.@__BuildControlConfigRowWhat();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n                \r\n                "));
            // The hidden row is placed between What and FontStyle. If server code makes it
            // visible, it appears at that point in the panel.
            usercontrols_config_configrowcontrol_ascx @__ctrl4 = this.@__BuildControlConfigRowHiddenTextBox();
            @__parser.AddParsedSubObject(@__ctrl4);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n                "));
            usercontrols_config_configrowcontrol_ascx @__ctrl5 = this.@__BuildControlConfigRowFontStyle();
            @__parser.AddParsedSubObject(@__ctrl5);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n                "));
            usercontrols_config_configrowcontrol_ascx @__ctrl6 = this.@__BuildControlConfigRowFontColor();
            @__parser.AddParsedSubObject(@__ctrl6);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n\r\n                \r\n                "));
            usercontrols_config_configrowcontrol_ascx @__ctrl7 = this.@__BuildControlConfigRowBackgroundColor();
            @__parser.AddParsedSubObject(@__ctrl7);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n                "));
            usercontrols_config_configrowcontrol_ascx @__ctrl8 = this.@__BuildControlConfigRowPressedColor();
            @__parser.AddParsedSubObject(@__ctrl8);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n                "));
            usercontrols_config_configrowcontrol_ascx @__ctrl9 = this.@__BuildControlConfigRowPressedFontColor();
            @__parser.AddParsedSubObject(@__ctrl9);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n\r\n                "));
            usercontrols_config_configrowcontrol_ascx @__ctrl10 = this.@__BuildControlConfigRowIconChooser();
            @__parser.AddParsedSubObject(@__ctrl10);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n            "));
        }
        
        /// <summary>
        /// Builds DropDownUpdatePanel, which wraps all ten configuration rows. An asynchronous
        /// postback from inside it, such as a DropDownTypes change, re-renders these rows but not
        /// ConfigRowText or the button bar.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.UpdatePanel @__BuildControlDropDownUpdatePanel() {
            System.Web.UI.UpdatePanel @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.UpdatePanel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.UpdatePanel))));
            }
            else {
                @__ctrl = new System.Web.UI.UpdatePanel();
            }
            this.DropDownUpdatePanel = @__ctrl;
            @__ctrl.TemplateControl = this;
            // The panel's ContentTemplate is a delegate to __BuildControl__control7. The rows are
            // therefore created when the panel builds its template, not when this method returns.
            @__ctrl.ContentTemplate = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control7));
            @__ctrl.ID = "DropDownUpdatePanel";
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the 250px hint label, text from CONFIG_PANEL_SWITCH_TO_PROFI_FOR_MORE_OPTIONS,
        /// which floats left above the large switch button.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label @__BuildControl__control43() {
            System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(250, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.Text = global::System.Convert.ToString(global::System.Web.HttpContext.GetGlobalResourceObject("Resource", "CONFIG_PANEL_SWITCH_TO_PROFI_FOR_MORE_OPTIONS", null), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the larger switch button, 150 by 40, text size "12", labelled from
        /// BUTTON_SWITCH_TO_PREFESSIONAL_MODE. Its tooltip uses the same key as
        /// ButtonSwitchtoProfi.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx @__BuildControlButtonlargeSwitchToProfi() {
            usercontrols_button_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new usercontrols_button_ascx();
            }
            this.ButtonlargeSwitchToProfi = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonlargeSwitchToProfi";
            @__ctrl.Color = "FF8000";
            @__ctrl.Width = 150;
            @__ctrl.Height = 40;
            @__ctrl.TextSize = "12";
            @__ctrl.Text = global::System.Convert.ToString(global::System.Web.HttpContext.GetGlobalResourceObject("Resource", "BUTTON_SWITCH_TO_PREFESSIONAL_MODE", null), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Tooltip = global::System.Convert.ToString(global::System.Web.HttpContext.GetGlobalResourceObject("Resource", "CONFIG_PANEL_BUTTON_SWITCH_TO_PROFI_MODE", null), global::System.Globalization.CultureInfo.CurrentCulture);
            // Shares ButtonGotoProfiMode with ButtonSwitchtoProfi. Changing that handler changes
            // what both buttons do.
            @__ctrl.Click += new System.EventHandler(this.ButtonGotoProfiMode);
            return @__ctrl;
        }
        
        /// <summary>
        /// Places the large switch button 5px from the bottom and 20px from the left. At 150px wide
        /// it spans 20px to 170px, clear of ButtonDelete at 275px.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControl__control44() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            @__ctrl.TemplateControl = this;
            @__ctrl.Attributes.Add("style", "position: absolute; bottom: 5px; left: 20px");
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n            "));
            usercontrols_button_ascx @__ctrl1 = this.@__BuildControlButtonlargeSwitchToProfi();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds ButtonDelete: 45 by 40, red, trash symbol, opaque "40", pressed text colour
        /// EEEEEE, tooltip from BUTTON_DELETE_PANEL_ELEMENT_TOOLTIP.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx @__BuildControlButtonDelete() {
            usercontrols_button_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new usercontrols_button_ascx();
            }
            this.ButtonDelete = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonDelete";
            @__ctrl.Width = 45;
            @__ctrl.Height = 40;
            // Symbol names a glyph for the button user control to show instead of text. ButtonSave
            // and ButtonClose use the same mechanism with "tmi-ok" and "tmi-cancel".
            @__ctrl.Symbol = "tmi-trash";
            @__ctrl.Opaque = "40";
            @__ctrl.PressTextColor = "EEEEEE";
            @__ctrl.Color = "Red";
            @__ctrl.TextSize = "10";
            @__ctrl.OnClientClick = "";
            @__ctrl.Tooltip = global::System.Convert.ToString(global::System.Web.HttpContext.GetGlobalResourceObject("Resource", "BUTTON_DELETE_PANEL_ELEMENT_TOOLTIP", null), global::System.Globalization.CultureInfo.CurrentCulture);
            // A click posts back to ButtonDelete_OnClick in the base class. No client-side
            // confirmation script is supplied here.
            @__ctrl.Click += new System.EventHandler(this.ButtonDelete_OnClick);
            return @__ctrl;
        }
        
        /// <summary>
        /// Places ButtonDelete at 5px from the bottom and 275px from the left, so it spans 275px to
        /// 320px.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControl__control45() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            @__ctrl.TemplateControl = this;
            @__ctrl.Attributes.Add("style", "position: absolute; bottom: 5px; left: 275px");
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            usercontrols_button_ascx @__ctrl1 = this.@__BuildControlButtonDelete();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds ButtonSave: green, 100 by 40, check symbol, tooltip from
        /// BUTTON_SAVE_AND_CLOSE_TOOLTIP.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx @__BuildControlButtonSave() {
            usercontrols_button_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new usercontrols_button_ascx();
            }
            this.ButtonSave = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonSave";
            @__ctrl.Color = "Green";
            @__ctrl.Symbol = "tmi-ok";
            @__ctrl.Width = 100;
            @__ctrl.Height = 40;
            @__ctrl.Tooltip = global::System.Convert.ToString(global::System.Web.HttpContext.GetGlobalResourceObject("Resource", "BUTTON_SAVE_AND_CLOSE_TOOLTIP", null), global::System.Globalization.CultureInfo.CurrentCulture);
            // Save goes to ButtonSaveClicked in the base class. The edited values reach the server
            // with this postback: the text box, the dropdowns and the colour choosers.
            @__ctrl.Click += new System.EventHandler(this.ButtonSaveClicked);
            return @__ctrl;
        }
        
        /// <summary>
        /// Places ButtonSave 55px from the right. At 100px wide it spans 55px to 155px from the
        /// right edge, leaving a 5px gap after ButtonClose, which ends at 50px.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControl__control46() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            @__ctrl.TemplateControl = this;
            @__ctrl.Attributes.Add("style", "position: absolute; bottom: 5px; right: 55px");
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            usercontrols_button_ascx @__ctrl1 = this.@__BuildControlButtonSave();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds ButtonClose: red, 40 by 40, cancel symbol at size 14, tooltip from BUTTON_CLOSE.
        /// It has no server-side Click handler.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx @__BuildControlButtonClose() {
            usercontrols_button_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new usercontrols_button_ascx();
            }
            this.ButtonClose = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonClose";
            @__ctrl.Color = "Red";
            @__ctrl.Symbol = "tmi-cancel";
            @__ctrl.SymbolSize = 14;
            @__ctrl.Width = 40;
            @__ctrl.Height = 40;
            // Closing happens entirely in the browser by calling hideContentBlocked and then
            // hideMainPopUp on the parent window. Those functions must exist in the page that
            // hosts this pop-up.
            @__ctrl.OnClientClick = "parent.hideContentBlocked();parent.hideMainPopUp();";
            // CausesValidation false stops any page validators from blocking the close when a form
            // value is invalid.
            @__ctrl.CausesValidation = false;
            @__ctrl.Tooltip = global::System.Convert.ToString(global::System.Web.HttpContext.GetGlobalResourceObject("Resource", "BUTTON_CLOSE", null), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Places ButtonClose 5px from the bottom and 10px from the right. At 40px wide it spans
        /// 10px to 50px from the right edge.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControl__control47() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            @__ctrl.TemplateControl = this;
            @__ctrl.Attributes.Add("style", "position: absolute; bottom: 5px; right: 10px");
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            usercontrols_button_ascx @__ctrl1 = this.@__BuildControlButtonClose();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Template body for the "content" placeholder. In order it adds: the small switch div, a
        /// block of markup from the string resource, ConfigRowText, closing markup,
        /// DropDownUpdatePanel, the hint label, and four absolutely positioned divs for the large
        /// switch, Delete, Save and Close buttons.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control4(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n\r\n    \r\n    "));
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl1 = this.@__BuildControl__control5();
            @__parser.AddParsedSubObject(@__ctrl1);
            // Inserts static markup taken from the string resource by offset and length. The
            // markup between the switch div and ConfigRowText therefore lives in that resource,
            // not in this file. It depends on SetStringResourcePointer having run in
            // FrameworkInitialize before this template is built.
            @__parser.AddParsedSubObject(this.CreateResourceBasedLiteralControl(1752, 304, true));
            usercontrols_config_configrowcontrol_ascx @__ctrl2 = this.@__BuildControlConfigRowText();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n        </td>\r\n\r\n        \r\n        "));
            // The UpdatePanel comes after the markup that closes the text row's table cell.
            // Everything before it, including TextBoxText, stays outside the asynchronous refresh.
            System.Web.UI.UpdatePanel @__ctrl3 = this.@__BuildControlDropDownUpdatePanel();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n    </table>\r\n\r\n    \r\n    <div style=\"z-index: 11000\">\r\n\r\n\r\n        <div style=\"float: left; margin-left: 20px; margin-top: 20px;\">\r\n            "));
            System.Web.UI.WebControls.Label @__ctrl4 = this.@__BuildControl__control43();
            @__parser.AddParsedSubObject(@__ctrl4);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        </div>\r\n\r\n        "));
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl5 = this.@__BuildControl__control44();
            @__parser.AddParsedSubObject(@__ctrl5);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n        "));
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl6 = this.@__BuildControl__control45();
            @__parser.AddParsedSubObject(@__ctrl6);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl7 = this.@__BuildControl__control46();
            @__parser.AddParsedSubObject(@__ctrl7);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl8 = this.@__BuildControl__control47();
            @__parser.AddParsedSubObject(@__ctrl8);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    </div>\r\n"));
        }
        
        /// <summary>
        /// Root of the tree. It names the master page, sets up the culture, and registers the two
        /// content templates. The parameter is the page itself, so literals added here become
        /// children of the page.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControlTree(panels_computer_panel_popupassistedpaneledit_aspx @__ctrl) {
            // MasterPageFile has to be set here, during tree building, before the master page is
            // applied. Setting it from later page events is too late for the master to be used.
            @__ctrl.MasterPageFile = "~/MasterPages/PopUpMain.master";
            // InitializeCulture runs before any template is built. Every resource lookup in the
            // builders, which passes a null culture, then sees the culture it sets.
            this.InitializeCulture();
            // "title" and "content" must match the placeholder IDs in PopUpMain.master. A template
            // whose name has no matching placeholder is not shown.
            this.AddContentTemplate("title", new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control2)));
            // The content template is passed as a delegate to __BuildControl__control4, so the
            // whole form is built only when the master page instantiates this template.
            this.AddContentTemplate("content", new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control4)));
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // A lone line break added directly to the page. With a master page in use, the page's
            // own markup outside content templates is limited to whitespace and comments, as it is
            // here.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
        }
        
        /// <summary>
        /// Runs the page setup in a required order. The base initialisation comes first, then the
        /// string resource pointer, because the content template's resource-based literal reads
        /// from it. The tree is built after that, then the dependencies are registered, and request
        /// validation is enabled last.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        protected override void FrameworkInitialize() {
            // Base FrameworkInitialize runs before this page adds anything, so the page's own
            // setup is in place before the tree is built.
            base.FrameworkInitialize();
            // Points this instance at the shared resource read by the constructor, starting at
            // offset 0. CreateResourceBasedLiteralControl offsets count from here.
            base.SetStringResourcePointer(global::ASP.panels_computer_panel_popupassistedpaneledit_aspx.@__stringResource, 0);
            // Builds the tree onto this page. The master file and content templates are registered
            // here, while the controls inside them are created when the templates are
            // instantiated.
            this.@__BuildControlTree(this);
            // Adds the shared wrapped dependency list to this instance. Every instance adds the
            // same object, which the constructor built once.
            this.AddWrappedFileDependencies(global::ASP.panels_computer_panel_popupassistedpaneledit_aspx.@__fileDependencies);
            // ValidateInput turns on request validation, so form, query string and cookie values
            // are checked when code reads them. Markup-like input in the text boxes then causes an
            // HttpRequestValidationException instead of reaching the handlers.
            this.Request.ValidateInput();
        }
        
        /// <summary>
        /// Returns a fixed integer instead of computing one. The base page machinery receives the
        /// same value for every instance of this class.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        public override int GetTypeHashCode() {
            return -926670475;
        }
        
        /// <summary>
        /// Handles a request by passing the HttpContext straight to the base page's ProcessRequest,
        /// which runs the page life cycle. This is the IHttpHandler entry point the class declares.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        public override void ProcessRequest(HttpContext context) {
            base.ProcessRequest(context);
        }
    }
}
