/*
 * Builds this master page's control tree in code: a doctype and html literal, a head with a title,
 * four stylesheet links and a "head" content placeholder, then a body whose form holds a
 * ScriptManager with six scripts and an UpdatePanel. FrameworkInitialize is the entry point. It
 * points the page at the shared string resource, then calls __BuildControlTree, which calls the
 * builders top-down, so each child is added to its parent in document order. Most control builders
 * ask the registered WebObjectActivator for an instance and fall back to new. The two placeholders
 * take their markup from the templates a content page supplies through ContentTemplates, or fall
 * back to whitespace. The string resource lives in static fields that the first constructed
 * instance fills and all later instances reuse.
 */
namespace ASP {
    using System;
    using System.Diagnostics;
    using System.IO;
    using System.Web;
    using System.Web.Profile;
    using System.Web.Security;
    using System.Web.SessionState;
    using System.Web.UI;
    using System.Web.UI.HtmlControls;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;
    using System.Web.UI.WebControls.Expressions;
    
    
    /// <summary>
    /// masterpages_empty_master
    /// </summary>
    public class masterpages_empty_master : MasterPages_Empty {
        /// <summary>
        /// Template rendered into the "head" placeholder. The build step loads it from
        /// ContentTemplates, so a value set through the property can be replaced then.
        /// </summary>
        private System.Web.UI.ITemplate __Template_head;
        
        /// <summary>
        /// Template rendered into the main content placeholder inside the UpdatePanel, loaded from
        /// ContentTemplates the same way as the head template.
        /// </summary>
        private System.Web.UI.ITemplate __Template_ContentPlaceHolder;
        
        /// <summary>
        /// Static flag, so it is shared by all instances. It turns true after the first constructor
        /// has read the string resource, and later constructors skip the read.
        /// </summary>
        private static bool @__initialized;
        
        /// <summary>
        /// Static string resource read once by the constructor. FrameworkInitialize hands it to
        /// SetStringResourcePointer so that CreateResourceBasedLiteralControl in the DivMain
        /// builder can slice literal markup out of it.
        /// </summary>
        private static object @__stringResource;
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public masterpages_empty_master() {
            // Identifies the markup file this class renders. The framework uses it as this
            // control's virtual path.
            this.AppRelativeVirtualPath = "~/MasterPages/Empty.master";
            // Only the first instance reads the resource. Every later instance finds the flag set
            // and reuses the static object.
            if ((global::ASP.masterpages_empty_master.@__initialized == false)) {
                global::ASP.masterpages_empty_master.@__stringResource = this.ReadStringResource();
                global::ASP.masterpages_empty_master.@__initialized = true;
            }
            // Registers the content regions a content page may fill. These are the names the
            // Content controls of a page are matched against.
            this.ContentPlaceHolders.Add("head");
            this.ContentPlaceHolders.Add("contentplaceholder");
        }
        
        /// <summary>
        /// Template control head.
        /// </summary>
        [global::System.Web.UI.TemplateInstanceAttribute(System.Web.UI.TemplateInstance.Single)]
        [global::System.Web.UI.TemplateContainerAttribute(typeof(System.Web.UI.MasterPage))]
        public virtual System.Web.UI.ITemplate Template_head {
            get {
                return this.__Template_head;
            }
            // The build step overwrites this field whenever ContentTemplates is non-null. If the
            // dictionary has no "head" entry, the field can end up null.
            set {
                this.__Template_head = value;
            }
        }
        
