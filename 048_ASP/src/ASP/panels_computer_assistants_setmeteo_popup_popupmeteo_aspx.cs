/*
 * Builds the meteo pop-up page's control tree on top of the
 * Panels_Computer_Assistants_SetMeteo_PopUpMeteo code-behind and serves it as an HTTP handler.
 * FrameworkInitialize calls __BuildControlTree, which selects the PopUpMap2 master page and
 * registers __BuildControlContent for its ContentPlaceHolder. That content holds the UpdatePanel
 * and three buttons, and the panel's own template builds the popUpInfo div around MeteoMobile.
 * Each builder stores its control in the matching code-behind field and wires clicks to
 * code-behind handlers. The list of files the page depends on is wrapped once per type and kept in
 * static fields shared by all instances.
 */
#pragma warning disable 1591

namespace ASP {
    
    
    /// <summary>
    /// panels_computer_assistants_setmeteo_popup_popupmeteo_aspx class.
    /// </summary>
    /// <remarks>
    /// Auto-generated class.
    /// </remarks>
    public class panels_computer_assistants_setmeteo_popup_popupmeteo_aspx : global::Panels_Computer_Assistants_SetMeteo_PopUpMeteo, System.Web.IHttpHandler {
        
        /// <summary>
        /// Set once the first instance has stored the wrapped dependency list, so later instances
        /// skip building it again.
        /// </summary>
        private static bool @__initialized;
        
        /// <summary>
        /// Wrapped dependency list shared by every instance of this page type and attached to each
        /// request in FrameworkInitialize.
        /// </summary>
        private static object @__fileDependencies;
        
        /// <summary>
        /// Initialize method.
        /// </summary>
        /// <remarks>
        /// Auto-generated method.
        /// </remarks>
        [System.Diagnostics.DebuggerNonUserCode()]
        public panels_computer_assistants_setmeteo_popup_popupmeteo_aspx() {
            this.AppRelativeVirtualPath = "~/Panels/Computer/Assistants/SetMeteo/PopUp/PopUpMeteo.aspx";
            // Only an instance that finds the flag false builds the list; the flag is set after
            // the static field is filled.
            if ((global::ASP.panels_computer_assistants_setmeteo_popup_popupmeteo_aspx.__initialized == false)) {
                string[] fileDependencies = new string[] {
                        "~/UserControls/AnimatedListElements.ascx",
                        "~/MasterPages/PopUpMap2.master",
                        "~/UserControls/Button.ascx",
                        "~/UserControls/AnimatedListElement.ascx.cs",
                        "~/Panels/Computer/Assistants/SetMeteo/MeteoGraph.ascx.cs",
                        "~/UserControls/BootstrapButton.ascx",
                        "~/MasterPages/PopUpMap2.master.cs",
                        "~/Panels/Computer/Assistants/SetMeteo/MeteoGraph.ascx",
                        "~/UserControls/GraphControl.ascx.cs",
                        "~/mobile/UserControls/MobileMapPopupMeteo.ascx.cs",
                        "~/UserControls/AnimatedListElement.ascx",
                        "~/mobile/UserControls/MobileMapPopupMeteo.ascx",
                        "~/UserControls/Button.ascx.cs",
                        "~/UserControls/AnimatedListElements.ascx.cs",
                        "~/UserControls/BootstrapButton.ascx.cs",
                        "~/UserControls/GraphControl.ascx",
                        "~/Panels/Computer/Assistants/SetMeteo/PopUp/PopUpMeteo.aspx.cs",
                        "~/Panels/Computer/Assistants/SetMeteo/PopUp/PopUpMeteo.aspx"};
                // Stored in wrapped form because FrameworkInitialize passes it to
                // AddWrappedFileDependencies.
                global::ASP.panels_computer_assistants_setmeteo_popup_popupmeteo_aspx.__fileDependencies = this.GetWrappedFileDependencies(fileDependencies);
                global::ASP.panels_computer_assistants_setmeteo_popup_popupmeteo_aspx.__initialized = true;
            }
        }
        
