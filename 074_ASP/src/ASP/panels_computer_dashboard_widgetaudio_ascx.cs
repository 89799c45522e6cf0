/*
 * Builds the control tree for the audio widget from ~/Panels/Computer/Dashboard/WidgetAudio.ascx.
 * The constructor loads a string resource once per type, and FrameworkInitialize attaches it
 * before calling __BuildControlTree. That method adds one div, AudioPanel, holding three bootstrap
 * buttons in order: ButtonUp, ButtonPlayStop and ButtonOn, each wrapped in a 50px div of literal
 * HTML. Each button is stored in a protected field of Panels_Computer_Dashboard_WidgetAudio. Its
 * Page_Load later switches ButtonPlayStop's icon to match the player state and tags AudioPanel for
 * the browser-side InitAudio script.
 */
namespace ASP {
    using System;
    using System.Web;
    
    
    /// <summary>
    /// panels_computer_dashboard_widgetaudio_ascx
    /// </summary>
    public class panels_computer_dashboard_widgetaudio_ascx : global::Panels_Computer_Dashboard_WidgetAudio {
        /// <summary>
        /// Shared across all instances. It is set once the string resource has been read, so only
        /// the first construction reads it.
        /// </summary>
        private static bool @__initialized;
        /// <summary>
        /// The shared resource object. FrameworkInitialize passes it to SetStringResourcePointer at
        /// offset 0.
        /// </summary>
        private static object @__stringResource;
        
        /// <summary>
        /// Sets the virtual path of the audio widget's markup and loads the shared string resource
        /// on the first construction only.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public panels_computer_dashboard_widgetaudio_ascx() {
            this.AppRelativeVirtualPath = "~/Panels/Computer/Dashboard/WidgetAudio.ascx";
            if ((global::ASP.panels_computer_dashboard_widgetaudio_ascx.@__initialized == false)) {
                global::ASP.panels_computer_dashboard_widgetaudio_ascx.@__stringResource = this.ReadStringResource();
                global::ASP.panels_computer_dashboard_widgetaudio_ascx.@__initialized = true;
            }
        }
        
