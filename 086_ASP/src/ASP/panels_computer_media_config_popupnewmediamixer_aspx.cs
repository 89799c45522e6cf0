/*
 * Builds a pop-up form page that sits on a pop-up master page and asks for a name, a description
 * and a type, then offers save and cancel. The first constructed instance fills two static values
 * shared by all instances, the page's literal-text resource and its wrapped file-dependency list,
 * and a flag stops later instances from filling them again. FrameworkInitialize hands both values
 * to the base, sets the master page and registers two content templates: a title that is only
 * whitespace, and the form. The form builders create each text box, list, validator and button,
 * and store each one in the code-behind's field. Save is wired to ButtonSaveClicked, and Close
 * calls window.close() in the browser without triggering validation.
 */
namespace ASP {
    using InterfacesAndClasses;
    using System;
    using System.ComponentModel.Design;
    using System.Diagnostics;
    using System.Drawing;
    using System.Runtime.CompilerServices;
    using System.Web;
    using System.Web.Caching;
    using System.Web.Compilation;
    using System.Web.DynamicData;
    using System.Web.Hosting;
    using System.Web.Mail;
    using System.Web.Profile;
    using System.Web.Security;
    using System.Web.SessionState;
    using System.Web.UI;
    using System.Web.UI.HtmlControls;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;
    
    
    /// <summary>
    /// IRequiresSessionState gives this handler read-write session access, and IHttpHandler lets it
    /// serve the request through ProcessRequest.
    /// </summary>
    public class panels_computer_media_config_popupnewmediamixer_aspx : global::Panels_Computer_Media_Config_PopUpNewMediaMixer, System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler {
        
        /// <summary>
        /// Guards the one-time setup in the constructor; once it is true, new instances reuse the
        /// static values.
        /// </summary>
        private static bool @__initialized;
        
        /// <summary>
        /// Literal-text resource shared by all instances; FrameworkInitialize passes it to the base
        /// on every request.
        /// </summary>
        private static object @__stringResource;
        
