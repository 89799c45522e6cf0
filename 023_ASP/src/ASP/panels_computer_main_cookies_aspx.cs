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
    
    
    public class panels_computer_main_cookies_aspx : global::Panels_Computer_Main_Cookies, System.Web.IHttpHandler {
        
        private static bool @__initialized;
        
        private static object @__stringResource;
        
        private static object @__fileDependencies;
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public panels_computer_main_cookies_aspx() {
            string[] dependencies;
            this.AppRelativeVirtualPath = "~/Panels/Computer/Main/Cookies.aspx";
            // The string resource and dependency list are static, so only the first instance of
            // this page type reads them. Later instances reuse them.
            if ((global::ASP.panels_computer_main_cookies_aspx.@__initialized == false)) {
                global::ASP.panels_computer_main_cookies_aspx.@__stringResource = this.ReadStringResource();
                // Editing either file, the page or the shared Language.resx, invalidates this
                // compiled page.
                dependencies = new string[2];
                dependencies[0] = "/ChallengerNET/Panels/Computer/Main/Cookies.aspx";
                dependencies[1] = "/ChallengerNET/App_GlobalResources/Language.resx";
                global::ASP.panels_computer_main_cookies_aspx.@__fileDependencies = this.GetWrappedFileDependencies(dependencies);
                global::ASP.panels_computer_main_cookies_aspx.@__initialized = true;
            }
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private System.Web.UI.HtmlControls.HtmlTitle @__BuildControl__control14() {
            System.Web.UI.HtmlControls.HtmlTitle @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlTitle();
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // Fixed title text; it is not looked up in Language.resx.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("EPOS - Cookies"));
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private System.Web.UI.HtmlControls.HtmlHead @__BuildControl__control1() {
            System.Web.UI.HtmlControls.HtmlHead @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlHead("head");
            System.Web.UI.HtmlControls.HtmlTitle @__ctrl1;
            @__ctrl1 = this.@__BuildControl__control14();
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(@__ctrl1);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControl__control17() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("span");
            // Assigning the field lets Page_Load add cookie lines to this span. They follow the
            // empty literal added below.
            this.CookiesAspNet = @__ctrl;
            @__ctrl.ID = "CookiesAspNet";
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControl__control18() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("span");
            // This span holds only resource markup; Page_Load never writes to it.
            this.CookiesJavascript = @__ctrl;
            @__ctrl.ID = "CookiesJavascript";
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // Markup taken from the string resource: 742 characters starting at 3821, so it ends
            // before 4563. The last argument marks the chunk as ASCII-only.
            @__parser.AddParsedSubObject(this.CreateResourceBasedLiteralControl(3821, 742, true));
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private System.Web.UI.HtmlControls.HtmlForm @__BuildControl__control2() {
            System.Web.UI.HtmlControls.HtmlForm @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlForm();
            this.form1 = @__ctrl;
            @__ctrl.ID = "form1";
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // Whitespace literals keep the source line breaks. CookiesAspNet renders before
            // CookiesJavascript.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl1;
            @__ctrl1 = this.@__BuildControl__control17();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl2;
            @__ctrl2 = this.@__BuildControl__control18();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void @__BuildControlTree(panels_computer_main_cookies_aspx @__ctrl) {
            // Culture is set before any control is built, so culture-dependent values in the tree
            // use the request's culture.
            this.InitializeCulture();
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // Child order here is render order: head, then form, with the literal line breaks kept
            // between them.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n"));
            System.Web.UI.HtmlControls.HtmlHead @__ctrl1;
            @__ctrl1 = this.@__BuildControl__control1();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            System.Web.UI.HtmlControls.HtmlForm @__ctrl2;
            @__ctrl2 = this.@__BuildControl__control2();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    \r\n"));
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            // Must run before the tree is built, because the resource-based literals below read
            // their text from this resource, starting at offset 0.
            this.SetStringResourcePointer(global::ASP.panels_computer_main_cookies_aspx.@__stringResource, 0);
            @__BuildControlTree(this);
            // Registered on every instance, using the list built once in the constructor.
            this.AddWrappedFileDependencies(global::ASP.panels_computer_main_cookies_aspx.@__fileDependencies);
            // Turns on request validation, which runs lazily when a collection is first read.
            // Reading Request.Cookies in Page_Load then throws HttpRequestValidationException if
            // any cookie holds markup-like text, before any line is listed.
            this.Request.ValidateInput();
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public override int GetTypeHashCode() {
            // Fixed per page type and used in view state validation. Changing it makes view state
            // posted by earlier renderings of this page fail to validate.
            return -575524971;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public override void ProcessRequest(global::System.Web.HttpContext context) {
            base.ProcessRequest(context);
        }
    }
}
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
    
    
    public class panels_computer_main_splashscreen_aspx : global::Panels_Computer_Main_SplashScreen, System.Web.IHttpHandler {
        
        private static bool @__initialized;
        
        private static object @__stringResource;
        
        private static object @__fileDependencies;
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public panels_computer_main_splashscreen_aspx() {
            string[] dependencies;
            this.AppRelativeVirtualPath = "~/Panels/Computer/Main/SplashScreen.aspx";
            // Only the first instance fills the static resource and dependency list.
            if ((global::ASP.panels_computer_main_splashscreen_aspx.@__initialized == false)) {
                global::ASP.panels_computer_main_splashscreen_aspx.@__stringResource = this.ReadStringResource();
                dependencies = new string[2];
                dependencies[0] = "/ChallengerNET/Panels/Computer/Main/SplashScreen.aspx";
                dependencies[1] = "/ChallengerNET/App_GlobalResources/Language.resx";
                global::ASP.panels_computer_main_splashscreen_aspx.@__fileDependencies = this.GetWrappedFileDependencies(dependencies);
                global::ASP.panels_computer_main_splashscreen_aspx.@__initialized = true;
            }
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private System.Web.UI.HtmlControls.HtmlTitle @__BuildControl__control13() {
            // The title is created empty, so the page renders an empty title unless Page.Title is
            // set.
            System.Web.UI.HtmlControls.HtmlTitle @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlTitle();
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private System.Web.UI.HtmlControls.HtmlHead @__BuildControl__control1() {
            System.Web.UI.HtmlControls.HtmlHead @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlHead("head");
            System.Web.UI.HtmlControls.HtmlTitle @__ctrl1;
            @__ctrl1 = this.@__BuildControl__control13();
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(@__ctrl1);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void @__BuildControlTree(panels_computer_main_splashscreen_aspx @__ctrl) {
            this.InitializeCulture();
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
            System.Web.UI.HtmlControls.HtmlHead @__ctrl1;
            @__ctrl1 = this.@__BuildControl__control1();
            @__parser.AddParsedSubObject(@__ctrl1);
            // The remaining markup after the head: 256 characters of the string resource from
            // offset 3565, ending before 3821.
            @__parser.AddParsedSubObject(this.CreateResourceBasedLiteralControl(3565, 256, true));
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            // Set before the tree is built because the body literal reads from this resource.
            this.SetStringResourcePointer(global::ASP.panels_computer_main_splashscreen_aspx.@__stringResource, 0);
            @__BuildControlTree(this);
            this.AddWrappedFileDependencies(global::ASP.panels_computer_main_splashscreen_aspx.@__fileDependencies);
            this.Request.ValidateInput();
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public override int GetTypeHashCode() {
            return -1931334643;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public override void ProcessRequest(global::System.Web.HttpContext context) {
            base.ProcessRequest(context);
        }
    }
}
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
    
    
    public class panels_computer_main_popupunlicensed_aspx : global::Panels_Computer_Main_PopUpUnlicensed, System.Web.IHttpHandler {
        
        private static bool @__initialized;
        
        private static object @__stringResource;
        
        private static object @__fileDependencies;
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public panels_computer_main_popupunlicensed_aspx() {
            string[] dependencies;
            this.AppRelativeVirtualPath = "~/Panels/Computer/Main/PopUpUnlicensed.aspx";
            if ((global::ASP.panels_computer_main_popupunlicensed_aspx.@__initialized == false)) {
                global::ASP.panels_computer_main_popupunlicensed_aspx.@__stringResource = this.ReadStringResource();
                // Six dependencies: the page, four .ascx files and Language.resx. Editing any of
                // them invalidates the compiled page.
                dependencies = new string[6];
                dependencies[0] = "/ChallengerNET/Panels/Computer/Main/PopUpUnlicensed.aspx";
                dependencies[1] = "/ChallengerNET/Panels/Computer/Main/BuyLicense.ascx";
                dependencies[2] = "/ChallengerNET/Panels/Computer/Main/BuyServer.ascx";
                dependencies[3] = "/ChallengerNET/Panels/Computer/Main/ButtonSearchIntegrator.ascx";
                dependencies[4] = "/ChallengerNET/Panels/Computer/Main/ButtonClose.ascx";
                dependencies[5] = "/ChallengerNET/App_GlobalResources/Language.resx";
                global::ASP.panels_computer_main_popupunlicensed_aspx.@__fileDependencies = this.GetWrappedFileDependencies(dependencies);
                global::ASP.panels_computer_main_popupunlicensed_aspx.@__initialized = true;
            }
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void @__BuildControl__control3(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // Content1 is markup only: the first 547 characters of the string resource.
            @__parser.AddParsedSubObject(this.CreateResourceBasedLiteralControl(0, 547, true));
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void @__BuildControl__control12(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // Content2 renders only two line breaks.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n"));
        }
        
        /// <summary>
        /// Builds the buy-licence button. The buy-server and find-integrator buttons follow the
        /// same steps.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private global::ASP.usercontrols_button_ascx @__BuildControl__control22() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            @__ctrl = new global::ASP.usercontrols_button_ascx();
            this.ButtonBuyLicense = @__ctrl;
            // The button is initialised against this page before its ID and properties are set, so
            // its own control tree exists when they are applied.
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonBuyLicense";
            @__ctrl.Text = "Buy challenger";
            @__ctrl.Width = 120;
            @__ctrl.Color = "#FF9900";
            // A click posts back and runs the page's handler. All three purchase buttons share
            // width 120 and colour #FF9900.
            @__ctrl.Click += new System.EventHandler(this.ButtonBuyLicenseClicked);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private global::ASP.usercontrols_button_ascx @__BuildControl__control23() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            @__ctrl = new global::ASP.usercontrols_button_ascx();
            this.ButtonBuyServer = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonBuyServer";
            @__ctrl.Text = "Buy/register server";
            @__ctrl.Width = 120;
            @__ctrl.Color = "#FF9900";
            @__ctrl.Click += new System.EventHandler(this.ButtonBuyServerClicked);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private global::ASP.usercontrols_button_ascx @__BuildControl__control24() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            @__ctrl = new global::ASP.usercontrols_button_ascx();
            this.ButtonSearchIntegrator = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonSearchIntegrator";
            @__ctrl.Text = "Find integrator";
            @__ctrl.Width = 120;
            @__ctrl.Color = "#FF9900";
            @__ctrl.Click += new System.EventHandler(this.ButtonSearchIntegratorClicked);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private global::ASP.usercontrols_button_ascx @__BuildControl__control20() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            @__ctrl = new global::ASP.usercontrols_button_ascx();
            this.ButtonClose = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonClose";
            @__ctrl.Color = "#C0C0C0";
            @__ctrl.Width = 105;
            @__ctrl.Height = 30;
            @__ctrl.Text = "Close page";
            // The script closes the window and returns false, which cancels the postback. The
            // server never sees this click, and no Click handler is attached.
            @__ctrl.OnClientClick = "window.close(); return false;";
            @__ctrl.Tooltip = "Close this page";
            // Page validators do not block this button.
            @__ctrl.CausesValidation = false;
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the close cell, with its button between two line-break literals.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControl__control19() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("TD");
            this.DivClose = @__ctrl;
            // The cell is built inside a content template rather than the page's own tree, so it
            // is tied to this page explicitly as its template control.
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "DivClose";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "dxrControl-sys");
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n"));
            global::ASP.usercontrols_button_ascx @__ctrl1;
            @__ctrl1 = this.@__BuildControl__control20();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void @__BuildControl__control13(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // The markup chunks are contiguous in the string resource: 547+1337=1884,
            // 1884+659=2543, 2543+576=3119 and 3119+446=3565. Only the last one is flagged
            // ASCII-only.
            @__parser.AddParsedSubObject(this.CreateResourceBasedLiteralControl(547, 1337, false));
            global::ASP.usercontrols_button_ascx @__ctrl1;
            @__ctrl1 = this.@__BuildControl__control22();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(this.CreateResourceBasedLiteralControl(1884, 659, false));
            global::ASP.usercontrols_button_ascx @__ctrl2;
            @__ctrl2 = this.@__BuildControl__control23();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(this.CreateResourceBasedLiteralControl(2543, 576, false));
            global::ASP.usercontrols_button_ascx @__ctrl3;
            @__ctrl3 = this.@__BuildControl__control24();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(this.CreateResourceBasedLiteralControl(3119, 446, true));
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl4;
            @__ctrl4 = this.@__BuildControl__control19();
            @__parser.AddParsedSubObject(@__ctrl4);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void @__BuildControlTree(panels_computer_main_popupunlicensed_aspx @__ctrl) {
            // The master page is set before the content templates are registered. Each name passed
            // to AddContentTemplate must match a ContentPlaceHolder ID in Main.Master, or loading
            // the master fails.
            @__ctrl.MasterPageFile = "~/Panels/Computer/Main/Main.Master";
            this.InitializeCulture();
            this.AddContentTemplate("Content1", new System.Web.UI.CompiledTemplateBuilder(this.@__BuildControl__control3));
            this.AddContentTemplate("Content2", new System.Web.UI.CompiledTemplateBuilder(this.@__BuildControl__control12));
            this.AddContentTemplate("Content3", new System.Web.UI.CompiledTemplateBuilder(this.@__BuildControl__control13));
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    \r\n"));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n"));
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            this.SetStringResourcePointer(global::ASP.panels_computer_main_popupunlicensed_aspx.@__stringResource, 0);
            @__BuildControlTree(this);
            this.AddWrappedFileDependencies(global::ASP.panels_computer_main_popupunlicensed_aspx.@__fileDependencies);
            this.Request.ValidateInput();
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public override int GetTypeHashCode() {
            return -1902622848;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public override void ProcessRequest(global::System.Web.HttpContext context) {
            base.ProcessRequest(context);
        }
    }
}
