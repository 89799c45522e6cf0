/*
 * Builds the control tree of ~/mobile/ShowMedia.aspx on top of Panels_Mobile_ShowMedia.
 * FrameworkInitialize attaches the page to the Mobile master page and registers a template for the
 * master's "ContentPlaceHolder". When that template runs, it creates two UpdatePanels. Their own
 * templates hold the two hidden fields, the menu placeholder inside a title-bar div, and the
 * iframe. Each named control is stored in the matching protected field of the base class as it is
 * created, which is how the page code reaches it. The string resource and file dependencies are
 * read once into static fields and shared by later instances.
 */
#pragma warning disable 1591

namespace ASP {
    
    
    /// <summary>
    /// mobile_showmedia_aspx
    /// </summary>
    [global::System.Runtime.CompilerServices.CompilerGlobalScopeAttribute()]
    public class mobile_showmedia_aspx : global::Panels_Mobile_ShowMedia, global::System.Web.IHttpHandler {
        
        /// <summary>
        /// Set after the two static fields below are filled; the constructor checks it before
        /// reading them.
        /// </summary>
        private static bool @__initialized;
        
        /// <summary>
        /// The page's string resource, passed to SetStringResourcePointer for every instance.
        /// </summary>
        private static object @__stringResource;
        
        private static object @__fileDependencies;
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public mobile_showmedia_aspx() {
            string[] dependencies;
            this.AppRelativeVirtualPath = "~/mobile/ShowMedia.aspx";
            if ((global::ASP.mobile_showmedia_aspx.@__initialized == false)) {
                global::ASP.mobile_showmedia_aspx.@__stringResource = this.ReadStringResource();
                // There are six entries: the page, its master page and the Button user control,
                // each with its code file.
                dependencies = new string[6];
                dependencies[0] = "~/mobile/ShowMedia.aspx";
                dependencies[1] = "~/mobile/ShowMedia.aspx.cs";
                dependencies[2] = "~/MasterPages/Mobile.master";
                dependencies[3] = "~/MasterPages/Mobile.master.cs";
                dependencies[4] = "~/UserControls/Button.ascx";
                dependencies[5] = "~/UserControls/Button.ascx.cs";
                global::ASP.mobile_showmedia_aspx.@__fileDependencies = this.GetWrappedFileDependencies(dependencies);
                global::ASP.mobile_showmedia_aspx.@__initialized = true;
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.HiddenField @__BuildControlHiddenFieldLoadingTime() {
            global::System.Web.UI.WebControls.HiddenField @__ctrl;
            // When the activator is non-null the control is resolved through it; otherwise it is
            // constructed directly. Every named control below follows the same pattern.
            global::System.IServiceProvider service = (global::System.IServiceProvider)global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((service == null)) {
                @__ctrl = new global::System.Web.UI.WebControls.HiddenField();
            }
            else {
                @__ctrl = ((global::System.Web.UI.WebControls.HiddenField)(service.GetService(typeof(global::System.Web.UI.WebControls.HiddenField))));
            }
            // Assigning the field here is what lets page code use HiddenFieldLoadingTime once the
            // enclosing template has run.
            this.HiddenFieldLoadingTime = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "HiddenFieldLoadingTime";
            // Static mode keeps the client id equal to the ID, "HiddenFieldLoadingTime", instead
            // of prefixing it with the ids of the master and content containers.
            @__ctrl.ClientIDMode = System.Web.UI.ClientIDMode.Static;
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.HiddenField @__BuildControlHiddenFieldSelectedMenuId() {
            global::System.Web.UI.WebControls.HiddenField @__ctrl;
            global::System.IServiceProvider service = (global::System.IServiceProvider)global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((service == null)) {
                @__ctrl = new global::System.Web.UI.WebControls.HiddenField();
            }
            else {
                @__ctrl = ((global::System.Web.UI.WebControls.HiddenField)(service.GetService(typeof(global::System.Web.UI.WebControls.HiddenField))));
            }
            // Even with view state off, this field's posted value is restored on postback through
            // the form data, which InitMediaTubes relies on to keep the selection.
            this.HiddenFieldSelectedMenuId = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "HiddenFieldSelectedMenuId";
            @__ctrl.ClientIDMode = System.Web.UI.ClientIDMode.Static;
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.PlaceHolder @__BuildControlPlaceHolderMenus() {
            global::System.Web.UI.WebControls.PlaceHolder @__ctrl;
            global::System.IServiceProvider service = (global::System.IServiceProvider)global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((service == null)) {
                @__ctrl = new global::System.Web.UI.WebControls.PlaceHolder();
            }
            else {
                @__ctrl = ((global::System.Web.UI.WebControls.PlaceHolder)(service.GetService(typeof(global::System.Web.UI.WebControls.PlaceHolder))));
            }
            // A PlaceHolder renders only its children, so the menu divs that page code adds here
            // appear directly inside the title-bar div.
            this.PlaceHolderMenus = @__ctrl;
            @__ctrl.ID = "PlaceHolderMenus";
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControl__control3() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            
            // This plain div has no ID and no field, so page code can reach it only through its
            // parent.
            @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            
            @__ctrl.TemplateControl = this;
            
            @__ctrl.Attributes.Add("class", "ib_mobile_TitleBar");
            
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            
            // Literal controls reproduce the markup's whitespace between elements.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            
            global::System.Web.UI.WebControls.PlaceHolder @__ctrl1 = this.@__BuildControlPlaceHolderMenus();
            
            @__parser.AddParsedSubObject(@__ctrl1);
            
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            
            return @__ctrl;
        }
        
        /// <summary>
        /// Content of UpdatePanelMain: the two hidden fields, then the title bar holding the menu
        /// placeholder, in markup order.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control2(global::System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n        "));
            
            global::System.Web.UI.WebControls.HiddenField @__ctrl1 = this.@__BuildControlHiddenFieldLoadingTime();
            
            @__parser.AddParsedSubObject(@__ctrl1);
            
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            
            global::System.Web.UI.WebControls.HiddenField @__ctrl2 = this.@__BuildControlHiddenFieldSelectedMenuId();
            
            @__parser.AddParsedSubObject(@__ctrl2);
            
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n        "));
            
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl3 = this.@__BuildControl__control3();
            
            @__parser.AddParsedSubObject(@__ctrl3);
            
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.UpdatePanel @__BuildControlUpdatePanelMain() {
            global::System.Web.UI.UpdatePanel @__ctrl;
            global::System.IServiceProvider service = (global::System.IServiceProvider)global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((service == null)) {
                @__ctrl = new global::System.Web.UI.UpdatePanel();
            }
            else {
                @__ctrl = ((global::System.Web.UI.UpdatePanel)(service.GetService(typeof(global::System.Web.UI.UpdatePanel))));
            }
            this.UpdatePanelMain = @__ctrl;
            @__ctrl.TemplateControl = this;
            // The template is not run here. The UpdatePanel calls __BuildControl__control2 when it
            // instantiates its content, so the hidden fields and placeholder exist only after
            // that.
            @__ctrl.ContentTemplate = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control2));
            @__ctrl.ID = "UpdatePanelMain";
            @__ctrl.ClientIDMode = System.Web.UI.ClientIDMode.Static;
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlIframe @__BuildControlIFrame() {
            global::System.Web.UI.HtmlControls.HtmlIframe @__ctrl;
            global::System.IServiceProvider service = (global::System.IServiceProvider)global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((service == null)) {
                @__ctrl = new global::System.Web.UI.HtmlControls.HtmlIframe();
            }
            else {
                @__ctrl = ((global::System.Web.UI.HtmlControls.HtmlIframe)(service.GetService(typeof(global::System.Web.UI.HtmlControls.HtmlIframe))));
            }
            this.IFrame = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "IFrame";
            @__ctrl.ClientIDMode = System.Web.UI.ClientIDMode.Static;
            
            // These attributes are written as given into the rendered iframe tag. The src is set
            // later by page code for the selected media tube.
            @__ctrl.Attributes.Add("class", "ib_mobile_mainIframe");
            
            @__ctrl.Attributes.Add("scrolling", "yes");
            
            @__ctrl.Attributes.Add("frameborder", "0");
            
            @__ctrl.Attributes.Add("allowtransparency", "true");
            
            return @__ctrl;
        }
        
        /// <summary>
        /// Content of UpdatePanelContent: a container div wrapping the iframe.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control4(global::System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        <div class=\"ib_mobile_mainContentContainer ib_mobile_mainIframeContainer" +
                    "\">\r\n            "));
            
            global::System.Web.UI.HtmlControls.HtmlIframe @__ctrl1 = this.@__BuildControlIFrame();
            
            @__parser.AddParsedSubObject(@__ctrl1);
            
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        </div>\r\n    "));
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.UpdatePanel @__BuildControlUpdatePanelContent() {
            global::System.Web.UI.UpdatePanel @__ctrl;
            global::System.IServiceProvider service = (global::System.IServiceProvider)global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((service == null)) {
                @__ctrl = new global::System.Web.UI.UpdatePanel();
            }
            else {
                @__ctrl = ((global::System.Web.UI.UpdatePanel)(service.GetService(typeof(global::System.Web.UI.UpdatePanel))));
            }
            this.UpdatePanelContent = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ContentTemplate = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control4));
            @__ctrl.ID = "UpdatePanelContent";
            @__ctrl.ClientIDMode = System.Web.UI.ClientIDMode.Static;
            // In Conditional mode this panel, and so the iframe, is re-rendered in a partial
            // postback only when its own triggers or child controls cause it, or Update is called.
            // It is not re-rendered on every asynchronous postback of UpdatePanelMain.
            @__ctrl.UpdateMode = System.Web.UI.UpdatePanelUpdateMode.Conditional;
            return @__ctrl;
        }
        
