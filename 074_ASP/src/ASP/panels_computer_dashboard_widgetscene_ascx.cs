/*
 * Builds the control tree for the scene widget from ~/Panels/Computer/Dashboard/WidgetScene.ascx.
 * As in the other widgets, the constructor loads a per-type string resource once, and
 * FrameworkInitialize attaches it before calling __BuildControlTree. That method adds a single
 * div, ScenePanel, holding an off button, DeaktivateButton, and an on button, SceneButton. Both
 * are 55×55 bootstrap buttons whose click handlers call SetSceneValue with 'off' or 'on'. Their
 * tooltips come from the global resource file "Resource", so the text follows the current culture.
 */
namespace ASP {
    using System;
    using System.Web;
    
    
    /// <summary>
    /// panels_computer_dashboard_widgetscene_ascx
    /// </summary>
    public class panels_computer_dashboard_widgetscene_ascx : global::Panels_Computer_Dashboard_WidgetScene {
        /// <summary>
        /// Static flag shared by all instances. It is set after the first read of the string
        /// resource.
        /// </summary>
        private static bool @__initialized;
        /// <summary>
        /// Holds the string resource read on first construction. FrameworkInitialize passes it on
        /// with offset 0.
        /// </summary>
        private static object @__stringResource;
        
        /// <summary>
        /// Sets the scene widget's markup path and loads the shared resource only if no earlier
        /// instance has done so.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public panels_computer_dashboard_widgetscene_ascx() {
            this.AppRelativeVirtualPath = "~/Panels/Computer/Dashboard/WidgetScene.ascx";
            if ((global::ASP.panels_computer_dashboard_widgetscene_ascx.@__initialized == false)) {
                global::ASP.panels_computer_dashboard_widgetscene_ascx.@__stringResource = this.ReadStringResource();
                global::ASP.panels_computer_dashboard_widgetscene_ascx.@__initialized = true;
            }
        }
        
