/*
 * Builds the control tree for the rename popup page. The first construction caches the page's
 * string resource and its file dependencies in static fields that every later instance shares.
 * FrameworkInitialize then points the page at that resource, builds the tree and registers the
 * dependencies. The tree places the page inside the popup master page and supplies two content
 * templates: one for the title and one for the main area, which holds the old-name literal, the
 * new-name text box, a custom validator and two rows of buttons. Each builder both creates its
 * control and stores it in the matching inherited field, so the page's handlers can reach it once
 * the templates have run.
 */
namespace ASP
{
    using System;
    using System.Web.UI;
    using System.Web.UI.WebControls;
    using System.Web;
    using System.Web.Caching;
    using System.Web.SessionState;
    using System.Security.Principal;
    using System.Diagnostics;
    
    public class panels_computer_assistants_common_popuprename_aspx : global::Panels_Computer_Assistants_Common_PopUpRename, global::System.Web.IHttpHandler {
        
        /// <summary>
        /// Becomes true once the first instance has filled the two static caches below, so later
        /// constructions skip reading the resource and wrapping the paths.
        /// </summary>
        private static bool @__initialized;
        
        /// <summary>
        /// Holds the string resource read in the constructor. FrameworkInitialize passes it to
        /// SetStringResourcePointer so that resource-based literals, such as the one at the top of
        /// the main content, can be read from it.
        /// </summary>
        private static object @__stringResource;
        
        /// <summary>
        /// Holds the wrapped form of the dependency paths, built once and attached to each instance
        /// in FrameworkInitialize.
        /// </summary>
        private static object @____fileDependencies;
        
        [DebuggerNonUserCode()]
        public panels_computer_assistants_common_popuprename_aspx() {
            string[] dependencies;
            // Set on every instance, outside the static check, so each page object carries its own
            // app-relative path.
            this.AppRelativeVirtualPath = "~/Panels/Computer_Assistants/Common/PopUpRename.aspx";
            if ((global::ASP.panels_computer_assistants_common_popuprename_aspx.@__initialized == false)) {
                global::ASP.panels_computer_assistants_common_popuprename_aspx.@__stringResource = this.ReadStringResource();
                dependencies = new String[6];
                // Registers the page itself, the button user control, the skin file and the master
                // page as dependencies of this page.
                dependencies[0] = "Panels/Computer_Assistants/Common/PopUpRename.aspx";
                dependencies[1] = "PopUpRename.aspx";
                dependencies[2] = "../../../UserControls/Button.ascx";
                dependencies[3] = "../../../styles/PrimarySkin/SkinFile.skin";
                dependencies[4] = "../../../UserControls/Button.ascx";
                dependencies[5] = "../../../Masters/PopupPage.Master";
                global::ASP.panels_computer_assistants_common_popuprename_aspx.@____fileDependencies = this.GetWrappedFileDependencies(dependencies);
                // Set only after both caches are filled, so if ReadStringResource or
                // GetWrappedFileDependencies throws, the flag stays false and the next
                // construction tries again.
                global::ASP.panels_computer_assistants_common_popuprename_aspx.@__initialized = true;
            }
        }
        