        /// <summary>
        /// Wrapped list of files that this page depends on, shared by all instances and registered
        /// on each one in FrameworkInitialize.
        /// </summary>
        private static object @__fileDependencies;
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public panels_computer_media_config_popupnewmediamixer_aspx() {
            this.AppRelativeVirtualPath = "~/Panels/Computer/Media/Config/PopUpNewMediaMixer.aspx";
            if ((panels_computer_media_config_popupnewmediamixer_aspx.@__initialized == false)) {
                // ReadStringResource loads the page's literal-text block once, and each later
                // instance reuses that block.
                panels_computer_media_config_popupnewmediamixer_aspx.@__stringResource = this.ReadStringResource();
                // Six entries: a script file, the page under two path spellings, its code-behind
                // and two shared source files. A change to any of them invalidates the built page,
                // so it is rebuilt on the next request.
                string[] __fileList = new string[6];
                __fileList[0] = "/MivaRix/Helpers/myJavaScripts.js";
                __fileList[1] = "/panels/computer/media/config/popupnewmediamixer.aspx";
                __fileList[2] = "~/Panels/Computer/Media/Config/PopUpNewMediaMixer.aspx";
                __fileList[3] = "/Panels/Computer/Media/Config/PopUpNewMediaMixer.aspx.cs";
                __fileList[4] = "/MivaRix/DbCachingBase/HouseBaseAccess.cs";
                __fileList[5] = "/MivaRix/Helpers/HelperClassLib.cs";
                panels_computer_media_config_popupnewmediamixer_aspx.@__fileDependencies = this.GetWrappedFileDependencies(__fileList);
                panels_computer_media_config_popupnewmediamixer_aspx.@__initialized = true;
            }
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void @__BuildControlbodyContent(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // The title template adds only a line break, so the master's title placeholder gets no
            // visible text from this page.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private System.Web.UI.WebControls.TextBox @__BuildControlTextBoxName() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            // Each builder stores the control in the code-behind's field before returning it, so
            // server code can use the field once the tree is built. TemplateControl ties the
            // control to this page for resolving relative paths.
            this.TextBoxName = @__ctrl;
            @__ctrl.TemplateControl = this;
            // Applies the page's style-sheet theme skin now, so the properties set on the
            // following lines override skin values and not the other way round.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBoxName";
            // The name box is 120 pixels wide, while the description box and the type list below
            // are 300.
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(120D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private System.Web.UI.WebControls.RequiredFieldValidator @__BuildControlreqName() {
            System.Web.UI.WebControls.RequiredFieldValidator @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.RequiredFieldValidator();
            this.reqName = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "reqName";
            // The ID is resolved within the validator's naming container. The name box and this
            // validator are both added to the same form template, so the lookup finds the box.
            @__ctrl.ControlToValidate = "TextBoxName";
            @__ctrl.ErrorMessage = "יש להזין שם לצורך שימוש בהמשר";
            // When the name is empty at validation time, focus moves to the name box as well as
            // showing the message.
            @__ctrl.SetFocusOnError = true;
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private System.Web.UI.WebControls.TextBox @__BuildControlTextBoxDescription() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            this.TextBoxDescription = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBoxDescription";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(300D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private System.Web.UI.WebControls.ListBox @__BuildControlListBoxType() {
            System.Web.UI.WebControls.ListBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListBox();
            this.ListBoxType = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "ListBoxType";
            // Rows = 1 with single selection renders a one-line select element, which browsers
            // show as a drop-down.
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(300D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// Has no ControlToValidate, so CustomValidation runs on every server validation of the
        /// page. The error text says the mixer has no type, so the handler also checks that a type
        /// is chosen.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private System.Web.UI.WebControls.CustomValidator @__BuildControlcusCustom() {
            System.Web.UI.WebControls.CustomValidator @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.CustomValidator();
            this.cusCustom = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "cusCustom";
            @__ctrl.ErrorMessage = "אין סוג להמשר זה";
            // The handler reports its result through IsValid on the event args; false marks the
            // page invalid and shows ErrorMessage.
            @__ctrl.ServerValidate += new System.Web.UI.WebControls.ServerValidateEventHandler(this.CustomValidation);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private usercontrols_button_ascx @__BuildControlControl23() {
            ASP.usercontrols_button_ascx @__ctrl;
            @__ctrl = new ASP.usercontrols_button_ascx();
            this.ButtonSave = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonSave";
            
            global::UserControls_Button @__ctrl1 = @__ctrl;
            @__ctrl1.Color = "green";
            global::UserControls_Button @__ctrl2 = @__ctrl;
            @__ctrl2.Text = "אישור";
            global::UserControls_Button @__ctrl3 = @__ctrl;
            @__ctrl3.Width = 105;
            global::UserControls_Button @__ctrl4 = @__ctrl;
            @__ctrl4.Tooltip = "אישור ושמירת השינויים";
            @__ctrl.Click += new System.EventHandler(this.ButtonSaveClicked);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControldivButtonSave() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            @__ctrl.TemplateControl = this;
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("dir", "ltr");
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            usercontrols_button_ascx @__ctrl1;
            @__ctrl1 = this.@__BuildControlControl23();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private usercontrols_button_ascx @__BuildControlControl24() {
            ASP.usercontrols_button_ascx @__ctrl;
            @__ctrl = new ASP.usercontrols_button_ascx();
            this.ButtonClose = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonClose";
            
            global::UserControls_Button @__ctrl1 = @__ctrl;
            @__ctrl1.Color = "red";
            global::UserControls_Button @__ctrl2 = @__ctrl;
            @__ctrl2.Text = "ביטול";
            global::UserControls_Button @__ctrl3 = @__ctrl;
            @__ctrl3.Width = 105;
            
            global::UserControls_Button @__ctrl4 = @__ctrl;
            // Runs in the browser and closes the pop-up without saving.
            @__ctrl4.OnClientClick = "window.close();";
            global::UserControls_Button @__ctrl5 = @__ctrl;
            @__ctrl5.Tooltip = "סגירת חלון הגדרת המשר ללא שמירת שינויים";
            
            global::UserControls_Button @__ctrl6 = @__ctrl;
            // Validation is off, so an empty name or a missing type does not block this button if
            // it posts back.
            @__ctrl6.CausesValidation = false;
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControldivButtonClose() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            @__ctrl.TemplateControl = this;
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("dir", "ltr");
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            usercontrols_button_ascx @__ctrl1;
            @__ctrl1 = this.@__BuildControlControl24();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void @__BuildControlContent3(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    <p>\r\n        \r\n        <asp:Label ID=\"LabelName\" runat=\"serv" +
                        "er\" Text=\"שם ההמשר:\" />\r\n        "));
            // The form is laid out in display order: name box and its required validator,
            // description, type list, the custom validator, then the save and close wrappers.
            System.Web.UI.WebControls.TextBox @__ctrl1;
            @__ctrl1 = this.@__BuildControlTextBoxName();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            System.Web.UI.WebControls.RequiredFieldValidator @__ctrl2;
            @__ctrl2 = this.@__BuildControlreqName();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        <asp:Label ID=\"Label1\" runat=\"server\" Text=\"תיאור:\" />\r\n        "));
            System.Web.UI.WebControls.TextBox @__ctrl3;
            @__ctrl3 = this.@__BuildControlTextBoxDescription();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n   \r\n        <asp:Label ID=\"Label2\" runat=\"server\" Text=\"סוג ההמשר:\"" +
                        " />\r\n        "));
            System.Web.UI.WebControls.ListBox @__ctrl4;
            @__ctrl4 = this.@__BuildControlListBoxType();
            @__parser.AddParsedSubObject(@__ctrl4);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n          \r\n        "));
            System.Web.UI.WebControls.CustomValidator @__ctrl5;
            @__ctrl5 = this.@__BuildControlcusCustom();
            @__parser.AddParsedSubObject(@__ctrl5);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    </p>\r\n\r\n    \r\n    "));
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl6;
            @__ctrl6 = this.@__BuildControldivButtonSave();
            @__parser.AddParsedSubObject(@__ctrl6);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl7;
            @__ctrl7 = this.@__BuildControldivButtonClose();
            @__parser.AddParsedSubObject(@__ctrl7);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    \r\n"));
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void @__BuildControl__control1(panels_computer_media_config_popupnewmediamixer_aspx @__ctrl) {
            // The master page is set during FrameworkInitialize because it cannot be changed after
            // PreInit. The site's pop-ups sit on PopUpMain.master (title and content placeholders).
            @__ctrl.MasterPageFile = "~/MasterPages/PopUpMain.master";
            // Culture is set before any form control is built, so formatting done while building
            // the form uses the request's culture.
            this.InitializeCulture();
            // Like "content", the "title" key must name a placeholder in the master for this
            // template to appear.
            this.AddContentTemplate("title", new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControlbodyContent)));
            // "content" must match a ContentPlaceHolder ID in the master, or the form content
            // fails to bind to it.
            this.AddContentTemplate("content", new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControlContent3)));
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // Only whitespace sits outside the two content templates; all visible output comes
            // through them.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n   \r\n"));
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            // Hands the shared literal-text resource to the base before the control tree that
            // writes literals is built.
            base.SetStringResourcePointer(panels_computer_media_config_popupnewmediamixer_aspx.@__stringResource, 0);
            this.@__BuildControl__control1(this);
            // Registers the shared dependency list on this instance, which ties this page's built
            // form to those files.
            this.AddWrappedFileDependencies(panels_computer_media_config_popupnewmediamixer_aspx.@__fileDependencies);
            // Turns on request validation for Form, QueryString and Cookies, which are checked
            // when first read. Input that looks like markup, for example a description containing
            // "<b>", throws HttpRequestValidationException.
            this.Request.ValidateInput();
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public override int GetTypeHashCode() {
            // Constant type identity that ASP.NET uses when it checks view state; it must stay the
            // same between a render and its postback.
            return -1748815659;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public override void ProcessRequest(System.Web.HttpContext context) {
            // Delegates to the base page, which runs the full page life cycle for this request.
            base.ProcessRequest(context);
        }
    }
}
#pragma warning restore 1591