        /// <summary>
        /// Creates the button stored in ButtonUp. Going by its settings, it shows a minus icon in
        /// color 2299ff and sends 'volDown' to SetAudio, so it lowers the volume despite its name.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_bootstrapbutton_ascx @__BuildControlButtonUp() {
            global::ASP.usercontrols_bootstrapbutton_ascx @__ctrl;
			// The button is resolved through the service provider in
			// WebObjectActivatorStandIn.WebObjectActivator when one is set. Otherwise it is
			// constructed with new.
			System.IServiceProvider __wasctx = global::WebObjectActivatorStandIn.WebObjectActivator;
			if (__wasctx != null) {
				@__ctrl = ((global::ASP.usercontrols_bootstrapbutton_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_bootstrapbutton_ascx))));
			}
			else {
				@__ctrl = new global::ASP.usercontrols_bootstrapbutton_ascx();
			}
    
            #line 6 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetAudio.ascx"
            // Stored before initialization so the base class's Page_Load works on the same
            // instance that is rendered.
            this.ButtonUp = @__ctrl;
            
            #line default
            #line hidden
            // Attaches the child control to the page before its properties are assigned.
            @__ctrl.InitializeAsUserControl(this.Page);
            
            #line 6 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetAudio.ascx"
            @__ctrl.ID = "ButtonUp";
            
            #line default
            #line hidden
            
            #line 7 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetAudio.ascx"
            @__ctrl.Icon = "tmi-minus";
            
            #line default
            #line hidden
            
            #line 8 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetAudio.ascx"
            // The color is given as a bare hex string with no leading '#'. The play button instead
            // uses the color name "white".
            @__ctrl.IconColor = "2299ff";
            
            #line default
            #line hidden
            
            #line 9 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetAudio.ascx"
            @__ctrl.IconSize = "25";
            
            #line default
            #line hidden
            
            #line 10 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetAudio.ascx"
            @__ctrl.TextSize = "14";
            
            #line default
            #line hidden
            
            #line 11 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetAudio.ascx"
            @__ctrl.TextY = "40";
            
            #line default
            #line hidden
            
            #line 12 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetAudio.ascx"
            @__ctrl.Height = "50";
            
            #line default
            #line hidden
            
            #line 13 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetAudio.ascx"
            // In the browser, the click passes the jQuery-wrapped button and 'volDown' to
            // SetAudio. The three buttons differ only in this action word: 'volDown', 'play' and
            // 'volUp'.
            @__ctrl.ClientClick = "SetAudio($(this),\'volDown\')";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the play/stop button, stores it in ButtonPlayStop, and configures it with a
        /// white tmi-play icon and the 'play' action.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_bootstrapbutton_ascx @__BuildControlButtonPlayStop() {
            global::ASP.usercontrols_bootstrapbutton_ascx @__ctrl;
			System.IServiceProvider __wasctx = global::WebObjectActivatorStandIn.WebObjectActivator;
			if (__wasctx != null) {
				@__ctrl = ((global::ASP.usercontrols_bootstrapbutton_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_bootstrapbutton_ascx))));
			}
			else {
				@__ctrl = new global::ASP.usercontrols_bootstrapbutton_ascx();
			}
    
            #line 16 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetAudio.ascx"
            this.ButtonPlayStop = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.InitializeAsUserControl(this.Page);
            
            #line 16 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetAudio.ascx"
            @__ctrl.ID = "ButtonPlayStop";
            
            #line default
            #line hidden
            
            #line 17 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetAudio.ascx"
            // This icon is only the starting value. Page_Load in
            // Panels_Computer_Dashboard_WidgetAudio replaces it with tmi-pause when Tube.IsPlaying
            // is true, so the server-rendered icon reflects the player's state.
            @__ctrl.Icon = "tmi-play";
            
            #line default
            #line hidden
            
            #line 18 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetAudio.ascx"
            @__ctrl.IconColor = "white";
            
            #line default
            #line hidden
            
            #line 19 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetAudio.ascx"
            @__ctrl.IconSize = "25";
            
            #line default
            #line hidden
            
            #line 20 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetAudio.ascx"
            @__ctrl.TextSize = "14";
            
            #line default
            #line hidden
            
            #line 21 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetAudio.ascx"
            @__ctrl.TextY = "40";
            
            #line default
            #line hidden
            
            #line 22 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetAudio.ascx"
            @__ctrl.Height = "50";
            
            #line default
            #line hidden
            
            #line 23 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetAudio.ascx"
            // The click always sends 'play' whatever icon is shown. Telling play from stop is left
            // to the SetAudio handler in the browser.
            @__ctrl.ClientClick = "SetAudio($(this),\'play\')";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the button stored in ButtonOn. Going by its settings, it shows a plus icon in
        /// 2299ff and sends 'volUp', so it raises the volume despite its name.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_bootstrapbutton_ascx @__BuildControlButtonOn() {
            global::ASP.usercontrols_bootstrapbutton_ascx @__ctrl;
			System.IServiceProvider __wasctx = global::WebObjectActivatorStandIn.WebObjectActivator;
			if (__wasctx != null) {
				@__ctrl = ((global::ASP.usercontrols_bootstrapbutton_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_bootstrapbutton_ascx))));
			}
			else {
				@__ctrl = new global::ASP.usercontrols_bootstrapbutton_ascx();
			}
    
            #line 26 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetAudio.ascx"
            this.ButtonOn = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.InitializeAsUserControl(this.Page);
            
            #line 26 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetAudio.ascx"
            @__ctrl.ID = "ButtonOn";
            
            #line default
            #line hidden
            
            #line 27 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetAudio.ascx"
            @__ctrl.Icon = "tmi-plus";
            
            #line default
            #line hidden
            
            #line 28 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetAudio.ascx"
            @__ctrl.IconColor = "2299ff";
            
            #line default
            #line hidden
            
            #line 29 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetAudio.ascx"
            @__ctrl.IconSize = "25";
            
            #line default
            #line hidden
            
            #line 30 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetAudio.ascx"
            @__ctrl.TextSize = "14";
            
            #line default
            #line hidden
            
            #line 31 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetAudio.ascx"
            @__ctrl.TextY = "40";
            
            #line default
            #line hidden
            
            #line 32 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetAudio.ascx"
            @__ctrl.Height = "50";
            
            #line default
            #line hidden
            
            #line 33 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetAudio.ascx"
            @__ctrl.ClientClick = "SetAudio($(this),\'volUp\')";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the outer div, stores it in AudioPanel, and sets its ID, CSS classes and top
        /// padding. Page_Load adds the type and entryName attributes to this same div later.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlAudioPanel() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");

            #line 36 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetAudio.ascx"
            this.AudioPanel = @__ctrl;
            
            #line default
            #line hidden
            
            #line 36 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetAudio.ascx"
            @__ctrl.ID = "AudioPanel";
            
            #line default
            #line hidden
            
            #line 70 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetAudio.ascx"
            @__ctrl.Attributes.Add("class", "w-100 inline-center audioContainer");
            
            #line default
            #line hidden
            
            #line 70 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetAudio.ascx"
            @__ctrl.Attributes.Add("style", "padding-top: 10px");
            
            #line default
            #line hidden
            // Each AddParsedSubObject call appends the next child, so the calls below fix the
            // rendered order: minus, play/stop, plus.
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            // Opens the wrapper div for the volume-down button. Each wrapper is opened in one
            // literal and closed in the next, so the literal/button alternation must stay intact.
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n    \r\n    <div class=\"mr-3\" style=\"width: 50px\">\r\n        "));

            #line 41 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetAudio.ascx"
            global::ASP.usercontrols_bootstrapbutton_ascx @__ctrl1 = this.@__BuildControlButtonUp();
            
            #line default
            #line hidden
            @__parser.AddParsedSubObject(@__ctrl1);
            // Closes the first wrapper and opens the play/stop wrapper, whose stop class sets it
            // apart.
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n    </div>\r\n    \r\n    \r\n     <div class=\"stop mr-3\" style=\"width: 50px\">\r\n        "));

            #line 46 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetAudio.ascx"
            global::ASP.usercontrols_bootstrapbutton_ascx @__ctrl2 = this.@__BuildControlButtonPlayStop();
            
            #line default
            #line hidden
            @__parser.AddParsedSubObject(@__ctrl2);
            // Closes the play/stop wrapper and opens the last one. That wrapper has an empty class
            // and no mr-3, so there is no right margin after the final button.
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n    </div>\r\n    \r\n\r\n    <div class=\"\" style=\"width: 50px\">\r\n        "));

            #line 51 "C:\Development\House_HB3\hb3\Panels\Computer\Dashboard\WidgetAudio.ascx"
            global::ASP.usercontrols_bootstrapbutton_ascx @__ctrl3 = this.@__BuildControlButtonOn();
            
            #line default
            #line hidden
            @__parser.AddParsedSubObject(@__ctrl3);
            // Closes the last wrapper. The panel now holds seven children: four literals and three
            // buttons.
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n    </div>\r\n\r\n"));
            return @__ctrl;
        }
        
        /// <summary>
        /// Adds AudioPanel as the only top-level child of this widget.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlTree(global::ASP.panels_computer_dashboard_widgetaudio_ascx @__ctrl) {
            System.Web.UI.IParserAccessor __parser;
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl1;
            @__ctrl1 = this.@__BuildControlAudioPanel();
            __parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            __parser.AddParsedSubObject(@__ctrl1);
        }
        
        /// <summary>
        /// Initializes the base first, then attaches the shared string resource, and only then
        /// builds the tree that Page_Load later relies on.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            this.SetStringResourcePointer(global::ASP.panels_computer_dashboard_widgetaudio_ascx.@__stringResource, 0);
            this.@__BuildControlTree(this);
        }
    }
}
#pragma warning restore 1591
