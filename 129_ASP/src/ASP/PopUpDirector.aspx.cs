/*
 * Builds the director popup page's control tree inside the PopUpMap2 master page. The first
 * instance fills static fields with a string resource and a list of file dependencies, which later
 * instances reuse. FrameworkInitialize points the page at that resource, builds the tree, attaches
 * the dependencies and turns on request validation. The ContentPlaceHolder template adds an
 * UpdatePanel and three buttons whose clicks go to handlers in the base page class. The
 * UpdatePanel's own template adds the popUpInfo div holding the mobile director control, which
 * Page_Load later fills through the page fields set here.
 */
#pragma warning disable 1591

namespace ASP {
    
    
    public class panels_computer_assistants_setdirector_popupdirector_aspx : global::Panels_Computer_Assistants_SetDirector_PopUpDirector, System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler {
        
        /// <summary>
        /// Guards the one-time filling of the two static fields below, so the resource is read and
        /// the dependency list wrapped only by the first constructed instance.
        /// </summary>
        private static bool @__initialized;
        
        private static object @__stringResource;
        
        private static object @__fileDependencies;
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public panels_computer_assistants_setdirector_popupdirector_aspx() {
            // Records the page's app-relative path, against which "~/" paths used by this page
            // resolve.
            this.AppRelativeVirtualPath = "~/Panels/Computer/Assistants/SetDirector/PopUpDirector.aspx";
            if ((global::ASP.panels_computer_assistants_setdirector_popupdirector_aspx.@__initialized == false)) {
                global::ASP.panels_computer_assistants_setdirector_popupdirector_aspx.@__stringResource = this.ReadStringResource();
                // Lists the markup and code files the page is built from, including its master
                // page and user controls; FrameworkInitialize attaches this list to every instance
                // through AddWrappedFileDependencies.
                global::ASP.panels_computer_assistants_setdirector_popupdirector_aspx.@__fileDependencies = this.GetWrappedFileDependencies(new string[] {
                        "~/mobile/UserControls/MobileMapPopupDirector.ascx.cs",
                        "~/UserControls/Button.ascx.cs",
                        "~/UserControls/Button.ascx",
                        "~/MasterPages/PopUpMap2.master",
                        "~/Panels/Computer/Assistants/SetDirector/PopUpDirector.aspx.cs",
                        "~/UserControls/BootstrapButton.ascx",
                        "~/Panels/Computer/Assistants/SetDirector/PopUpDirector.aspx",
                        "~/mobile/UserControls/MobileMapPopupDirector.ascx",
                        "~/MasterPages/PopUpMap2.master.cs",
                        "~/UserControls/BootstrapButton.ascx.cs"});
                global::ASP.panels_computer_assistants_setdirector_popupdirector_aspx.@__initialized = true;
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::Mobile_UserControls_MobileMapPopupDirector @__BuildControldirectorMobileMobile() {
            // When a WebObjectActivator service provider is set, it supplies the control;
            // otherwise the control is loaded from its .ascx file.
            global::System.IServiceProvider serviceProvider_00 = global::WebObjectActivatorStandIn.WebObjectActivator;
            global::Mobile_UserControls_MobileMapPopupDirector @__ctrl_00;
            if ((serviceProvider_00 != null)) {
                @__ctrl_00 = (global::Mobile_UserControls_MobileMapPopupDirector)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::Mobile_UserControls_MobileMapPopupDirector)));
            }
            else {
                @__ctrl_00 = (global::Mobile_UserControls_MobileMapPopupDirector)this.LoadControl("~/mobile/UserControls/MobileMapPopupDirector.ascx");
            }
            // Storing the instance in the page field is what lets Page_Load assign HbNode to
            // directorMobileMobile.
            this.directorMobileMobile = @__ctrl_00;
            // Ties the user control to this page so its lifecycle runs together with the page's.
            @__ctrl_00.InitializeAsUserControl(this.Page);
            @__ctrl_00.ID = "directorMobileMobile";
            return @__ctrl_00;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlpopUpInfo() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.popUpInfo = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "popUpInfo";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "ib_mobile_ButtonContainer w-100");
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            // The literal whitespace on either side of the child keeps the rendered HTML laid out
            // as in the markup.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            global::Mobile_UserControls_MobileMapPopupDirector @__ctrl2 = this.@__BuildControldirectorMobileMobile();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control2(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl2 = this.@__BuildControlpopUpInfo();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.UpdatePanel @__BuildControlUpdatePanel1() {
            global::System.IServiceProvider serviceProvider_00 = global::WebObjectActivatorStandIn.WebObjectActivator;
            global::System.Web.UI.UpdatePanel @__ctrl_00;
            if ((serviceProvider_00 != null)) {
                @__ctrl_00 = ((global::System.Web.UI.UpdatePanel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.UpdatePanel))));
            }
            else {
                @__ctrl_00 = new global::System.Web.UI.UpdatePanel();
            }
            this.UpdatePanel1 = @__ctrl_00;
            @__ctrl_00.TemplateControl = this;
            // popUpInfo and directorMobileMobile are built through this template rather than
            // directly, so their page fields are set only once the template is instantiated.
            @__ctrl_00.ContentTemplate = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control2));
            @__ctrl_00.ID = "UpdatePanel1";
            // Conditional mode refreshes this panel only when its own triggers fire or its Update
            // is called, not on every asynchronous postback.
            @__ctrl_00.UpdateMode = global::System.Web.UI.UpdatePanelUpdateMode.Conditional;
            return @__ctrl_00;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_button_ascx @__BuildControlButtonCfg() {
            global::System.IServiceProvider serviceProvider_00 = global::WebObjectActivatorStandIn.WebObjectActivator;
            global::ASP.usercontrols_button_ascx @__ctrl_00;
            if ((serviceProvider_00 != null)) {
                @__ctrl_00 = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                // Unlike the director control, the button is created with its constructor and not
                // through LoadControl.
                @__ctrl_00 = new global::ASP.usercontrols_button_ascx();
            }
            this.ButtonCfg = @__ctrl_00;
            @__ctrl_00.InitializeAsUserControl(this.Page);
            @__ctrl_00.ID = "ButtonCfg";
            // Symbol, SymbolColor and Color are passed to the button control as strings.
            @__ctrl_00.Symbol = "tmi-settings";
            @__ctrl_00.SymbolColor = "Blue";
            @__ctrl_00.Color = "4F5D65";
            // The tooltip comes from the global "Resource" file in the current culture;
            // Convert.ToString turns a missing entry (null) into an empty string.
            @__ctrl_00.Tooltip = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIGURATION"), global::System.Globalization.CultureInfo.CurrentCulture);
            // Clicking goes to ButtonCfgClicked, which sends the top frame to the configuration
            // page; Page_Load hides this button when the user lacks the edit right.
            @__ctrl_00.Click += new System.EventHandler(this.ButtonCfgClicked);
            return @__ctrl_00;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_button_ascx @__BuildControlButtonPresets() {
            global::System.IServiceProvider serviceProvider_00 = global::WebObjectActivatorStandIn.WebObjectActivator;
            global::ASP.usercontrols_button_ascx @__ctrl_00;
            if ((serviceProvider_00 != null)) {
                @__ctrl_00 = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl_00 = new global::ASP.usercontrols_button_ascx();
            }
            this.ButtonPresets = @__ctrl_00;
            @__ctrl_00.InitializeAsUserControl(this.Page);
            @__ctrl_00.ID = "ButtonPresets";
            @__ctrl_00.Symbol = "tmi-presets";
            @__ctrl_00.SymbolColor = "Blue";
            @__ctrl_00.Color = "4F5D65";
            // Same setup as the configuration button, with the presets symbol and tooltip, wired
            // to ButtonPresetsClicked.
            @__ctrl_00.Tooltip = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_PRESETS"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl_00.Click += new System.EventHandler(this.ButtonPresetsClicked);
            return @__ctrl_00;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_button_ascx @__BuildControlButtonMeteoData() {
            global::System.IServiceProvider serviceProvider_00 = global::WebObjectActivatorStandIn.WebObjectActivator;
            global::ASP.usercontrols_button_ascx @__ctrl_00;
            if ((serviceProvider_00 != null)) {
                @__ctrl_00 = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl_00 = new global::ASP.usercontrols_button_ascx();
            }
            this.ButtonMeteoData = @__ctrl_00;
            @__ctrl_00.InitializeAsUserControl(this.Page);
            @__ctrl_00.ID = "ButtonMeteoData";
            @__ctrl_00.Symbol = "tmi-chart-1";
            @__ctrl_00.SymbolColor = "Blue";
            @__ctrl_00.Color = "4F5D65";
            // The meteo button starts hidden, and Page_Load leaves it that way, although its click
            // handler is still wired.
            @__ctrl_00.Visible = false;
            @__ctrl_00.Tooltip = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_METEO_VALUES"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl_00.Click += new System.EventHandler(this.ButtonMeteoDataClicked);
            return @__ctrl_00;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlContent(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            global::System.Web.UI.UpdatePanel @__ctrl2 = this.@__BuildControlUpdatePanel1();
            @__parser.AddParsedSubObject(@__ctrl2);
            // The three buttons sit in absolutely positioned divs along the bottom edge, at left
            // offsets 0, 55 and 110 px.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n    <div style=\"position: absolute; bottom: 0px\">\r\n        "));
            global::ASP.usercontrols_button_ascx @__ctrl3 = this.@__BuildControlButtonCfg();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    </div>\r\n\r\n    <div style=\"position: absolute; bottom: 0px; left: 55px\">\r\n        "));
            global::ASP.usercontrols_button_ascx @__ctrl4 = this.@__BuildControlButtonPresets();
            @__parser.AddParsedSubObject(@__ctrl4);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    </div>\r\n    <div style=\"position: absolute; bottom: 0px; left: 110px\">\r\n        "));
            global::ASP.usercontrols_button_ascx @__ctrl5 = this.@__BuildControlButtonMeteoData();
            @__parser.AddParsedSubObject(@__ctrl5);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    </div>\r\n\r\n"));
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlTree(global::ASP.panels_computer_assistants_setdirector_popupdirector_aspx @__ctrl) {
            // The master page has to be set at this point, before content templates are added,
            // because ASP.NET does not accept a master page change after PreInit.
            @__ctrl.MasterPageFile = "~/MasterPages/PopUpMap2.master";
            // Culture is set up before the content template is registered; the buttons in that
            // template read their tooltips with CurrentCulture.
            this.InitializeCulture();
            // The key "ContentPlaceHolder" must match a placeholder ID in PopUpMap2.master, or the
            // content cannot be placed.
            this.AddContentTemplate("ContentPlaceHolder", new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControlContent)));
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            // Uses the string resource cached by the first instance's constructor.
            this.SetStringResourcePointer(global::ASP.panels_computer_assistants_setdirector_popupdirector_aspx.@__stringResource, 0);
            // Passing this page as the root puts the master page file and content template on this
            // instance.
            this.@__BuildControlTree(this);
            this.AddWrappedFileDependencies(global::ASP.panels_computer_assistants_setdirector_popupdirector_aspx.@__fileDependencies);
            // Turns on request validation, so query string, form and cookie values are checked as
            // the page reads them, including the "path" value read by Page_Load.
            this.Request.ValidateInput();
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public override int GetTypeHashCode() {
            // A fixed hash code identifies this page type; ASP.NET uses it in view state handling,
            // so it must not differ between requests.
            return -76081649;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public override void ProcessRequest(global::System.Web.HttpContext context) {
            // Hands the request to the base Page pipeline, which runs FrameworkInitialize and the
            // page lifecycle.
            base.ProcessRequest(context);
        }
    }
}

#pragma warning restore 1591
