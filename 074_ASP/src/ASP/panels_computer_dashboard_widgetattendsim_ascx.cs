/*
 * Builds the server-side control tree for the attend-simulation widget whose markup lives at
 * ~/Panels/Computer/Dashboard/WidgetAttendSim.ascx. FrameworkInitialize runs first: it points the
 * control at a string resource that the constructor loads once per type, then calls
 * __BuildControlTree. __BuildControlTree adds one div, AttendSimPanel, which is filled in markup
 * order with literal HTML and two bootstrap buttons, ButtonRec and ButtonPlay. Each built control
 * is also stored in the matching protected field of Panels_Computer_Dashboard_WidgetAttendSim, so
 * code in that base class can reach it after construction.
 */
namespace ASP {
    using System;
    using System.Web;
    
    
    /// <summary>
    /// panels_computer_dashboard_widgetattendsim_ascx
    /// </summary>
    public class panels_computer_dashboard_widgetattendsim_ascx : global::Panels_Computer_Dashboard_WidgetAttendSim {
        /// <summary>
        /// Static, so it is shared by every instance of this widget. It becomes true after the
        /// first constructor has loaded the string resource, and later constructors then skip the
        /// read.
        /// </summary>
        private static bool @__initialized;
        /// <summary>
        /// The resource object read on first construction and shared by all instances.
        /// FrameworkInitialize hands it to SetStringResourcePointer with offset 0.
        /// </summary>
        private static object @__stringResource;
        
        /// <summary>
        /// The constructor records which markup file this control represents and makes sure the
        /// shared string resource is loaded before FrameworkInitialize needs it.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public panels_computer_dashboard_widgetattendsim_ascx() {
            this.AppRelativeVirtualPath = "~/Panels/Computer/Dashboard/WidgetAttendSim.ascx";
            // The first instance of this type loads the resource. Every later instance reuses the
            // stored object.
            if ((global::ASP.panels_computer_dashboard_widgetattendsim_ascx.@__initialized == false)) {
                global::ASP.panels_computer_dashboard_widgetattendsim_ascx.@__stringResource = this.ReadStringResource();
                global::ASP.panels_computer_dashboard_widgetattendsim_ascx.@__initialized = true;
            }
        }
        
