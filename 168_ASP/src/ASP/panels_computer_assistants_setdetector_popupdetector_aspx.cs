/*
 * Builds the detector pop-up page at ~/Panels/Computer/Assistants/SetDetector/PopUpDetector.aspx
 * on top of Panels_Computer_Assistants_SetDetector_PopUpDetector. FrameworkInitialize selects the
 * PopUpMap master page and registers __BuildControlContent for its ContentPlaceHolder region. That
 * template wraps one settings Button in an absolutely positioned div and binds the button's Click
 * event to ButtonCfgClicked. A six-entry dependency list is built on the first successful
 * construction and shared through static fields.
 */
namespace ASP {
    using System;
    
    
    [global::System.Runtime.CompilerServices.CompilerGlobalScopeAttribute()]
    [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
    [global::System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
    [global::System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Naming", "CA1707")]
    public class panels_computer_assistants_setdetector_popupdetector_aspx : global::Panels_Computer_Assistants_SetDetector_PopUpDetector, System.Web.IHttpHandler {
        /// <summary>
        /// Set only after the dependency list is stored, so a failed wrap leaves it false and the
        /// next construction retries.
        /// </summary>
        private static bool @__initialized;
        
        /// <summary>
        /// Holds the wrapped list of this page, its master and the Button control, each in both
        /// markup and .cs form.
        /// </summary>
        private static object @__fileDependencies;
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public panels_computer_assistants_setdetector_popupdetector_aspx() {
            this.AppRelativeVirtualPath = "~/Panels/Computer/Assistants/SetDetector/PopUpDetector.aspx";
            if ((global::ASP.panels_computer_assistants_setdetector_popupdetector_aspx.@__initialized == false)) {
                string[] dependencies;
                dependencies = new string [6];
                dependencies[0] = "~/Panels/Computer/Assistants/SetDetector/PopUpDetector.aspx";
                dependencies[1] = "~/Panels/Computer/Assistants/SetDetector/PopUpDetector.aspx.cs";
                dependencies[2] = "~/MasterPages/PopUpMap.master";
                dependencies[3] = "~/MasterPages/PopUpMap.master.cs";
                dependencies[4] = "~/UserControls/Button.ascx";
                dependencies[5] = "~/UserControls/Button.ascx.cs";
                global::ASP.panels_computer_assistants_setdetector_popupdetector_aspx.@__fileDependencies = this.GetWrappedFileDependencies(dependencies);
                global::ASP.panels_computer_assistants_setdetector_popupdetector_aspx.@__initialized = true;
            }
        }
        
        /// <summary>
        /// Builds the settings button with the tmi-settings symbol in blue and a localized
        /// CONFIGURATION tooltip. It then subscribes the base-class handler ButtonCfgClicked to
        /// Click, so each button instance this builder creates carries the handler.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_button_ascx @__BuildControlButtonCfg() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            System.IServiceProvider svcp = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((svcp != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            // ButtonCfg must be assigned here because Page_Load reads this field to hide the
            // button.
            this.ButtonCfg = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonCfg";
            @__ctrl.Symbol = "tmi-settings";
            @__ctrl.SymbolColor = "Blue";
            @__ctrl.Tooltip = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIGURATION"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Click += new System.EventHandler(this.ButtonCfgClicked);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlContent(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            
        #line 5 "..\..\Panels\Computer\Assistants\SetDetector\PopUpDetector.aspx"
            // The div is positioned absolutely at bottom 0, so the button sits at the bottom edge
            // of its nearest positioned ancestor.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    <div style=\"position:absolute;bottom:0px\">\r\n        "));
            
        #line default
            
        #line hidden
            
        #line 7 "..\..\Panels\Computer\Assistants\SetDetector\PopUpDetector.aspx"
            
            global::ASP.usercontrols_button_ascx @__ctrl1 = this.@__BuildControlButtonCfg();
            
            #line default
            #line hidden
            @__parser.AddParsedSubObject(@__ctrl1);
            
        #line 7 "..\..\Panels\Computer\Assistants\SetDetector\PopUpDetector.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    </div>\r\n"));
            
        #line default
            
        #line hidden
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlTree(global::ASP.panels_computer_assistants_setdetector_popupdetector_aspx @__ctrl) {
            // The page uses the PopUpMap master rather than the Config master used by the
            // configuration page.
            @__ctrl.MasterPageFile = "~/MasterPages/PopUpMap.master";
            this.InitializeCulture();
            // ContentPlaceHolder has to match a placeholder ID in PopUpMap.master, or the content
            // has nowhere to go.
            this.AddContentTemplate("ContentPlaceHolder", new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControlContent)));
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            this.@__BuildControlTree(this);
            this.AddWrappedFileDependencies(global::ASP.panels_computer_assistants_setdetector_popupdetector_aspx.@__fileDependencies);
            // Request validation is switched on after the tree is built; the query string read in
            // Page_Load is therefore validated.
            this.Request.ValidateInput();
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public override int GetTypeHashCode() {
            // Returns a fixed constant for this page type rather than computing one at run time.
            return -1869580462;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public override void ProcessRequest(System.Web.HttpContext context) {
            // Delegates entirely to the base Page lifecycle.
            base.ProcessRequest(context);
        }
    }
}