        [DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.PlaceHolder @__BuildControlPlaceHolderTitle() {
            global::System.Web.UI.WebControls.PlaceHolder @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.PlaceHolder();
            // The inherited field is assigned here, so page code can reach the title placeholder
            // after the title template has run.
            this.PlaceHolderTitle = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "PlaceHolderTitle";
            return @__ctrl;
        }
        
        [DebuggerNonUserCode()]
        private void @__BuildTitleContent(global::System.Web.UI.Control @__ctrl) {
            global::System.Web.UI.WebControls.PlaceHolder @__ctrl1;
            // Runs when the title template is instantiated; the placeholder is added to the
            // container passed in, not directly to the page.
            @__ctrl1 = this.@__BuildControlPlaceHolderTitle();
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(@__ctrl1);
        }
        
        [DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.Literal @__BuildControlLiteralOldName() {
            global::System.Web.UI.WebControls.Literal @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.Literal();
            this.LiteralOldName = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "LiteralOldName";
            return @__ctrl;
        }
        
        [DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.TextBox @__BuildControlTextBoxNewName() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            this.TextBoxNewName = @__ctrl;
            @__ctrl.TemplateControl = this;
            // The skin is applied before ID and Width are set, so the explicit 100% width here
            // takes precedence over any width the skin supplies.
            @__ctrl.ApplyStyleSheetSkin(((global::System.Web.UI.Page)(this)));
            @__ctrl.ID = "TextBoxNewName";
            @__ctrl.Width = new global::System.Web.UI.WebControls.Unit(100, global::System.Web.UI.WebControls.UnitType.Percentage);
            return @__ctrl;
        }
        
        [DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.CustomValidator @__BuildControlcusCustom() {
            global::System.Web.UI.WebControls.CustomValidator @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.CustomValidator();
            this.cusCustom = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(((global::System.Web.UI.Page)(this)));
            @__ctrl.ID = "cusCustom";
            // Server-side validation goes to CustomValidation. No ControlToValidate is set, so the
            // handler runs on every validating postback, even when the text box is empty.
            @__ctrl.ServerValidate += new global::System.Web.UI.WebControls.ServerValidateEventHandler(this.CustomValidation);
            return @__ctrl;
        }
        
        [DebuggerNonUserCode()]
        private global::ASP.usercontrols_button_ascx @__BuildControlButtonRename() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            @__ctrl = new global::ASP.usercontrols_button_ascx();
            this.ButtonRename = @__ctrl;
            ((global::System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(((global::System.Web.UI.Control)(this)).Page);
            // The user control is bound to this page just above, before its ID and appearance are
            // assigned. Its Click event goes to ButtonRenameClicked.
            @__ctrl.ID = "ButtonRename";
            ((global::UserControls_Button)(@__ctrl)).Color = "blue";
            ((global::UserControls_Button)(@__ctrl)).Text = "Rename";
            ((global::UserControls_Button)(@__ctrl)).Width = 105;
            ((global::UserControls_Button)(@__ctrl)).Height = 40;
            ((global::UserControls_Button)(@__ctrl)).Tooltip = "Rename";
            ((global::UserControls_Button)(@__ctrl)).Click += new global::System.EventHandler(this.ButtonRenameClicked);
            return @__ctrl;
        }
        
        [DebuggerNonUserCode()]
        private global::ASP.usercontrols_button_ascx @__BuildControlButtonRenameConfirmed() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            @__ctrl = new global::ASP.usercontrols_button_ascx();
            this.ButtonRenameConfirmed = @__ctrl;
            ((global::System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(((global::System.Web.UI.Control)(this)).Page);
            // Unlike ButtonRename, this button keeps the user control's default appearance. Only
            // its Click event is wired, to ButtonRenameConfirmedClicked.
            @__ctrl.ID = "ButtonRenameConfirmed";
            ((global::UserControls_Button)(@__ctrl)).Click += new global::System.EventHandler(this.ButtonRenameConfirmedClicked);
            return @__ctrl;
        }
        
        [DebuggerNonUserCode()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlRenameButtonsArea() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            // Renders as a plain div carrying a CSS class; it gets no ID and is not kept in a
            // field.
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            @__ctrl.TemplateControl = this;
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "visi2_fields_area_buttons");
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            // The whitespace literals between children reproduce the markup's line breaks and
            // indentation in the rendered HTML.
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                    "));
            global::ASP.usercontrols_button_ascx @__ctrl1;
            @__ctrl1 = this.@__BuildControlButtonRename();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                    "));
            global::ASP.usercontrols_button_ascx @__ctrl2;
            @__ctrl2 = this.@__BuildControlButtonRenameConfirmed();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                "));
            return @__ctrl;
        }
        
        [DebuggerNonUserCode()]
        private global::ASP.usercontrols_button_ascx @__BuildControlButtonClose() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            @__ctrl = new global::ASP.usercontrols_button_ascx();
            this.ButtonClose = @__ctrl;
            ((global::System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(((global::System.Web.UI.Control)(this)).Page);
            @__ctrl.ID = "ButtonClose";
            ((global::UserControls_Button)(@__ctrl)).Color = "lightblue";
            ((global::UserControls_Button)(@__ctrl)).Text = "Close";
            ((global::UserControls_Button)(@__ctrl)).Width = 105;
            ((global::UserControls_Button)(@__ctrl)).Height = 40;
            ((global::UserControls_Button)(@__ctrl)).OnClientClick = "onClick=window.close()";
            ((global::UserControls_Button)(@__ctrl)).Tooltip = "Close window without making any changes";
            ((global::UserControls_Button)(@__ctrl)).CausesValidation = false;
            // No server Click handler is wired, and because CausesValidation is false, a postback
            // from this button does not run cusCustom or any other validator.
            return @__ctrl;
        }
        
        [DebuggerNonUserCode()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlCloseButtonArea() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            @__ctrl.TemplateControl = this;
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "visi2_fields_area_buttons");
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                    "));
            global::ASP.usercontrols_button_ascx @__ctrl1;
            @__ctrl1 = this.@__BuildControlButtonClose();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                "));
            return @__ctrl;
        }
        
        [DebuggerNonUserCode()]
        private void @__BuildMainContent(global::System.Web.UI.Control @__ctrl) {
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            // The static markup before the old-name literal is read from the string resource set
            // in FrameworkInitialize rather than from an inline string.
            @__parser.AddParsedSubObject(this.CreateResourceBasedLiteralControl(2973, 359, true));
            global::System.Web.UI.WebControls.Literal @__ctrl1;
            // Children are added in markup order (old name, text box, validator, rename buttons,
            // close button), and that order is the order in which they render.
            @__ctrl1 = this.@__BuildControlLiteralOldName();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                    "));
            global::System.Web.UI.WebControls.TextBox @__ctrl2;
            @__ctrl2 = this.@__BuildControlTextBoxNewName();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                    "));
            global::System.Web.UI.WebControls.CustomValidator @__ctrl3;
            @__ctrl3 = this.@__BuildControlcusCustom();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl4;
            @__ctrl4 = this.@__BuildControlRenameButtonsArea();
            @__parser.AddParsedSubObject(@__ctrl4);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl5;
            @__ctrl5 = this.@__BuildControlCloseButtonArea();
            @__parser.AddParsedSubObject(@__ctrl5);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        "));
        }
        
        [DebuggerNonUserCode()]
        private void @__BuildControlTree(global::ASP.panels_computer_assistants_common_popuprename_aspx @__ctrl) {
            ((global::System.Web.UI.Page)(@__ctrl)).MasterPageFile = "../../../Masters/PopupPage.Master";
            // Culture is set up before any template runs, so localized text such as the Title
            // resource resolves for the request's culture.
            this.InitializeCulture();
            System.Web.UI.ITemplate @__tmp1;
            @__tmp1 = new global::System.Web.UI.CompiledTemplateBuilder(new global::System.Web.UI.BuildTemplateMethod(this.@__BuildTitleContent));
            // The key must match a ContentPlaceHolder ID in the master page. The template is only
            // stored here and is run later, when the master instantiates its content.
            @__ctrl.AddContentTemplate("ContentPlaceHolderTitle", @__tmp1);
            System.Web.UI.ITemplate @__tmp2;
            @__tmp2 = new global::System.Web.UI.CompiledTemplateBuilder(new global::System.Web.UI.BuildTemplateMethod(this.@__BuildMainContent));
            @__ctrl.AddContentTemplate("ContentPlaceHolderMain", @__tmp2);
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n"));
        }
        
        [DebuggerNonUserCode()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            // Done before __BuildControlTree, because the main content template reads static
            // markup from this resource.
            this.SetStringResourcePointer(global::ASP.panels_computer_assistants_common_popuprename_aspx.@__stringResource, 0);
            this.@__BuildControlTree(this);
            // Attaches the cached dependency list to this instance, so a change to any listed file
            // makes this page out of date.
            this.AddWrappedFileDependencies(global::ASP.panels_computer_assistants_common_popuprename_aspx.@____fileDependencies);
            ((global::System.Web.UI.Page)(this)).Request.ValidateInput();
            // The title comes from the page's local resources under the key Title, not from a
            // fixed string.
            this.Title = ((string)(this.GetLocalResourceObject("Title")));
        }
        
        [DebuggerNonUserCode()]
        public override int GetTypeHashCode() {
            // Returns the same fixed value for every instance of this page type.
            return -259525181;
        }
        
        [DebuggerNonUserCode()]
        public override void ProcessRequest(global::System.Web.HttpContext context) {
            // Delegates directly to the base handler, which runs the full page life cycle for the
            // request.
            base.ProcessRequest(context);
        }
    }
}