        /// <summary>
        /// Creates the record button and stores it in ButtonRec. It attaches the button to the page
        /// and then sets its ID, appearance and browser click handler. The caller,
        /// __BuildControlAttendSimPanel, adds the returned control to the panel.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_bootstrapbutton_ascx @__BuildControlButtonRec() {
            global::ASP.usercontrols_bootstrapbutton_ascx @__ctrl;
			// If WebObjectActivatorStandIn.WebObjectActivator holds a service provider, the button
			// is resolved through it. Otherwise it is constructed directly with new.
			System.IServiceProvider __wasctx = global::WebObjectActivatorStandIn.WebObjectActivator;
			if (__wasctx != null) {
				@__ctrl = ((global::ASP.usercontrols_bootstrapbutton_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_bootstrapbutton_ascx))));
			}
			else {
				@__ctrl = new global::ASP.usercontrols_bootstrapbutton_ascx();
			}
    
            #line 5 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetAttendSim.ascx"
            // The field is assigned before initialization so the base class holds the same
            // instance that ends up in the control tree.
            this.ButtonRec = @__ctrl;
            
            #line default
            #line hidden
            // Binds the child user control to the hosting page before any of its properties are
            // set.
            @__ctrl.InitializeAsUserControl(this.Page);
            
            #line 5 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetAttendSim.ascx"
            @__ctrl.ID = "ButtonRec";
            
            #line default
            #line hidden
            
            #line 6 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetAttendSim.ascx"
            @__ctrl.Icon = "tmi-house-in";
            
            #line default
            #line hidden
            
            #line 7 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetAttendSim.ascx"
            @__ctrl.IconY = "";
            
            #line default
            #line hidden
            
            #line 8 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetAttendSim.ascx"
            // Sizes and offsets are passed as strings, for example "35" for the icon size and "50"
            // for the height, and the button control interprets them.
            @__ctrl.IconSize = "35";
            
            #line default
            #line hidden
            
            #line 9 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetAttendSim.ascx"
            @__ctrl.TextSize = "14";
            
            #line default
            #line hidden
            
            #line 10 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetAttendSim.ascx"
            @__ctrl.TextY = "40";
            
            #line default
            #line hidden
            
            #line 11 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetAttendSim.ascx"
            @__ctrl.Height = "50";
            
            #line default
            #line hidden
            
            #line 12 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetAttendSim.ascx"
            // Runs in the browser on click. It passes the jQuery-wrapped button and the word 'rec'
            // to SetAttendSimValue. Only this second argument tells it apart from the play button,
            // which passes 'play'.
            @__ctrl.ClientClick = "SetAttendSimValue($(this),\'rec\');";
             
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the play button the same way as __BuildControlButtonRec. It differs in its ID,
        /// the tmi-house-out icon, and the 'play' argument in its click script.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_bootstrapbutton_ascx @__BuildControlButtonPlay() {
            global::ASP.usercontrols_bootstrapbutton_ascx @__ctrl;
			System.IServiceProvider __wasctx = global::WebObjectActivatorStandIn.WebObjectActivator;
			if (__wasctx != null) {
				@__ctrl = ((global::ASP.usercontrols_bootstrapbutton_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_bootstrapbutton_ascx))));
			}
			else {
				@__ctrl = new global::ASP.usercontrols_bootstrapbutton_ascx();
			}
    
            #line 16 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetAttendSim.ascx"
            this.ButtonPlay = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.InitializeAsUserControl(this.Page);
            
            #line 16 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetAttendSim.ascx"
            @__ctrl.ID = "ButtonPlay";
            
            #line default
            #line hidden
            
            #line 17 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetAttendSim.ascx"
            @__ctrl.Icon = "tmi-house-out";
            
            #line default
            #line hidden
            
            #line 18 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetAttendSim.ascx"
            @__ctrl.IconY = "";
            
            #line default
            #line hidden
            
            #line 19 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetAttendSim.ascx"
            @__ctrl.IconSize = "35";
            
            #line default
            #line hidden
            
            #line 20 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetAttendSim.ascx"
            @__ctrl.TextSize = "14";
            
            #line default
            #line hidden
            
            #line 21 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetAttendSim.ascx"
            @__ctrl.TextY = "40";
            
            #line default
            #line hidden
            
            #line 22 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetAttendSim.ascx"
            @__ctrl.Height = "50";
            
            #line default
            #line hidden
            
            #line 23 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetAttendSim.ascx"
            @__ctrl.ClientClick = "SetAttendSimValue($(this),\'play\');";
             
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the outer div that holds both buttons, stores it in AttendSimPanel, and gives it
        /// its ID, CSS classes and top padding.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlAttendSimPanel() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");

            #line 2 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetAttendSim.ascx"
            this.AttendSimPanel = @__ctrl;
            
            #line default
            #line hidden
            
            #line 2 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetAttendSim.ascx"
            @__ctrl.ID = "AttendSimPanel";
            
            #line default
            #line hidden
            
            #line 30 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetAttendSim.ascx"
            @__ctrl.Attributes.Add("class", "inline-center w-100 attendSimDiv");
            
            #line default
            #line hidden
            
            #line 30 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetAttendSim.ascx"
            @__ctrl.Attributes.Add("style", "padding-top: 10px;");
            
            #line default
            #line hidden
            // Through IParserAccessor, each AddParsedSubObject call appends the next child, so the
            // children end up in the order of these calls.
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            // This literal opens the 50px-wide wrapper div for the record button. The next literal
            // closes it, so the order literal, button, literal must be kept or the HTML nesting
            // breaks.
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\r\n    <div class=\"rec mr-3\" style=\"width: 50px\">\r\n        "));

            #line 35 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetAttendSim.ascx"
            global::ASP.usercontrols_bootstrapbutton_ascx @__ctrl1 = this.@__BuildControlButtonRec();
            
            #line default
            #line hidden
            @__parser.AddParsedSubObject(@__ctrl1);
            // Closes the record button's wrapper and opens the play button's wrapper, which has no
            // mr-3 margin class.
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n    </div>\r\n\r\n\r\n    <div class=\"play\" style=\"width: 50px\">\r\n        "));

            #line 38 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetAttendSim.ascx"
            global::ASP.usercontrols_bootstrapbutton_ascx @__ctrl2 = this.@__BuildControlButtonPlay();
            
            #line default
            #line hidden
            @__parser.AddParsedSubObject(@__ctrl2);
            // Closes the play button's wrapper. After this the panel holds five children: three
            // literals and two buttons.
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n    </div>\r\n\r\n"));
            return @__ctrl;
        }
        
        /// <summary>
        /// Adds AttendSimPanel as the single top-level child of this widget. The rest of the tree
        /// hangs below it.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlTree(global::ASP.panels_computer_dashboard_widgetattendsim_ascx @__ctrl) {
            System.Web.UI.IParserAccessor __parser;
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl1;
            @__ctrl1 = this.@__BuildControlAttendSimPanel();
            __parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            __parser.AddParsedSubObject(@__ctrl1);
        }
        
        /// <summary>
        /// Order matters here: base initialization first, then the string resource pointer, then
        /// the control tree, so the tree is built on an initialized control.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            this.SetStringResourcePointer(global::ASP.panels_computer_dashboard_widgetattendsim_ascx.@__stringResource, 0);
            this.@__BuildControlTree(this);
        }
    }
}
#pragma warning restore 1591
