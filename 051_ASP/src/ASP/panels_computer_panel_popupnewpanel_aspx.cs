/*
 * Builds and serves the popup for creating a new panel. It is a page on the PopUpMain master whose
 * title slot shows a heading. Its content slot holds a name box with a required-field check, a
 * description box, a server-side name check, and Save and Close buttons. The constructor caches a
 * string resource and the file dependency list in static fields once. FrameworkInitialize then
 * sets the master page, registers the two content templates, attaches the dependencies and enables
 * request validation. Controls the inherited code-behind reads are stored in its fields as they
 * are created, and events are wired to its CustomValidation and ButtonSaveClicked handlers.
 */
namespace ASP {
    using System;
    using System.Web;
    using System.Web.Caching;
    using System.Web.Profile;
    using System.Web.Security;
    using System.Web.SessionState;
    using System.Web.UI;
    using System.Web.UI.HtmlControls;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;
    
    
    /// <summary>
    /// Derives from the code-behind class, so the fields assigned here and the handlers wired here
    /// resolve there. Implementing IHttpHandler lets the runtime hand requests straight to this
    /// type.
    /// </summary>
    public class panels_computer_panel_popupnewpanel_aspx : global::Panels_Computer_Panel_PopUpNewPanel, System.Web.IHttpHandler {
        
        /// <summary>
        /// Static and shared by all instances. The first constructor to find it false fills the two
        /// objects below and sets it; later instances reuse them.
        /// </summary>
        private static bool @__initialized;
        
        private static object @__stringResource;
        
        /// <summary>
        /// Holds the wrapped dependency list, built once from the six paths in the constructor and
        /// added to each response.
        /// </summary>
        private static object @__fileDependencies;
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public panels_computer_panel_popupnewpanel_aspx() {
            this.AppRelativeVirtualPath = "~/Panels/Computer/Panel/PopUpNewPanel.aspx";
            if ((ASP.panels_computer_panel_popupnewpanel_aspx.@__initialized == false)) {
                // ReadStringResource loads the page's string resource once. FrameworkInitialize
                // later points each instance at it with SetStringResourcePointer.
                ASP.panels_computer_panel_popupnewpanel_aspx.@__stringResource = this.ReadStringResource();
                string[] dependencies;
                // Lists this page, its master page and the Button user control, each with its code
                // file, so all six are registered as dependencies.
                dependencies = new string[6];
                dependencies[0] = "~/Panels/Computer/Panel/PopUpNewPanel.aspx";
                dependencies[1] = "~/Panels/Computer/Panel/PopUpNewPanel.aspx.cs";
                dependencies[2] = "~/MasterPages/PopUpMain.master";
                dependencies[3] = "~/MasterPages/PopUpMain.master.cs";
                dependencies[4] = "~/UserControls/Button.ascx";
                dependencies[5] = "~/UserControls/Button.ascx.cs";
                ASP.panels_computer_panel_popupnewpanel_aspx.@__fileDependencies = this.GetWrappedFileDependencies(dependencies);
                // Set last, after both objects are filled, so the check above sees false until the
                // cache is complete.
                ASP.panels_computer_panel_popupnewpanel_aspx.@__initialized = true;
            }
        }
        
        /// <summary>
        /// Builds the heading label for the title template. TemplateControl ties it to this page,
        /// and ApplyStyleSheetSkin applies the page's style sheet skin before the properties below
        /// are set, so values set here take precedence over the skin.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label @__BuildControl__control3() {
            System.Web.UI.WebControls.Label @__ctrl;
            #line 29 "..\..\Panels\Computer\Panel\PopUpNewPanel.aspx"
            @__ctrl = new System.Web.UI.WebControls.Label();
            #line default
            #line hidden
            System.Web.UI.WebControls.Label @__ctrl1 = @__ctrl;
            
            #line 29 "..\..\Panels\Computer\Panel\PopUpNewPanel.aspx"
            @__ctrl1.TemplateControl = this;
            
            #line default
            #line hidden
            
            #line 29 "..\..\Panels\Computer\Panel\PopUpNewPanel.aspx"
            @__ctrl1.ApplyStyleSheetSkin(this.Page);
            