        /// <summary>
        /// Template for the master's ContentPlaceHolder; it places UpdatePanelMain before
        /// UpdatePanelContent.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlContent(global::System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            
            global::System.Web.UI.UpdatePanel @__ctrl1 = this.@__BuildControlUpdatePanelMain();
            
            @__parser.AddParsedSubObject(@__ctrl1);
            
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                                      \r\n    "));
            
            global::System.Web.UI.UpdatePanel @__ctrl2 = this.@__BuildControlUpdatePanelContent();
            
            @__parser.AddParsedSubObject(@__ctrl2);
            
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n"));
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlTree(global::ASP.mobile_showmedia_aspx @__ctrl) {
            // With view state off, controls added at run time, such as the menu divs, are not
            // restored on postback and must be re-created on every request.
            @__ctrl.EnableViewState = false;
            // The master page must be chosen before PreInit ends; setting it inside
            // FrameworkInitialize meets that.
            @__ctrl.MasterPageFile = "~/MasterPages/Mobile.master";
            this.InitializeCulture();
            // The key must match the ID of a ContentPlaceHolder in Mobile.master, which
            // instantiates this template at that spot.
            this.AddContentTemplate("ContentPlaceHolder", new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControlContent)));
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            // This points the page at the cached string resource before __BuildControlTree creates
            // any literals.
            this.SetStringResourcePointer(global::ASP.mobile_showmedia_aspx.@__stringResource, 0);
            this.@__BuildControlTree(this);
            this.AddWrappedFileDependencies(global::ASP.mobile_showmedia_aspx.@__fileDependencies);
            // Enables request validation, so the posted hidden field values and the query string
            // are checked when first read.
            this.Request.ValidateInput();
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public override int GetTypeHashCode() {
            return 1071832344;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public override void ProcessRequest(global::System.Web.HttpContext context) {
            base.ProcessRequest(context);
        }
    }
}
#pragma warning restore 1591