        /// <summary>
        /// Creates the turn-off button, stores it in DeaktivateButton, and gives it a red
        /// tmi-off-minimal icon, a 55×55 size, the 'off' click action and a localized tooltip.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_bootstrapbutton_ascx @__BuildControlDeaktivateButton() {
            global::ASP.usercontrols_bootstrapbutton_ascx @__ctrl;
			// Uses the service provider from WebObjectActivatorStandIn.WebObjectActivator when it
			// is set, and constructs the button directly otherwise.
			System.IServiceProvider __wasctx = global::WebObjectActivatorStandIn.WebObjectActivator;
			if (__wasctx != null) {
				@__ctrl = ((global::ASP.usercontrols_bootstrapbutton_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_bootstrapbutton_ascx))));
			}
			else {
				@__ctrl = new global::ASP.usercontrols_bootstrapbutton_ascx();
			}
    
            #line 6 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetScene.ascx"
            // Assigned to the base-class field before initialization, so the base class sees the
            // rendered instance.
            this.DeaktivateButton = @__ctrl;
            
            #line default
            #line hidden
            // Ties the child control to the page before any property is set on it.
            @__ctrl.InitializeAsUserControl(this.Page);
            
            #line 6 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetScene.ascx"
            @__ctrl.ID = "DeaktivateButton";
            
            #line default
            #line hidden
            
            #line 7 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetScene.ascx"
            @__ctrl.Icon = "tmi-off-minimal";
            
            #line default
            #line hidden
            
            #line 8 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetScene.ascx"
            @__ctrl.IconSize = "18";
            
            #line default
            #line hidden
            
            #line 9 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetScene.ascx"
            @__ctrl.IconColor = "red";
            
            #line default
            #line hidden
            
            #line 10 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetScene.ascx"
            // In the browser this passes the jQuery-wrapped button and 'off' to SetSceneValue. The
            // other button passes 'on', and that word is the only difference between the two
            // calls.
            @__ctrl.ClientClick = "SetSceneValue($(this),\'off\')";
            
            #line default
            #line hidden
            
            #line 11 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetScene.ascx"
            @__ctrl.Height = "55";
            
            #line default
            #line hidden
            
            #line 11 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetScene.ascx"
            @__ctrl.Width = "55";
            
            #line default
            #line hidden
            
            #line 12 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetScene.ascx"
            // Tooltip goes into the Attributes collection rather than a typed property. The text
            // is looked up under CONFIG_SCENE_TURN_OFF for the current culture. If the lookup
            // yields null, Convert.ToString returns an empty string.
            @__ctrl.Attributes.Add("Tooltip", global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_SCENE_TURN_OFF"), global::System.Globalization.CultureInfo.CurrentCulture));

            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the turn-on button, stores it in SceneButton, and gives it a green
        /// tmi-on-minimal icon, the 'on' click action and a 55×55 size.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_bootstrapbutton_ascx @__BuildControlSceneButton() {
            global::ASP.usercontrols_bootstrapbutton_ascx @__ctrl;
			System.IServiceProvider __wasctx = global::WebObjectActivatorStandIn.WebObjectActivator;
			if (__wasctx != null) {
				@__ctrl = ((global::ASP.usercontrols_bootstrapbutton_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_bootstrapbutton_ascx))));
			}
			else {
				@__ctrl = new global::ASP.usercontrols_bootstrapbutton_ascx();
			}
    
            #line 16 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetScene.ascx"
            this.SceneButton = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.InitializeAsUserControl(this.Page);
            
            #line 16 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetScene.ascx"
            @__ctrl.ID = "SceneButton";
            
            #line default
            #line hidden
            
            #line 17 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetScene.ascx"
            @__ctrl.Icon = "tmi-on-minimal";
            
            #line default
            #line hidden
            
            #line 18 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetScene.ascx"
            @__ctrl.IconColor = "green";
            
            #line default
            #line hidden
            
            #line 19 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetScene.ascx"
            @__ctrl.IconSize = "18";
            
            #line default
            #line hidden
            
            #line 20 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetScene.ascx"
            @__ctrl.ClientClick = "SetSceneValue($(this),\'on\')";
            
            #line default
            #line hidden
            
            #line 21 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetScene.ascx"
            // PressColor is passed as a plain attribute with a bare hex value and no '#'. Only the
            // on button gets one.
            @__ctrl.Attributes.Add("PressColor", "54B17A");

            #line default
            #line hidden
            
            #line 22 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetScene.ascx"
            @__ctrl.Width = "55";
            
            #line default
            #line hidden
            
            #line 23 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetScene.ascx"
            @__ctrl.Height = "55";
            
            #line default
            #line hidden
            
            #line 24 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetScene.ascx"
            // Same lookup as the off button, but under CONFIG_SCENE_TURN_ON. A missing resource
            // again becomes an empty tooltip.
            @__ctrl.Attributes.Add("Tooltip", global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_SCENE_TURN_ON"), global::System.Globalization.CultureInfo.CurrentCulture));

            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the outer div, stores it in ScenePanel, and sets its ID, CSS classes and padding
        /// before adding the two buttons.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlScenePanel() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");

            #line 4 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetScene.ascx"
            this.ScenePanel = @__ctrl;
            
            #line default
            #line hidden
            
            #line 4 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetScene.ascx"
            @__ctrl.ID = "ScenePanel";
            
            #line default
            #line hidden
            
            #line 26 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetScene.ascx"
            @__ctrl.Attributes.Add("class", "w-100 inline-center sceneContainer");
            
            #line default
            #line hidden
            
            #line 26 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetScene.ascx"
            @__ctrl.Attributes.Add("style", "padding-top: 10px");
            
            #line default
            #line hidden
            // The AddParsedSubObject calls append children in sequence, so the off button renders
            // before the on button.
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            // Opens the off button's wrapper, which carries the off and mr-3 classes. The
            // following literal closes it, so literals and buttons must stay interleaved in this
            // order.
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n    \r\n    <div class=\"off mr-3\">\r\n        "));

            #line 31 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetScene.ascx"
            global::ASP.usercontrols_bootstrapbutton_ascx @__ctrl1 = this.@__BuildControlDeaktivateButton();
            
            #line default
            #line hidden
            @__parser.AddParsedSubObject(@__ctrl1);
            // Closes the off wrapper and opens the on wrapper. Unlike the other widgets, these
            // wrappers set no fixed width.
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n    </div>\r\n\r\n    <div class=\"on\">\r\n        "));

            #line 34 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetScene.ascx"
            global::ASP.usercontrols_bootstrapbutton_ascx @__ctrl2 = this.@__BuildControlSceneButton();
            
            #line default
            #line hidden
            @__parser.AddParsedSubObject(@__ctrl2);
            // Closes the on wrapper. The panel now holds three literals and two buttons.
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n    </div>\r\n\r\n"));
            return @__ctrl;
        }
        
        /// <summary>
        /// Adds ScenePanel as the single top-level child of this widget.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlTree(global::ASP.panels_computer_dashboard_widgetscene_ascx @__ctrl) {
            System.Web.UI.IParserAccessor __parser;
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl1;
            @__ctrl1 = this.@__BuildControlScenePanel();
            __parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            __parser.AddParsedSubObject(@__ctrl1);
        }
        
        /// <summary>
        /// Runs base initialization, then attaches the shared string resource, then builds the
        /// control tree, in that order.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            this.SetStringResourcePointer(global::ASP.panels_computer_dashboard_widgetscene_ascx.@__stringResource, 0);
            this.@__BuildControlTree(this);
        }
    }
}
#pragma warning restore 1591