            #line default
            #line hidden
            
            #line 29 "..\..\Panels\Computer\Panel\PopUpNewPanel.aspx"
            // The text comes from the global resource class Resource for the current UI culture.
            // If the lookup yields null, Convert.ToString turns it into an empty string instead of
            // failing.
            @__ctrl1.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_CREATE_NEW_PANEL"), null);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Fills the title placeholder with the heading label between whitespace literals. The
        /// control passed in is the container the master page instantiates this template into, so
        /// this method runs only when that placeholder is built.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control2(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            System.Web.UI.WebControls.Label @__ctrl1;
            @__ctrl1 = this.@__BuildControl__control3();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(" \r\n"));
        }
        
        /// <summary>
        /// Caption for the name row. Like the other captions it is stored in no page field, so the
        /// code-behind cannot reach it by name.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label @__BuildControl__control5() {
            System.Web.UI.WebControls.Label @__ctrl;
            #line 45 "..\..\Panels\Computer\Panel\PopUpNewPanel.aspx"
            @__ctrl = new System.Web.UI.WebControls.Label();
            #line default
            #line hidden
            System.Web.UI.WebControls.Label @__ctrl1 = @__ctrl;
            
            #line 45 "..\..\Panels\Computer\Panel\PopUpNewPanel.aspx"
            @__ctrl1.TemplateControl = this;
            
            #line default
            #line hidden
            
            #line 45 "..\..\Panels\Computer\Panel\PopUpNewPanel.aspx"
            @__ctrl1.ApplyStyleSheetSkin(this.Page);
            
            #line default
            #line hidden
            
            #line 45 "..\..\Panels\Computer\Panel\PopUpNewPanel.aspx"
            @__ctrl1.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "PANEL_NAME"), null);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the panel name box and publishes it through the TextBoxPanelName field.
        /// CustomValidation and ButtonSaveClicked read that field to build the panel folder path
        /// under Panels/PC_Web.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.TextBox @__BuildControlTextBoxPanelName() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            #line 46 "..\..\Panels\Computer\Panel\PopUpNewPanel.aspx"
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            #line default
            #line hidden
            System.Web.UI.WebControls.TextBox @__ctrl1 = @__ctrl;
            
            #line 46 "..\..\Panels\Computer\Panel\PopUpNewPanel.aspx"
            this.TextBoxPanelName = @__ctrl;
            
            #line default
            #line hidden
            
            #line 46 "..\..\Panels\Computer\Panel\PopUpNewPanel.aspx"
            @__ctrl1.TemplateControl = this;
            
            #line default
            #line hidden
            
            #line 46 "..\..\Panels\Computer\Panel\PopUpNewPanel.aspx"
            @__ctrl1.ApplyStyleSheetSkin(this.Page);
            
            #line default
            #line hidden
            
            #line 46 "..\..\Panels\Computer\Panel\PopUpNewPanel.aspx"
            // This ID must equal reqName's ControlToValidate. Renaming one without the other
            // leaves the validator unable to find its target.
            @__ctrl1.ID = "TextBoxPanelName";
            
            #line default
            #line hidden
            
            #line 46 "..\..\Panels\Computer\Panel\PopUpNewPanel.aspx"
            @__ctrl1.Width = new System.Web.UI.WebControls.Unit(120D, System.Web.UI.WebControls.UnitType.Pixel);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Blocks submission with an empty name. ControlToValidate finds the text box by ID in the
        /// same naming container, and SetFocusOnError returns focus to the box when the check
        /// fails. The localized ErrorMessage is the text shown to the user.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.RequiredFieldValidator @__BuildControlreqName() {
            System.Web.UI.WebControls.RequiredFieldValidator @__ctrl;
            #line 47 "..\..\Panels\Computer\Panel\PopUpNewPanel.aspx"
            @__ctrl = new System.Web.UI.WebControls.RequiredFieldValidator();
            #line default
            #line hidden
            System.Web.UI.WebControls.RequiredFieldValidator @__ctrl1 = @__ctrl;
            
            #line 47 "..\..\Panels\Computer\Panel\PopUpNewPanel.aspx"
            this.reqName = @__ctrl;
            
            #line default
            #line hidden
            
            #line 47 "..\..\Panels\Computer\Panel\PopUpNewPanel.aspx"
            @__ctrl1.TemplateControl = this;
            
            #line default
            #line hidden
            
            #line 47 "..\..\Panels\Computer\Panel\PopUpNewPanel.aspx"
            @__ctrl1.ApplyStyleSheetSkin(this.Page);
            
            #line default
            #line hidden
            
            #line 47 "..\..\Panels\Computer\Panel\PopUpNewPanel.aspx"
            @__ctrl1.ID = "reqName";
            
            #line default
            #line hidden
            
            #line 47 "..\..\Panels\Computer\Panel\PopUpNewPanel.aspx"
            @__ctrl1.ControlToValidate = "TextBoxPanelName";
            
            #line default
            #line hidden
            
            #line 47 "..\..\Panels\Computer\Panel\PopUpNewPanel.aspx"
            @__ctrl1.SetFocusOnError = true;
            
            #line default
            #line hidden
            
            #line 47 "..\..\Panels\Computer\Panel\PopUpNewPanel.aspx"
            @__ctrl1.ErrorMessage = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_MSG_ERROR_INSERT_NAME"), null);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label @__BuildControl__control6() {
            System.Web.UI.WebControls.Label @__ctrl;
            #line 51 "..\..\Panels\Computer\Panel\PopUpNewPanel.aspx"
            @__ctrl = new System.Web.UI.WebControls.Label();
            #line default
            #line hidden
            System.Web.UI.WebControls.Label @__ctrl1 = @__ctrl;
            
            #line 51 "..\..\Panels\Computer\Panel\PopUpNewPanel.aspx"
            @__ctrl1.TemplateControl = this;
            
            #line default
            #line hidden
            
            #line 51 "..\..\Panels\Computer\Panel\PopUpNewPanel.aspx"
            @__ctrl1.ApplyStyleSheetSkin(this.Page);
            
            #line default
            #line hidden
            
            #line 51 "..\..\Panels\Computer\Panel\PopUpNewPanel.aspx"
            @__ctrl1.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "DESCRIPTION"), null);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the optional description box, 300 pixels wide, with no validator.
        /// ButtonSaveClicked falls back to the panel name when this box is left empty.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.TextBox @__BuildControlTextBoxDescription() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            #line 52 "..\..\Panels\Computer\Panel\PopUpNewPanel.aspx"
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            #line default
            #line hidden
            System.Web.UI.WebControls.TextBox @__ctrl1 = @__ctrl;
            
            #line 52 "..\..\Panels\Computer\Panel\PopUpNewPanel.aspx"
            this.TextBoxDescription = @__ctrl;
            
            #line default
            #line hidden
            
            #line 52 "..\..\Panels\Computer\Panel\PopUpNewPanel.aspx"
            @__ctrl1.TemplateControl = this;
            
            #line default
            #line hidden
            
            #line 52 "..\..\Panels\Computer\Panel\PopUpNewPanel.aspx"
            @__ctrl1.ApplyStyleSheetSkin(this.Page);
            
            #line default
            #line hidden
            
            #line 52 "..\..\Panels\Computer\Panel\PopUpNewPanel.aspx"
            @__ctrl1.ID = "TextBoxDescription";
            
            #line default
            #line hidden
            
            #line 52 "..\..\Panels\Computer\Panel\PopUpNewPanel.aspx"
            @__ctrl1.Width = new System.Web.UI.WebControls.Unit(300D, System.Web.UI.WebControls.UnitType.Pixel);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Server-only name check with no ControlToValidate, so it runs on every validation pass
        /// whatever the text. For example, if a folder Kitchen already exists under Panels/PC_Web,
        /// typing Kitchen makes CustomValidation set IsValid to false. The same happens for a name
        /// that leads outside that folder, and ButtonSaveClicked then skips saving because
        /// Page.IsValid is false.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.CustomValidator @__BuildControlcusCustom() {
            System.Web.UI.WebControls.CustomValidator @__ctrl;
            #line 56 "..\..\Panels\Computer\Panel\PopUpNewPanel.aspx"
            @__ctrl = new System.Web.UI.WebControls.CustomValidator();
            #line default
            #line hidden
            System.Web.UI.WebControls.CustomValidator @__ctrl1 = @__ctrl;
            
            #line 56 "..\..\Panels\Computer\Panel\PopUpNewPanel.aspx"
            this.cusCustom = @__ctrl;
            
            #line default
            #line hidden
            
            #line 56 "..\..\Panels\Computer\Panel\PopUpNewPanel.aspx"
            @__ctrl1.TemplateControl = this;
            
            #line default
            #line hidden
            
            #line 56 "..\..\Panels\Computer\Panel\PopUpNewPanel.aspx"
            @__ctrl1.ApplyStyleSheetSkin(this.Page);
            
            #line default
            #line hidden
            
            #line 56 "..\..\Panels\Computer\Panel\PopUpNewPanel.aspx"
            @__ctrl1.ID = "cusCustom";
            
            #line default
            #line hidden
            
            #line 56 "..\..\Panels\Computer\Panel\PopUpNewPanel.aspx"
            @__ctrl1.ErrorMessage = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "MSG_ERROR_PANEL_EXSITS_ALREADY"), null);
            
            #line default
            #line hidden
            
            #line 56 "..\..\Panels\Computer\Panel\PopUpNewPanel.aspx"
            // This wiring connects the check to the code-behind. Without a ServerValidate handler
            // the validator would leave IsValid true and never report a failure.
            @__ctrl1.ServerValidate += new System.Web.UI.WebControls.ServerValidateEventHandler(this.CustomValidation);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the Save button from the Button user control. Because it is constructed directly
        /// rather than loaded, InitializeAsUserControl prepares it against this page before the
        /// properties below are applied.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_button_ascx @__BuildControlButtonSave() {
            usercontrols_button_ascx @__ctrl;
            #line 63 "..\..\Panels\Computer\Panel\PopUpNewPanel.aspx"
            @__ctrl = new usercontrols_button_ascx();
            #line default
            #line hidden
            global::UserControls_Button @__ctrl1 = @__ctrl;
            
            #line 63 "..\..\Panels\Computer\Panel\PopUpNewPanel.aspx"
            this.ButtonSave = ((usercontrols_button_ascx)(@__ctrl));
            
            #line default
            #line hidden
            
            #line 63 "..\..\Panels\Computer\Panel\PopUpNewPanel.aspx"
            @__ctrl1.InitializeAsUserControl(this.Page);
            
            #line default
            #line hidden
            
            #line 63 "..\..\Panels\Computer\Panel\PopUpNewPanel.aspx"
            @__ctrl1.ID = "ButtonSave";
            
            #line default
            #line hidden
            
            #line 63 "..\..\Panels\Computer\Panel\PopUpNewPanel.aspx"
            // Color and Width are properties of the Button user control, set as given here: Save
            // is Green and Close is Red, both width 105.
            @__ctrl1.Color = "Green";
            
            #line default
            #line hidden
            
            #line 63 "..\..\Panels\Computer\Panel\PopUpNewPanel.aspx"
            @__ctrl1.Width = 105;
            
            #line default
            #line hidden
            
            #line 63 "..\..\Panels\Computer\Panel\PopUpNewPanel.aspx"
            @__ctrl1.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "BUTTON_SAVE"), null);
            
            #line default
            #line hidden
            
            #line 63 "..\..\Panels\Computer\Panel\PopUpNewPanel.aspx"
            @__ctrl1.Tooltip = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "SAVE_AND_CLOSE"), null);
            
            #line default
            #line hidden
            
            #line 63 "..\..\Panels\Computer\Panel\PopUpNewPanel.aspx"
            // Click goes to ButtonSaveClicked. Only when Page.IsValid is true does it create the
            // panel folder with its Type and Description entries and its Objects and Style
            // subfolders, so both validators gate the save.
            @__ctrl1.Click += new System.EventHandler(this.ButtonSaveClicked);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Wraps Save in a div pinned 10px above the popup's bottom edge. Its right offset of 120px
        /// against Close's 10px leaves a 110px band for the Close button, which is given width 105.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControl__control7() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            #line 62 "..\..\Panels\Computer\Panel\PopUpNewPanel.aspx"
            @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            #line default
            #line hidden
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl1 = @__ctrl;
            
            #line 62 "..\..\Panels\Computer\Panel\PopUpNewPanel.aspx"
            @__ctrl1.TemplateControl = this;
            
            #line default
            #line hidden
            
            #line 62 "..\..\Panels\Computer\Panel\PopUpNewPanel.aspx"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl1)).SetAttribute("style", "position:absolute;bottom:10px;right:120px");
            
            #line default
            #line hidden
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl1));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            usercontrols_button_ascx @__ctrl2;
            // Save is built inside its div, so the div's absolute position places the button.
            @__ctrl2 = this.@__BuildControlButtonSave();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the Close button, which acts only in the browser. OnClientClick calls
        /// hideMainPopUp in the parent window, and no server Click handler is attached.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_button_ascx @__BuildControlButtonClose() {
            usercontrols_button_ascx @__ctrl;
            #line 67 "..\..\Panels\Computer\Panel\PopUpNewPanel.aspx"
            @__ctrl = new usercontrols_button_ascx();
            #line default
            #line hidden
            global::UserControls_Button @__ctrl1 = @__ctrl;
            
            #line 67 "..\..\Panels\Computer\Panel\PopUpNewPanel.aspx"
            this.ButtonClose = ((usercontrols_button_ascx)(@__ctrl));
            
            #line default
            #line hidden
            
            #line 67 "..\..\Panels\Computer\Panel\PopUpNewPanel.aspx"
            @__ctrl1.InitializeAsUserControl(this.Page);
            
            #line default
            #line hidden
            
            #line 67 "..\..\Panels\Computer\Panel\PopUpNewPanel.aspx"
            @__ctrl1.ID = "ButtonClose";
            
            #line default
            #line hidden
            
            #line 67 "..\..\Panels\Computer\Panel\PopUpNewPanel.aspx"
            @__ctrl1.Color = "Red";
            
            #line default
            #line hidden
            
            #line 67 "..\..\Panels\Computer\Panel\PopUpNewPanel.aspx"
            @__ctrl1.Width = 105;
            
            #line default
            #line hidden
            
            #line 67 "..\..\Panels\Computer\Panel\PopUpNewPanel.aspx"
            @__ctrl1.OnClientClick = "parent.hideMainPopUp();";
            
            #line default
            #line hidden
            
            #line 67 "..\..\Panels\Computer\Panel\PopUpNewPanel.aspx"
            // Disabled so that closing with an empty or already used name does not trip reqName or
            // the server-side name check.
            @__ctrl1.CausesValidation = false;
            
            #line default
            #line hidden
            
            #line 67 "..\..\Panels\Computer\Panel\PopUpNewPanel.aspx"
            @__ctrl1.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "BUTTON_CLOSE"), null);
            
            #line default
            #line hidden
            
            #line 67 "..\..\Panels\Computer\Panel\PopUpNewPanel.aspx"
            // The tooltip reuses the BUTTON_CLOSE text instead of a separate key.
            @__ctrl1.Tooltip = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "BUTTON_CLOSE"), null);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Right-most footer div holding Close, 10px from the right and bottom edges.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControl__control8() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            #line 66 "..\..\Panels\Computer\Panel\PopUpNewPanel.aspx"
            @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            #line default
            #line hidden
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl1 = @__ctrl;
            
            #line 66 "..\..\Panels\Computer\Panel\PopUpNewPanel.aspx"
            @__ctrl1.TemplateControl = this;
            
            #line default
            #line hidden
            
            #line 66 "..\..\Panels\Computer\Panel\PopUpNewPanel.aspx"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl1)).SetAttribute("style", "position:absolute;bottom:10px;right:10px");
            
            #line default
            #line hidden
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl1));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            usercontrols_button_ascx @__ctrl2;
            @__ctrl2 = this.@__BuildControlButtonClose();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Fills the content placeholder in document order. Literal markup opens a table, then come
        /// rows for the name (caption, box, required validator) and the description (caption, box).
        /// A two-column row holds the custom validator, followed by the Save and Close footer divs.
        /// Each builder is called exactly where its control belongs, because AddParsedSubObject
        /// order is render order.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control4(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        <table class=\"popupcontent\" border=\"0\" cellspacing=\"2\" cellpadding=\"10\" width=\"100%" +
                    "\">\r\n            <tr>\r\n                <td><b>\r\n                    "));
            System.Web.UI.WebControls.Label @__ctrl1;
            @__ctrl1 = this.@__BuildControl__control5();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(" \r\n                </b></td><td>"));
            System.Web.UI.WebControls.TextBox @__ctrl2;
            @__ctrl2 = this.@__BuildControlTextBoxPanelName();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(" "));
            System.Web.UI.WebControls.RequiredFieldValidator @__ctrl3;
            @__ctrl3 = this.@__BuildControlreqName();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("</td>\r\n            </tr>\r\n            <tr>\r\n                <td><b>\r\n                    "));
            System.Web.UI.WebControls.Label @__ctrl4;
            @__ctrl4 = this.@__BuildControl__control6();
            @__parser.AddParsedSubObject(@__ctrl4);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(" \r\n                </b></td><td>"));
            System.Web.UI.WebControls.TextBox @__ctrl5;
            @__ctrl5 = this.@__BuildControlTextBoxDescription();
            @__parser.AddParsedSubObject(@__ctrl5);
            // The custom validator gets its own full-width row, so its message spans both columns.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("</td>\r\n            </tr>\r\n            <tr>\r\n                <td colspan=\"2\">"));
            System.Web.UI.WebControls.CustomValidator @__ctrl6;
            @__ctrl6 = this.@__BuildControlcusCustom();
            @__parser.AddParsedSubObject(@__ctrl6);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("</td>\r\n            </tr>\r\n         </table>\r\n        "));
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl7;
            @__ctrl7 = this.@__BuildControl__control7();
            @__parser.AddParsedSubObject(@__ctrl7);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl8;
            @__ctrl8 = this.@__BuildControl__control8();
            @__parser.AddParsedSubObject(@__ctrl8);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
        }
        
        /// <summary>
        /// Sets the master page before registering the content templates. The names "title" and
        /// "content" must match ContentPlaceHolder IDs in PopUpMain.master, or the page fails when
        /// the master looks for them.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlTree(ASP.panels_computer_panel_popupnewpanel_aspx @__ctrl) {
            
            #line 1 "..\..\Panels\Computer\Panel\PopUpNewPanel.aspx"
            @__ctrl.MasterPageFile = "~/MasterPages/PopUpMain.master";
            
            #line default
            #line hidden
            this.InitializeCulture();
            // Each template is wrapped in a CompiledTemplateBuilder, so its builder method runs
            // only when the master instantiates that placeholder.
            this.AddContentTemplate("title", new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control2)));
            this.AddContentTemplate("content", new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control4)));
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // The page's own child is just this newline. All visible controls come from the two
            // templates placed by the master.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
        }
        
        /// <summary>
        /// Runs as the page life cycle starts, in this order: base initialization, the cached
        /// string resource, the control tree, the dependency list, and last request validation.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            this.SetStringResourcePointer(ASP.panels_computer_panel_popupnewpanel_aspx.@__stringResource, 0);
            this.@__BuildControlTree(this);
            this.AddWrappedFileDependencies(ASP.panels_computer_panel_popupnewpanel_aspx.@__fileDependencies);
            this.Request.ValidateInput();
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public override int GetTypeHashCode() {
            // Fixed value for this page type, the same for every instance and not derived from any
            // state.
            return 1951188577;
        }
        
        /// <summary>
        /// Delegates to Page.ProcessRequest, which drives the life cycle, including
        /// FrameworkInitialize above.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public override void ProcessRequest(System.Web.HttpContext context) {
            base.ProcessRequest(context);
        }
    }
}
