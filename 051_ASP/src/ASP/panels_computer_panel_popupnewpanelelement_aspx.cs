/*
 * Builds the server-side control tree for a popup page that offers a choice of new panel element
 * types, each shown as a large icon button. The constructor fills three static fields on first
 * use: the page's string resource and its file dependencies. FrameworkInitialize then relies on
 * them. It registers the string resource before __BuildControlTree runs, because the button
 * container pulls one of its literals from that resource. __BuildControlTree hooks a content
 * template into the PopUpMain master. That template builds an UpdatePanel, whose own template
 * creates the heading, seven choice buttons, a close button and a checkbox row. Every choice
 * button shares one click handler.
 */
namespace ASP {
    using System;
    using System.Web;
    using System.Web.Security;
    using System.Web.SessionState;
    using System.Web.UI;
    using System.Web.UI.HtmlControls;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;
    
    
    /// <summary>
    /// Page handler class. Static fields hold what every instance shares; each request builds its
    /// own control instances through the private __BuildControl methods.
    /// </summary>
    public class panels_computer_panel_popupnewpanelelement_aspx : global::Panels_Computer_Panel_PopUpNewPanelElement, System.Web.IHttpHandler {
        
        /// <summary>
        /// Set once the first instance has filled __stringResource and __fileDependencies, so later
        /// constructors skip that work.
        /// </summary>
        private static bool __initialized;
        
        /// <summary>
        /// Page-wide string resource read by the first constructor. FrameworkInitialize registers
        /// it so CreateResourceBasedLiteralControl can cut literals out of it.
        /// </summary>
        private static object __stringResource;
        
        /// <summary>
        /// Wrapped list of the files this page depends on, built once and attached to each instance
        /// in FrameworkInitialize.
        /// </summary>
        private static object __fileDependencies;
        
        [System.Diagnostics.DebuggerNonUserCode()]
        public panels_computer_panel_popupnewpanelelement_aspx() {
            // Virtual path of this page; the master page path set in __BuildControlTree is
            // relative to this folder.
            this.AppRelativeVirtualPath = "~/Panels/Computer/Panel/PopUpNewPanelElement.aspx";
            // Only the first instance reads the resource and builds the dependency list. Every
            // later instance reuses the static values.
            if ((global::ASP.panels_computer_panel_popupnewpanelelement_aspx.__initialized == false)) {
                global::ASP.panels_computer_panel_popupnewpanelelement_aspx.__stringResource = this.ReadStringResource();
                // The runtime treats the page as out of date when any of these six files changes:
                // the page, the master page and the button user control, each with its code file.
                global::ASP.panels_computer_panel_popupnewpanelelement_aspx.__fileDependencies = this.GetWrappedFileDependencies(new string[] {
                            "~/Panels/Computer/Panel/PopUpNewPanelElement.aspx",
                            "~/Panels/Computer/Panel/PopUpNewPanelElement.aspx.cs",
                            "~/MasterPages/PopUpMain.master",
                            "~/MasterPages/PopUpMain.master.cs",
                            "~/UserControls/Button.ascx",
                            "~/UserControls/Button.ascx.cs"});
                global::ASP.panels_computer_panel_popupnewpanelelement_aspx.__initialized = true;
            }
        }
        
        /// <summary>
        /// Builds the unnamed heading label at the top of the popup, at 16px, with its text from
        /// the global resource class "Resource".
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label @__BuildControl__control4() {
            System.Web.UI.WebControls.Label @__ctrl;
            // When WebObjectActivatorStandIn.WebObjectActivator is set, the control instance comes
            // from its GetService. Otherwise it is constructed directly. Every builder below that
            // uses the activator follows this same pattern.
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }

            @__ctrl.TemplateControl = this;
            // The skin is applied before the style and text are set, so the explicit values below
            // override anything the theme's skin sets.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.Attributes["style"] = "font-size: 16px";
            // Convert.ToString turns a null resource value into an empty string, so a missing
            // entry shows no text rather than failing here.
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_PANEL_CREATE_NEW_PANEL_ELEMENT"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the first choice button. It is assigned to the Button field so the page's code
        /// can reach it, and it is wired to the shared OnClick handler.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::ASP.usercontrols_button_ascx @__BuildControlButton() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }

            this.Button = @__ctrl;
            // The user control is attached to the page before any property is set on it.
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "Button";
            // Layout shared by all seven choice buttons: a 100 by 150 tile with the symbol drawn
            // at Y 40 and the caption at Y 105.
            @__ctrl.TextY = 105;
            @__ctrl.Symbol = "tmi-switch-1";
            @__ctrl.SymbolY = 40;
            @__ctrl.Width = 100;
            @__ctrl.Height = 150;
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_PANEL_BUTTON"), System.Globalization.CultureInfo.CurrentCulture);
            // All seven choice buttons subscribe the same handler. The ID set on each one is what
            // differs between the senders it receives.
            @__ctrl.Click += new System.EventHandler(this.OnClick);
            return @__ctrl;
        }
        
        /// <summary>
        /// Second choice button, stored in the Label field. Despite that name, it is a button user
        /// control like the others, with the "tmi-genre" symbol.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::ASP.usercontrols_button_ascx @__BuildControlLabel() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }

            this.Label = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "Label";
            @__ctrl.TextY = 105;
            @__ctrl.Symbol = "tmi-genre";
            @__ctrl.SymbolY = 40;
            @__ctrl.Width = 100;
            @__ctrl.Height = 150;
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_PANEL_TYPE_LABEL"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Click += new System.EventHandler(this.OnClick);
            return @__ctrl;
        }
        
        /// <summary>
        /// Third choice button, stored in Picture, captioned with the "IMAGE" resource.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::ASP.usercontrols_button_ascx @__BuildControlPicture() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }

            this.Picture = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "Picture";
            @__ctrl.TextY = 105;
            @__ctrl.Symbol = "tmi-camera-image";
            @__ctrl.SymbolY = 40;
            @__ctrl.Width = 100;
            @__ctrl.Height = 150;
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "IMAGE"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Click += new System.EventHandler(this.OnClick);
            return @__ctrl;
        }
        
        /// <summary>
        /// Fourth choice button, stored in Frame, which starts the second row of the layout.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::ASP.usercontrols_button_ascx @__BuildControlFrame() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }

            this.Frame = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "Frame";
            @__ctrl.TextY = 105;
            @__ctrl.Symbol = "tmi-app-window";
            @__ctrl.SymbolY = 40;
            @__ctrl.Width = 100;
            @__ctrl.Height = 150;
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_PANEL_TYPE_FRAME"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Click += new System.EventHandler(this.OnClick);
            return @__ctrl;
        }
        
        /// <summary>
        /// Fifth choice button, stored in the field named videopic with the same ID.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::ASP.usercontrols_button_ascx @__BuildControlvideopic() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }

            this.videopic = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "videopic";
            @__ctrl.TextY = 105;
            @__ctrl.Symbol = "tmi-camera-video";
            @__ctrl.SymbolY = 40;
            @__ctrl.Width = 100;
            @__ctrl.Height = 150;
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_PANEL_TYPE_VIDEO"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Click += new System.EventHandler(this.OnClick);
            return @__ctrl;
        }
        
        /// <summary>
        /// Sixth choice button, stored in Keypad, which closes the second row.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::ASP.usercontrols_button_ascx @__BuildControlKeypad() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }

            this.Keypad = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "Keypad";
            @__ctrl.TextY = 105;
            @__ctrl.Symbol = "tmi-display-portrait";
            @__ctrl.SymbolY = 40;
            @__ctrl.Width = 100;
            @__ctrl.Height = 150;
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_PANEL_TYPE_KEYPAD"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Click += new System.EventHandler(this.OnClick);
            return @__ctrl;
        }
        
        /// <summary>
        /// Seventh choice button, stored in Slider. It sits alone in the third row.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::ASP.usercontrols_button_ascx @__BuildControlSlider() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }

            this.Slider = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "Slider";
            @__ctrl.TextY = 105;
            @__ctrl.Symbol = "tmi-settings-parameter";
            @__ctrl.SymbolY = 40;
            @__ctrl.Width = 100;
            @__ctrl.Height = 150;
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "SLIDER"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Click += new System.EventHandler(this.OnClick);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the small red 30 by 30 close button. Unlike the choice buttons, it has no server
        /// click handler.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::ASP.usercontrols_button_ascx @__BuildControlButtonClose() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }

            this.ButtonClose = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonClose";
            @__ctrl.Color = "Red";
            @__ctrl.Symbol = "tmi-cancel";
            @__ctrl.SymbolSize = 10;
            @__ctrl.Width = 30;
            @__ctrl.Height = 30;
            // The click runs script in the parent window, which must define hideMainPopUp, so the
            // page has to be shown inside a parent document.
            @__ctrl.OnClientClick = "parent.hideMainPopUp(); return false;";
            // Closing skips validation so that no page validator can block the click.
            @__ctrl.CausesValidation = false;
            @__ctrl.Tooltip = System.Convert.ToString(GetGlobalResourceObject("Resource", "CLOSE"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Wraps the close button in a div pinned 3px from the bottom and right of its positioned
        /// ancestor. The div is stored in DivButtonClose.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlDivButtonClose() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.DivButtonClose = @__ctrl;
            @__ctrl.ID = "DivButtonClose";
            @__ctrl.Attributes["style"] = "position: absolute; bottom: 3px; right: 3px";
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // The whitespace literals keep the rendered markup the same as the page source; they
            // have no layout effect beyond inline spacing.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            global::ASP.usercontrols_button_ascx @__ctrl1 = this.@__BuildControlButtonClose();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the unnamed 12px caption placed beside the CreateProfiElement checkbox.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label @__BuildControl__control6() {
            System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }

            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.Attributes["style"] = "font-size: 12px;";
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_PANEL_CREATE_ALWAYS_PROFI_MODE"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the checkbox and stores it in CreateProfiElement so the page's code can read its
        /// state. It has no text of its own; the caption comes from the separate label.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.CheckBox @__BuildControlCreateProfiElement() {
            System.Web.UI.WebControls.CheckBox @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.CheckBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.CheckBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.CheckBox();
            }

            this.CreateProfiElement = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "CreateProfiElement";
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the right-floated footer holding the close button and the checkbox row.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControl__control5() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            @__ctrl.Attributes["style"] = "padding-top: 5px; float: right";
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl1 = this.@__BuildControlDivButtonClose();
            @__parser.AddParsedSubObject(@__ctrl1);
            // The checkbox row sits 45px from the right. The close button takes 3px plus 30px,
            // which is 33px, so this leaves a 12px gap between them.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    \r\n                    <div style=\"position: absolute; bottom: 3px; right: 45px\">\r\n                        <div style=\"float: left\">\r\n                        "));
            System.Web.UI.WebControls.Label @__ctrl2 = this.@__BuildControl__control6();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(" \r\n                            \r\n                        </div>\r\n                        <div style=\"margin-top: 1px;float: left\">\r\n                        "));
            System.Web.UI.WebControls.CheckBox @__ctrl3 = this.@__BuildControlCreateProfiElement();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            \r\n                        </div>\r\n                    </div>\r\n\r\n\r\n                "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the divbuttons container: the seven choice buttons in rows of three, three and
        /// one, followed by the footer. It is stored in the divbuttons field.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControldivbuttons() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.divbuttons = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.Attributes["style"] = "margin: 5px";
            @__ctrl.ID = "divbuttons";
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // This literal is cut from the page string resource at the given offset and length. It
            // needs the pointer that FrameworkInitialize sets before the tree is built.
            @__parser.AddParsedSubObject(this.CreateResourceBasedLiteralControl(1481, 271, true));
            global::ASP.usercontrols_button_ascx @__ctrl1 = this.@__BuildControlButton();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            global::ASP.usercontrols_button_ascx @__ctrl2 = this.@__BuildControlLabel();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            global::ASP.usercontrols_button_ascx @__ctrl3 = this.@__BuildControlPicture();
            @__parser.AddParsedSubObject(@__ctrl3);
            // Literal markup closes the first row's div and opens the centred div for the second
            // row. The buttons' order here is their on-screen order.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    </div>\r\n                    <div style=\"left: auto; right: auto; text-align: center\">\r\n                        "));
            global::ASP.usercontrols_button_ascx @__ctrl4 = this.@__BuildControlFrame();
            @__parser.AddParsedSubObject(@__ctrl4);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            global::ASP.usercontrols_button_ascx @__ctrl5 = this.@__BuildControlvideopic();
            @__parser.AddParsedSubObject(@__ctrl5);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            global::ASP.usercontrols_button_ascx @__ctrl6 = this.@__BuildControlKeypad();
            @__parser.AddParsedSubObject(@__ctrl6);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    </div>\r\n                    <div style=\"left: auto; right: auto; text-align: center\">\r\n                        "));
            global::ASP.usercontrols_button_ascx @__ctrl7 = this.@__BuildControlSlider();
            @__parser.AddParsedSubObject(@__ctrl7);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    </div>\r\n                </div>\r\n\r\n                "));
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl8 = this.@__BuildControl__control5();
            @__parser.AddParsedSubObject(@__ctrl8);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Fills the UpdatePanel's content template: an empty clickable div, the centred heading,
        /// then the divbuttons container.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control3(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // A click on this div calls manualPostBack in the parent window. That name is resolved
            // in the parent document, not in this page.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n            <div onclick=\"parent.manualPostBack();\">\r\n\r\n            </div>\r\n            <div style=\"text-align: center\">\r\n                "));
            System.Web.UI.WebControls.Label @__ctrl1 = this.@__BuildControl__control4();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            </div>\r\n\r\n\r\n            "));
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl2 = this.@__BuildControldivbuttons();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n\r\n        "));
        }
        
        /// <summary>
        /// Builds the UpdatePanel that wraps the whole popup body, stored in UpdatePanelMain.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.UpdatePanel @__BuildControlUpdatePanelMain() {
            System.Web.UI.UpdatePanel @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.UpdatePanel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.UpdatePanel))));
            }
            else {
                @__ctrl = new System.Web.UI.UpdatePanel();
            }

            this.UpdatePanelMain = @__ctrl;
            @__ctrl.TemplateControl = this;
            // The content is passed as a template, so __BuildControl__control3 runs only when the
            // panel instantiates its template. Fields such as Button and CreateProfiElement stay
            // unset until then.
            @__ctrl.ContentTemplate = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control3));
            @__ctrl.ID = "UpdatePanelMain";
            return @__ctrl;
        }
        
        /// <summary>
        /// Content template supplied to the master page. It holds only the UpdatePanel between two
        /// whitespace literals.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control2(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n    "));
            System.Web.UI.UpdatePanel @__ctrl1 = this.@__BuildControlUpdatePanelMain();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n"));
        }
        
        /// <summary>
        /// Builds the page's top level. It sets the master page, runs culture initialisation, and
        /// registers the content template.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControlTree(global::ASP.panels_computer_panel_popupnewpanelelement_aspx @__ctrl) {
            // The path goes up three levels from ~/Panels/Computer/Panel/, so it resolves to
            // ~/MasterPages/PopUpMain.master.
            @__ctrl.MasterPageFile = "../../../MasterPages/PopUpMain.master";
            // Culture is initialised before any template runs, so the resource lookups in the
            // builders use the request's culture.
            this.InitializeCulture();
            // The key "content" must match a ContentPlaceHolder ID in the master page, or the
            // template has no place to render.
            this.AddContentTemplate("content", new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control2)));
        }
        
        /// <summary>
        /// Per-instance setup. The order matters: the string resource is registered first, then the
        /// tree is built, then dependencies are attached and input validation is switched on.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            // Must come before __BuildControlTree, since the divbuttons literal reads from this
            // resource through offset 0.
            this.SetStringResourcePointer(global::ASP.panels_computer_panel_popupnewpanelelement_aspx.__stringResource, 0);
            this.@__BuildControlTree(this);
            this.AddWrappedFileDependencies(global::ASP.panels_computer_panel_popupnewpanelelement_aspx.__fileDependencies);
            // Turns on request validation, so form, query string and cookie values are checked for
            // dangerous input when the page reads them.
            this.Request.ValidateInput();
        }
        
        /// <summary>
        /// Returns a fixed value for this page type rather than one computed at run time.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        public override int GetTypeHashCode() {
            return 1757980850;
        }
        
        /// <summary>
        /// Request entry point; it hands the whole request to the base page unchanged.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        public override void ProcessRequest(System.Web.HttpContext context) {
            base.ProcessRequest(context);
        }
    }
}
#pragma warning restore 1591
