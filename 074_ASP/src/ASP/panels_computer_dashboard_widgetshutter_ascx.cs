/*
 * Builds the shutter widget's control tree: one ShutterPanel div holding three bootstrap buttons
 * in up, stop and down order, each wrapped in a 50px-wide div. FrameworkInitialize runs the base
 * setup and then __BuildControlTree, which appends ShutterPanel and a trailing literal to this
 * control. Each button builder takes its instance from WebObjectActivator when one is registered
 * and constructs it otherwise. It stores the button in the matching field of
 * Panels_Computer_Dashboard_WidgetShutter, initializes it as a nested user control, and then sets
 * its properties. A click calls the client function SetShutterValue with the clicked element and
 * 'up', 'stop' or 'down'.
 */
#pragma warning disable 1591

namespace ASP {
    
    
    /// <summary>
    /// panels_computer_dashboard_widgetshutter_ascx
    /// </summary>
    public class panels_computer_dashboard_widgetshutter_ascx : global::Panels_Computer_Dashboard_WidgetShutter {
        
        /// <summary>
        /// Static and shared by all instances; the first constructor call sets it to true.
        /// </summary>
        private static bool @__initialized;

        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public panels_computer_dashboard_widgetshutter_ascx() {
            this.AppRelativeVirtualPath = "~/Panels/Computer/Dashboard/WidgetShutter.ascx";
            if ((global::ASP.panels_computer_dashboard_widgetshutter_ascx.@__initialized == false)) {
                global::ASP.panels_computer_dashboard_widgetshutter_ascx.@__initialized = true;
            }
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_bootstrapbutton_ascx @__BuildControlButtonUp() {
            global::ASP.usercontrols_bootstrapbutton_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::ASP.usercontrols_bootstrapbutton_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_bootstrapbutton_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_bootstrapbutton_ascx();
            }
            // Stored in the inherited ButtonUp field before configuration, so the base class works
            // with this same instance.
            this.ButtonUp = @__ctrl;
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            // Set only after InitializeAsUserControl has tied the button to this Page and run its
            // own initialization.
            @__ctrl.ID = "ButtonUp";
            @__ctrl.Icon = "tmi-double-chevron-up";
            @__ctrl.IconColor = "2299ff";
            @__ctrl.IconSize = "25";
            @__ctrl.TextSize = "14";
            @__ctrl.TextY = "40";
            @__ctrl.Height = "50";
            // The escaped single quotes produce the JavaScript call SetShutterValue($(this),'up').
            @__ctrl.ClientClick = "SetShutterValue($(this),\'up\')";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_bootstrapbutton_ascx @__BuildControlButtonStop() {
            global::ASP.usercontrols_bootstrapbutton_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::ASP.usercontrols_bootstrapbutton_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_bootstrapbutton_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_bootstrapbutton_ascx();
            }
            this.ButtonStop = @__ctrl;
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonStop";
            @__ctrl.Icon = "tmi-stop";
            // Same sizes as the other two buttons; only the icon, the IconColor value and the
            // command differ.
            @__ctrl.IconColor = "alien";
            @__ctrl.IconSize = "25";
            @__ctrl.TextSize = "14";
            @__ctrl.TextY = "40";
            @__ctrl.Height = "50";
            @__ctrl.ClientClick = "SetShutterValue($(this),\'stop\')";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_bootstrapbutton_ascx @__BuildControlButtonOn() {
            global::ASP.usercontrols_bootstrapbutton_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::ASP.usercontrols_bootstrapbutton_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_bootstrapbutton_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_bootstrapbutton_ascx();
            }
            // The field named ButtonOn holds the down button: its icon is the down chevron and its
            // command is 'down'.
            this.ButtonOn = @__ctrl;
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonOn";
            @__ctrl.Icon = "tmi-double-chevron-down";
            @__ctrl.IconColor = "2299ff";
            @__ctrl.IconSize = "25";
            @__ctrl.TextSize = "14";
            @__ctrl.TextY = "40";
            @__ctrl.Height = "50";
            @__ctrl.ClientClick = "SetShutterValue($(this),\'down\')";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlShutterPanel() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.ShutterPanel = @__ctrl;
            @__ctrl.ID = "ShutterPanel";
            // Full-width, centred container with the shutterContainer class; children are appended
            // in markup order.
            @__ctrl.Attributes["class"] = "w-100 inline-center shutterContainer";
            @__ctrl.Attributes["style"] = "padding-top: 10px";
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n    \r\n    <div class=\"up mr-3\" style=\"width: 50px\">\r\n        "));
            global::ASP.usercontrols_bootstrapbutton_ascx @__ctrl1;
            @__ctrl1 = this.@__BuildControlButtonUp();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n    </div>\r\n    \r\n    \r\n     <div class=\"stop mr-3\" style=\"width: 50px\">\r\n        "));
            global::ASP.usercontrols_bootstrapbutton_ascx @__ctrl2;
            @__ctrl2 = this.@__BuildControlButtonStop();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n    </div>\r\n    \r\n\r\n    <div class=\"down\" style=\"width: 50px\">\r\n        "));
            global::ASP.usercontrols_bootstrapbutton_ascx @__ctrl3;
            @__ctrl3 = this.@__BuildControlButtonOn();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n    </div>\r\n\r\n"));
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlTree(global::ASP.panels_computer_dashboard_widgetshutter_ascx @__ctrl) {
            // ShutterPanel is built before the parser is obtained. Nothing is appended to this
            // control before it, so it is still the first child.
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl1;
            @__ctrl1 = this.@__BuildControlShutterPanel();
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\r\n"));
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            // Base initialization first, then the tree, so ButtonUp, ButtonStop, ButtonOn and
            // ShutterPanel are assigned before Load.
            base.FrameworkInitialize();
            this.@__BuildControlTree(this);
        }
    }
}

#pragma warning restore 1591