        /// <summary>
        /// Creates MeteoMobile, taken from WebObjectActivator when one is set and otherwise
        /// constructed directly, and stores it in the field that Page_Init gives the meteo node to.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::ASP.mobile_usercontrols_mobilemappopupmeteo_ascx __BuildControlMeteoMobile() {
            global::ASP.mobile_usercontrols_mobilemappopupmeteo_ascx @__ctrl;
            if (global::WebObjectActivatorStandIn.WebObjectActivator != null) {
                @__ctrl = ((global::ASP.mobile_usercontrols_mobilemappopupmeteo_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.mobile_usercontrols_mobilemappopupmeteo_ascx))));
            }
            else {
                @__ctrl = new global::ASP.mobile_usercontrols_mobilemappopupmeteo_ascx();
            }
            this.MeteoMobile = @__ctrl;
            // Binds the user control to this page before its ID is assigned.
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "MeteoMobile";
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the popUpInfo div. Its class and style are fixed here, while Page_Init adds its
        /// data attributes later. MeteoMobile is its only server child, with whitespace literals
        /// around it.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlpopUpInfo() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.popUpInfo = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "popUpInfo";
            // Page_Init's startup script selects elements with the ib_mobile_ButtonContainer class
            // to fade them in, so renaming this class breaks that animation.
            @__ctrl.Attributes.Add("class", "ib_mobile_ButtonContainer w-100");
            @__ctrl.Attributes.Add("style", "min-height: 420px;overflow: hidden");
            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(" \r\n            "));
            global::ASP.mobile_usercontrols_mobilemappopupmeteo_ascx __ctrl1 = this.__BuildControlMeteoMobile();
            __parser.AddParsedSubObject(__ctrl1);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Fills the UpdatePanel's content template with whitespace, the popUpInfo div and more
        /// whitespace. It runs only when the panel instantiates its template, so popUpInfo and
        /// MeteoMobile are assigned at that point and not earlier.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control2(global::System.Web.UI.Control __ctrl) {
            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            \r\n             \r\n\r\n            "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl __ctrl1 = this.__BuildControlpopUpInfo();
            __parser.AddParsedSubObject(__ctrl1);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        "));
        }
        
        /// <summary>
        /// Creates UpdatePanel1, supplied by WebObjectActivator when one is set. It is given
        /// __BuildControl__control2 as a deferred content template instead of building its children
        /// immediately.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.UpdatePanel __BuildControlUpdatePanel1() {
            global::System.Web.UI.UpdatePanel @__ctrl;
            if (global::WebObjectActivatorStandIn.WebObjectActivator != null) {
                @__ctrl = ((global::System.Web.UI.UpdatePanel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.UpdatePanel))));
            }
            else {
                @__ctrl = new global::System.Web.UI.UpdatePanel();
            }
            this.UpdatePanel1 = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ContentTemplate = new global::System.Web.UI.CompiledTemplateBuilder(new global::System.Web.UI.BuildTemplateMethod(this.__BuildControl__control2));
            @__ctrl.ID = "UpdatePanel1";
            // In Conditional mode an asynchronous postback re-renders the panel only when its own
            // triggers or children fire, or when Update is called, not on every partial postback.
            @__ctrl.UpdateMode = global::System.Web.UI.UpdatePanelUpdateMode.Conditional;
            return @__ctrl;
        }
        
        /// <summary>
        /// Configuration button. Page_Init hides it unless the user holds the SensorSettings_Edit
        /// right, and its clicks go to ButtonCfgClicked.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::ASP.usercontrols_button_ascx __BuildControlButtonCfg() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            if (global::WebObjectActivatorStandIn.WebObjectActivator != null) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            this.ButtonCfg = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonCfg";
            @__ctrl.Symbol = "tmi-settings";
            @__ctrl.SymbolColor = "Blue";
            @__ctrl.Color = "4F5D65";
            // The tooltip is read from the global Resource file under CONFIGURE and converted with
            // the current culture, so it follows the request's language.
            @__ctrl.Tooltip = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIGURE"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Click += new global::System.EventHandler(this.ButtonCfgClicked);
            return @__ctrl;
        }
        
        /// <summary>
        /// Data button with a fixed width of 50 and no colour settings. Its clicks go to
        /// ButtonDataClicked.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::ASP.usercontrols_button_ascx __BuildControlButtonData() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            if (global::WebObjectActivatorStandIn.WebObjectActivator != null) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            this.ButtonData = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonData";
            @__ctrl.Width = 50;
            @__ctrl.Symbol = "tmi-chart-1";
            @__ctrl.Tooltip = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_METEO_BUTTON_SHOW_DATA"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Click += new global::System.EventHandler(this.ButtonDataClicked);
            return @__ctrl;
        }
        
        /// <summary>
        /// Location button. Page_Init hides it when the meteo node has no current position, and its
        /// clicks go to ButtonGpsClicked.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::ASP.usercontrols_button_ascx __BuildControlButtonGps() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            if (global::WebObjectActivatorStandIn.WebObjectActivator != null) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            this.ButtonGps = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonGps";
            @__ctrl.Symbol = "tmi-location2";
            @__ctrl.SymbolColor = "Green";
            @__ctrl.Color = "4F5D65";
            @__ctrl.Tooltip = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "BUTTON_SHOWLOCATION_TOOLTIP"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Click += new global::System.EventHandler(this.ButtonGpsClicked);
            return @__ctrl;
        }
        
        /// <summary>
        /// Fills the master page's ContentPlaceHolder. The UpdatePanel comes first, then each
        /// button sits in its own div pinned to the bottom at left 0, 60px and 115px. The buttons
        /// lie outside the UpdatePanel, so partial refreshes of the panel do not re-render them.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControlContent(global::System.Web.UI.Control __ctrl) {
            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\r\n   \r\n\r\n    "));
            global::System.Web.UI.UpdatePanel __ctrl1 = this.__BuildControlUpdatePanel1();
            __parser.AddParsedSubObject(__ctrl1);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\r\n    <div style=\"position: absolute; bottom: 0px\">\r\n        "));
            global::ASP.usercontrols_button_ascx __ctrl2 = this.__BuildControlButtonCfg();
            __parser.AddParsedSubObject(__ctrl2);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n    </div>\r\n    \r\n   <div style=\"position: absolute; bottom: 0px;left:60px\">\r\n        "));
            global::ASP.usercontrols_button_ascx __ctrl3 = this.__BuildControlButtonData();
            __parser.AddParsedSubObject(__ctrl3);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n    </div>\r\n\r\n    <div style=\"position:absolute;bottom:0px;left:115px\">\r\n        "));
            global::ASP.usercontrols_button_ascx __ctrl4 = this.__BuildControlButtonGps();
            __parser.AddParsedSubObject(__ctrl4);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n    </div>\r\n"));
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControlTree(global::ASP.panels_computer_assistants_setmeteo_popup_popupmeteo_aspx __ctrl) {
            // The master page is chosen before the content template is registered.
            // ContentPlaceHolder must match a placeholder ID in PopUpMap2.master for the content
            // to appear.
            this.MasterPageFile = "~/MasterPages/PopUpMap2.master";
            this.InitializeCulture();
            this.AddContentTemplate("ContentPlaceHolder", new global::System.Web.UI.CompiledTemplateBuilder(new global::System.Web.UI.BuildTemplateMethod(this.__BuildControlContent)));
        }
        
        /// <summary>
        /// The base setup runs first, then the control tree is built, then the shared dependencies
        /// are attached. Request validation is switched on last, so form, query string and cookie
        /// values read afterwards are checked.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            this.__BuildControlTree(this);
            this.AddWrappedFileDependencies(global::ASP.panels_computer_assistants_setmeteo_popup_popupmeteo_aspx.__fileDependencies);
            this.Request.ValidateInput();
        }
        
        /// <summary>
        /// Returns a fixed value for this page type.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        public override int GetTypeHashCode() {
            return -1395020719;
        }
        
        /// <summary>
        /// Passes the request unchanged to the base page pipeline, which drives init, load, event
        /// and render stages.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        public override void ProcessRequest(global::System.Web.HttpContext context) {
            base.ProcessRequest(context);
        }
    }
}

#pragma warning restore 1591