        /// <summary>
        /// Template control ContentPlaceHolder.
        /// </summary>
        [global::System.Web.UI.TemplateInstanceAttribute(System.Web.UI.TemplateInstance.Single)]
        [global::System.Web.UI.TemplateContainerAttribute(typeof(System.Web.UI.MasterPage))]
        public virtual System.Web.UI.ITemplate Template_ContentPlaceHolder {
            get {
                return this.__Template_ContentPlaceHolder;
            }
            // Like the head setter, the build step replaces this value whenever ContentTemplates
            // is non-null.
            set {
                this.__Template_ContentPlaceHolder = value;
            }
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlTitle @__BuildControl__control3() {
            global::System.Web.UI.HtmlControls.HtmlTitle @__ctrl;
            // When an activator is registered, it supplies the control instance; otherwise a plain
            // HtmlTitle is created. The same fallback repeats in the other control builders.
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.HtmlControls.HtmlTitle)(@__serviceProvider.GetService(typeof(global::System.Web.UI.HtmlControls.HtmlTitle))));
            }
            else {
                @__ctrl = new global::System.Web.UI.HtmlControls.HtmlTitle();
            }
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // The title text is added as a literal child, so the title element renders exactly
            // this text.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("altaVio"));
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlLink @__BuildControl__control4() {
            global::System.Web.UI.HtmlControls.HtmlLink @__ctrl;
            // Same activator-or-new pattern as the title builder. The link itself gets its rel and
            // type attributes and its href from fixed values.
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.HtmlControls.HtmlLink)(@__serviceProvider.GetService(typeof(global::System.Web.UI.HtmlControls.HtmlLink))));
            }
            else {
                @__ctrl = new global::System.Web.UI.HtmlControls.HtmlLink();
            }
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("rel", "stylesheet");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("type", "text/css");
            // The jQuery UI theme is loaded before the site stylesheets, so rules in the altavio
            // files with equal specificity override the theme.
            @__ctrl.Href = "~/css/jquery/jquery-ui.min-1.11.4.css";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlLink @__BuildControl__control5() {
            global::System.Web.UI.HtmlControls.HtmlLink @__ctrl;
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.HtmlControls.HtmlLink)(@__serviceProvider.GetService(typeof(global::System.Web.UI.HtmlControls.HtmlLink))));
            }
            else {
                @__ctrl = new global::System.Web.UI.HtmlControls.HtmlLink();
            }
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("rel", "stylesheet");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("type", "text/css");
            // Site stylesheet, loaded after the jQuery UI theme. The query string is part of the
            // URL, so changing it makes browsers request the file again instead of reusing a
            // cached copy.
            @__ctrl.Href = "~/css/altavio.css?rev16382";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlLink @__BuildControl__control6() {
            global::System.Web.UI.HtmlControls.HtmlLink @__ctrl;
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.HtmlControls.HtmlLink)(@__serviceProvider.GetService(typeof(global::System.Web.UI.HtmlControls.HtmlLink))));
            }
            else {
                @__ctrl = new global::System.Web.UI.HtmlControls.HtmlLink();
            }
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("rel", "stylesheet");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("type", "text/css");
            // Loaded after the base site stylesheet, so its rules win over that file's rules at
            // equal specificity.
            @__ctrl.Href = "~/css/altavio-config.css?rev16382";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlLink @__BuildControl__control7() {
            global::System.Web.UI.HtmlControls.HtmlLink @__ctrl;
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.HtmlControls.HtmlLink)(@__serviceProvider.GetService(typeof(global::System.Web.UI.HtmlControls.HtmlLink))));
            }
            else {
                @__ctrl = new global::System.Web.UI.HtmlControls.HtmlLink();
            }
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("rel", "stylesheet");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("type", "text/css");
            // Icon stylesheet, the last link before the head placeholder.
            @__ctrl.Href = "~/css/altavio-icons.css?rev16382";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ContentPlaceHolder @__BuildControlhead() {
            global::System.Web.UI.WebControls.ContentPlaceHolder @__ctrl;
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.ContentPlaceHolder)(@__serviceProvider.GetService(typeof(global::System.Web.UI.WebControls.ContentPlaceHolder))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.ContentPlaceHolder();
            }
            // Stores the instance in the inherited field, so code-behind can reach the placeholder
            // by that member.
            this.head = @__ctrl;
            @__ctrl.ID = "head";
            // ContentTemplates is null when no content page has supplied templates. When it is
            // set, the entry under key "head" holds the markup of the page's Content control for
            // this region.
            if ((this.ContentTemplates != null)) {
                this.__Template_head = ((System.Web.UI.ITemplate)(this.ContentTemplates["head"]));
            }
            if ((this.__Template_head != null)) {
                // The content page's template is instantiated as children of this placeholder, so
                // its markup replaces the default.
                this.InstantiateInContentPlaceHolder(@__ctrl, this.__Template_head);
            }
            else {
                System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
                // Without a template, the placeholder renders only this whitespace literal.
                @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            }
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlHead @__BuildControl__control2() {
            // Unlike the other controls, the head is constructed directly with the tag name "head"
            // and does not go through the activator.
            global::System.Web.UI.HtmlControls.HtmlHead @__ctrl = new System.Web.UI.HtmlControls.HtmlHead("head");
            // The children are added in rendering order: title, jQuery UI theme, site, config and
            // icon stylesheets, then the head placeholder last.
            System.Web.UI.HtmlControls.HtmlTitle @__ctrl1 = this.@__BuildControl__control3();
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(@__ctrl1);
            System.Web.UI.HtmlControls.HtmlLink @__ctrl2 = this.@__BuildControl__control4();
            @__parser.AddParsedSubObject(@__ctrl2);
            System.Web.UI.HtmlControls.HtmlLink @__ctrl3 = this.@__BuildControl__control5();
            @__parser.AddParsedSubObject(@__ctrl3);
            System.Web.UI.HtmlControls.HtmlLink @__ctrl4 = this.@__BuildControl__control6();
            @__parser.AddParsedSubObject(@__ctrl4);
            System.Web.UI.HtmlControls.HtmlLink @__ctrl5 = this.@__BuildControl__control7();
            @__parser.AddParsedSubObject(@__ctrl5);
            // Because the placeholder comes after every link, head markup from a content page
            // follows the stylesheets and can override their rules at equal specificity.
            System.Web.UI.WebControls.ContentPlaceHolder @__ctrl6 = this.@__BuildControlhead();
            @__parser.AddParsedSubObject(@__ctrl6);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.ScriptReference @__BuildControl__control9() {
            // ScriptReference is not a Control, so it is created directly and only its path is
            // set.
            System.Web.UI.ScriptReference @__ctrl = new System.Web.UI.ScriptReference();
            @__ctrl.Path = "~/scripts/jquery/jquery-2.1.4.min.js";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.ScriptReference @__BuildControl__control10() {
            System.Web.UI.ScriptReference @__ctrl = new System.Web.UI.ScriptReference();
            @__ctrl.Path = "~/scripts/altavio.js?rev16382";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.ScriptReference @__BuildControl__control11() {
            System.Web.UI.ScriptReference @__ctrl = new System.Web.UI.ScriptReference();
            @__ctrl.Path = "~/scripts/jquery.ui/jquery-ui.min-1.11.4.js";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.ScriptReference @__BuildControl__control12() {
            System.Web.UI.ScriptReference @__ctrl = new System.Web.UI.ScriptReference();
            // Touch support is added after jQuery UI is loaded, as the list order in the
            // ScriptManager builder shows.
            @__ctrl.Path = "~/scripts/jquery.ui/jquery.ui.touch-punch.min.js?rev16382";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.ScriptReference @__BuildControl__control13() {
            System.Web.UI.ScriptReference @__ctrl = new System.Web.UI.ScriptReference();
            // Date picker localisation is registered after jQuery UI, which provides the date
            // picker it configures.
            @__ctrl.Path = "~/scripts/jquery.ui/jquery.ui.datepicker-de.js?rev16382";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.ScriptReference @__BuildControl__control14() {
            System.Web.UI.ScriptReference @__ctrl = new System.Web.UI.ScriptReference();
            // The configuration script is registered last, after every library it may use.
            @__ctrl.Path = "~/scripts/altavio-config.js?rev16382";
            return @__ctrl;
        }
        
        /// <summary>
        /// Fills the ScriptManager's list in the order the scripts have to load: jQuery,
        /// altavio.js, jQuery UI, touch support, German date picker, then altavio-config.js.
        /// Reordering can break scripts that use objects defined by earlier ones.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control8(System.Web.UI.ScriptReferenceCollection @__ctrl) {
            System.Web.UI.ScriptReference @__ctrl1 = this.@__BuildControl__control9();
            @__ctrl.Add(@__ctrl1);
            System.Web.UI.ScriptReference @__ctrl2 = this.@__BuildControl__control10();
            @__ctrl.Add(@__ctrl2);
            System.Web.UI.ScriptReference @__ctrl3 = this.@__BuildControl__control11();
            @__ctrl.Add(@__ctrl3);
            System.Web.UI.ScriptReference @__ctrl4 = this.@__BuildControl__control12();
            @__ctrl.Add(@__ctrl4);
            System.Web.UI.ScriptReference @__ctrl5 = this.@__BuildControl__control13();
            @__ctrl.Add(@__ctrl5);
            System.Web.UI.ScriptReference @__ctrl6 = this.@__BuildControl__control14();
            @__ctrl.Add(@__ctrl6);
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.ScriptManager @__BuildControlMainScriptManager() {
            global::System.Web.UI.ScriptManager @__ctrl;
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.ScriptManager)(@__serviceProvider.GetService(typeof(global::System.Web.UI.ScriptManager))));
            }
            else {
                @__ctrl = new global::System.Web.UI.ScriptManager();
            }
            // Stores the instance in the inherited field before the ID is assigned and the scripts
            // are filled in.
            this.MainScriptManager = @__ctrl;
            @__ctrl.ID = "MainScriptManager";
            // Fills the script list before the manager is added to the form, so all six references
            // are registered before the form continues building.
            this.@__BuildControl__control8(@__ctrl.Scripts);
            return @__ctrl;
        }
        
        /// <summary>
        /// BuildControlContentPlaceHolder Build Control
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ContentPlaceHolder @__BuildControlContentPlaceHolder() {
            global::System.Web.UI.WebControls.ContentPlaceHolder @__ctrl;
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.ContentPlaceHolder)(@__serviceProvider.GetService(typeof(global::System.Web.UI.WebControls.ContentPlaceHolder))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.ContentPlaceHolder();
            }
            // Stores the main placeholder in the inherited field so code-behind can reach it.
            this.ContentPlaceHolder = @__ctrl;
            @__ctrl.ID = "ContentPlaceHolder";
            if ((this.ContentTemplates != null)) {
                // The template is looked up under the key "ContentPlaceHolder", the same text as
                // the control's ID.
                this.__Template_ContentPlaceHolder = ((System.Web.UI.ITemplate)(this.ContentTemplates["ContentPlaceHolder"]));
            }
            if ((this.__Template_ContentPlaceHolder != null)) {
                this.InstantiateInContentPlaceHolder(@__ctrl, this.__Template_ContentPlaceHolder);
            }
            else {
                System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
                // Without a content template, the main region renders only whitespace.
                @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            }
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlDivMain() {
            // The div is constructed directly with the tag "div" and does not go through the
            // activator.
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.DivMain = @__ctrl;
            // Makes this master page the div's template control, the owner it reports for the
            // markup it contains.
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "DivMain";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "config");
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n            "));
            // The main placeholder sits inside DivMain, so content-page markup renders within this
            // div.
            System.Web.UI.WebControls.ContentPlaceHolder @__ctrl1 = this.@__BuildControlContentPlaceHolder();
            @__parser.AddParsedSubObject(@__ctrl1);
            // Appends the markup that follows the placeholder, read from the shared string
            // resource at offset 2457 with length 342. SetStringResourcePointer in
            // FrameworkInitialize has to run before this call.
            @__parser.AddParsedSubObject(this.CreateResourceBasedLiteralControl(2457, 342, true));
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control15(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n        "));
            // Whitespace literals on both sides of DivMain reproduce the markup's line breaks
            // around the div.
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl1 = this.@__BuildControlDivMain();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n    "));
        }
        
        /// <summary>
        /// BuildControlUpdatePanelMain Build Control
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.UpdatePanel @__BuildControlUpdatePanelMain() {
            global::System.Web.UI.UpdatePanel @__ctrl;
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.UpdatePanel)(@__serviceProvider.GetService(typeof(global::System.Web.UI.UpdatePanel))));
            }
            else {
                @__ctrl = new global::System.Web.UI.UpdatePanel();
            }
            // Stores the panel in the inherited field before its template and ID are set.
            this.UpdatePanelMain = @__ctrl;
            // Wraps the builder method in a CompiledTemplateBuilder. The panel therefore owns its
            // content as a template rather than as children added directly here.
            @__ctrl.ContentTemplate = ((System.Web.UI.ITemplate)(new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control15))));
            @__ctrl.ID = "UpdatePanelMain";
            return @__ctrl;
        }
        
        /// <summary>
        /// BuildControlMainForm Build Control
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlForm @__BuildControlMainForm() {
            global::System.Web.UI.HtmlControls.HtmlForm @__ctrl;
            System.IServiceProvider @__serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((@__serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.HtmlControls.HtmlForm)(@__serviceProvider.GetService(typeof(global::System.Web.UI.HtmlControls.HtmlForm))));
            }
            else {
                @__ctrl = new global::System.Web.UI.HtmlControls.HtmlForm();
            }
            // Stores the form in the inherited field so code-behind can reach it.
            this.MainForm = @__ctrl;
            @__ctrl.ID = "MainForm";
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            // The ScriptManager is added to the form before the UpdatePanel. An UpdatePanel needs
            // a ScriptManager that appears before it on the page.
            System.Web.UI.ScriptManager @__ctrl1 = this.@__BuildControlMainScriptManager();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            // The UpdatePanel follows the ScriptManager and holds the whole main content area.
            System.Web.UI.UpdatePanel @__ctrl2 = this.@__BuildControlUpdatePanelMain();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlTree(masterpages_empty_master @__ctrl) {
            // The master page itself is the root parent, so every literal and control below
            // becomes one of its direct children.
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // Literal with the XHTML doctype and the opening html tag. The head is added after it.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n<!DOCTYPE html PUBLIC \"-//W3C//DTD XHTML 1.0 Transitional//EN\" \"http://www.w3." +
                        "org/TR/xhtml1/DTD/xhtml1-transitional.dtd\">\r\n\r\n<html xmlns=\"http://www.w3.org/1999" +
                        "/xhtml\">\r\n"));
            // Builds the whole head subtree, including the head placeholder, before it is
            // attached.
            System.Web.UI.HtmlControls.HtmlHead @__ctrl1 = this.@__BuildControl__control2();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n<body>\r\n    "));
            // Builds the form with the ScriptManager and UpdatePanel between the body literals.
            System.Web.UI.HtmlControls.HtmlForm @__ctrl2 = this.@__BuildControlMainForm();
            @__parser.AddParsedSubObject(@__ctrl2);
            // Closes the body and html elements that the earlier literals opened.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n</body>\r\n</html>\r\n"));
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            // The base class initializes first; only then are the resource pointer set and the
            // tree built.
            base.FrameworkInitialize();
            // Points the page at the shared resource from offset 0. This must come before the
            // build, because the DivMain builder reads literals from it.
            this.SetStringResourcePointer(global::ASP.masterpages_empty_master.@__stringResource, 0);
            // Builds the full control tree with this page as the root.
            this.@__BuildControlTree(this);
        }
    }
}
