namespace ASP {
    using System;
    using System.Resources;
    using System.Web;
    using System.Web.Caching;
    using System.Web.DynamicData;
    using System.Web.SessionState;
    using System.Web.Security;
    using System.Web.Profile;
    using System.Web.UI;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;
    using System.Web.UI.HtmlControls;
    
    
    /// <summary>
    /// The class builds the media popup: a title div and a strip of thirteen buttons inside an
    /// UpdatePanel on the shared master page. All click handling lives in the base class.
    /// </summary>
    public class panels_computer_media_popupfunctions_aspx : Panels_Computer_Media_PopUpFunctions, System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler {
        
        private static bool initialized;
        
        private static object _fileDependencies;
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public panels_computer_media_popupfunctions_aspx() {
            this.AppRelativeVirtualPath = "~/panels/computer/media/popupfunctions.aspx";
            // The dependency list is built once per application domain and shared by every
            // instance, so the files it names are resolved only on the first construction.
            if ((panels_computer_media_popupfunctions_aspx.initialized == false)) {
                string[] dependencies;
                dependencies = new string[6];
                dependencies[0] = "/panels/computer/media/popupfunctions.aspx";
                dependencies[1] = "/panels/computer/media/popupfunctions.aspx.cs";
                dependencies[2] = "/UserControls/button.ascx";
                dependencies[3] = "/UserControls/selectstationslider.ascx";
                dependencies[4] = "/shared/pagestart.inc";
                dependencies[5] = "/panels/computer/media/popupfunctions.aspx";
                // Every request adds this wrapped list to its own dependencies, so a change to any
                // listed file invalidates the cached page.
                panels_computer_media_popupfunctions_aspx._fileDependencies = this.GetWrappedFileDependencies(dependencies);
                panels_computer_media_popupfunctions_aspx.initialized = true;
            }
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlpopup_outer() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            
            #line 6 "/panels/computer/media/popupfunctions.aspx.cs"
            
            #line default
            #line hidden
            @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            
            #line 6 "/panels/computer/media/popupfunctions.aspx.cs"
            // This div is stored in the popup_title field. The page refers to it under that name,
            // not under its ID popup_outer.
            this.popup_title = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.TemplateControl = this;
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "popup_outer");
            @__ctrl.ID = "popup_outer";
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            
            #line 7 "/panels/computer/media/popupfunctions.aspx.cs"
            // The div holds only this comment literal, so any list content must be added to it at
            // run time.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("<!-- Stations list -->\r\n"));
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private usercontrols_button_ascx @__BuildControl__control1() {
            usercontrols_button_ascx @__ctrl;
            
            #line 47 "/panels/computer/media/popupfunctions.aspx.cs"
            
            #line default
            #line hidden
            @__ctrl = new usercontrols_button_ascx();
            
            #line 47 "/panels/computer/media/popupfunctions.aspx.cs"
            this.ButtonOff = @__ctrl;
            
            #line default
            #line hidden
            // A user control created in code must be tied to the page before its properties are
            // set and its events are wired. Without this it never joins the page lifecycle and its
            // Click is never raised.
            @__ctrl.InitializeAsUserControl(this.Page);
            // The ID must stay stable between requests, because postback data and events are
            // routed back by the resulting unique ID. Renaming it breaks any client script or
            // styles that target it.
            @__ctrl.ID = "button_off";
            @__ctrl.Color = "grey";
            @__ctrl.Symbol = "off";
            @__ctrl.Tooltip = "Shut down the selected media player";
            // The handler is attached on every request, because the control is rebuilt each time.
            // Click therefore reaches ButtonOffClicked on the postback that follows a tap.
            @__ctrl.Click += new System.EventHandler(this.ButtonOffClicked);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private usercontrols_button_ascx @__BuildControl__control2() {
            usercontrols_button_ascx @__ctrl;
            
            #line 48 "/panels/computer/media/popupfunctions.aspx.cs"
            
            #line default
            #line hidden
            @__ctrl = new usercontrols_button_ascx();
            
            #line 48 "/panels/computer/media/popupfunctions.aspx.cs"
            this.ButtonPrev = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "button_prev";
            @__ctrl.Color = "grey";
            @__ctrl.Symbol = "step-back";
            @__ctrl.Click += new System.EventHandler(this.ButtonPrevClicked);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private usercontrols_button_ascx @__BuildControl__control3() {
            usercontrols_button_ascx @__ctrl;
            
            #line 49 "/panels/computer/media/popupfunctions.aspx.cs"
            
            #line default
            #line hidden
            @__ctrl = new usercontrols_button_ascx();
            
            #line 49 "/panels/computer/media/popupfunctions.aspx.cs"
            this.ButtonNext = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "button_next";
            @__ctrl.Color = "grey";
            @__ctrl.Symbol = "step-forward";
            @__ctrl.Click += new System.EventHandler(this.ButtonNextClicked);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private usercontrols_button_ascx @__BuildControl__control4() {
            usercontrols_button_ascx @__ctrl;
            
            #line 51 "/panels/computer/media/popupfunctions.aspx.cs"
            
            #line default
            #line hidden
            @__ctrl = new usercontrols_button_ascx();
            
            #line 51 "/panels/computer/media/popupfunctions.aspx.cs"
            this.ButtonRewind15 = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "button_rew15";
            @__ctrl.Color = "grey";
            @__ctrl.Symbol = "sec-back-1";
            @__ctrl.Tooltip = "Skip 15 seconds back";
            @__ctrl.Click += new System.EventHandler(this.ButtonRew15Clicked);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private usercontrols_button_ascx @__BuildControl__control5() {
            usercontrols_button_ascx @__ctrl;
            
            #line 52 "/panels/computer/media/popupfunctions.aspx.cs"
            
            #line default
            #line hidden
            @__ctrl = new usercontrols_button_ascx();
            
            #line 54 "/panels/computer/media/popupfunctions.aspx.cs"
            this.ButtonPause = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.InitializeAsUserControl(this.Page);
            // The "round" type and the blue colour set the pause button apart as the main control.
            // The other buttons keep the default type.
            @__ctrl.Type = "round";
            @__ctrl.ID = "button_pause";
            @__ctrl.Color = "blue";
            @__ctrl.Symbol = "pause";
            @__ctrl.Tooltip = "Pause playback and shut down the selected media player";
            @__ctrl.Click += new System.EventHandler(this.ButtonPauseClicked);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private usercontrols_button_ascx @__BuildControl__control6() {
            usercontrols_button_ascx @__ctrl;
            
            #line 55 "/panels/computer/media/popupfunctions.aspx.cs"
            
            #line default
            #line hidden
            @__ctrl = new usercontrols_button_ascx();
            
            #line 55 "/panels/computer/media/popupfunctions.aspx.cs"
            this.ButtonForward15 = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "button_forward15";
            @__ctrl.Color = "grey";
            @__ctrl.Symbol = "sec-forward-1";
            @__ctrl.Tooltip = "Skip 15 seconds forward";
            @__ctrl.Click += new System.EventHandler(this.ButtonForward15Clicked);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private usercontrols_button_ascx @__BuildControl__control7() {
            usercontrols_button_ascx @__ctrl;
            
            #line 57 "/panels/computer/media/popupfunctions.aspx.cs"
            
            #line default
            #line hidden
            @__ctrl = new usercontrols_button_ascx();
            
            #line 57 "/panels/computer/media/popupfunctions.aspx.cs"
            this.ButtonSleepPlus = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "button_sleepplus";
            @__ctrl.Color = "grey";
            @__ctrl.Symbol = "add-circled";
            @__ctrl.Tooltip = "Increase sleep timeout";
            @__ctrl.Click += new System.EventHandler(this.ButtonSleepPlusClicked);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private usercontrols_button_ascx @__BuildControl__control8() {
            usercontrols_button_ascx @__ctrl;
            
            #line 58 "/panels/computer/media/popupfunctions.aspx.cs"
            
            #line default
            #line hidden
            @__ctrl = new usercontrols_button_ascx();
            
            #line 58 "/panels/computer/media/popupfunctions.aspx.cs"
            this.ButtonSleepMinus = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "button_sleepminus";
            @__ctrl.Color = "grey";
            @__ctrl.Symbol = "minus-circled";
            @__ctrl.Tooltip = "Decrease sleep timeout";
            @__ctrl.Click += new System.EventHandler(this.ButtonSleepMinusClicked);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private usercontrols_button_ascx @__BuildControl__control9() {
            usercontrols_button_ascx @__ctrl;
            
            #line 59 "/panels/computer/media/popupfunctions.aspx.cs"
            
            #line default
            #line hidden
            @__ctrl = new usercontrols_button_ascx();
            
            #line 59 "/panels/computer/media/popupfunctions.aspx.cs"
            this.ButtonSleepReset = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "button_sleepreset";
            @__ctrl.Color = "grey";
            @__ctrl.Symbol = "return";
            @__ctrl.Tooltip = "Reset sleep timeout";
            @__ctrl.Click += new System.EventHandler(this.ButtonSleepResetClicked);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private usercontrols_button_ascx @__BuildControl__control10() {
            usercontrols_button_ascx @__ctrl;
            
            #line 61 "/panels/computer/media/popupfunctions.aspx.cs"
            
            #line default
            #line hidden
            @__ctrl = new usercontrols_button_ascx();
            
            #line 61 "/panels/computer/media/popupfunctions.aspx.cs"
            this.ButtonRandom = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.InitializeAsUserControl(this.Page);
            // The "selectable-large" type is shared by the random and loop buttons. Both are
            // toggles whose selected state the page's handlers are expected to show.
            @__ctrl.Type = "selectable-large";
            @__ctrl.ID = "button_random";
            @__ctrl.Symbol = "rewind-icon";
            @__ctrl.Color = "grey";
            @__ctrl.Tooltip = "Activate/deactivate random mode";
            @__ctrl.Click += new System.EventHandler(this.ButtonRandomClicked);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private usercontrols_button_ascx @__BuildControl__control11() {
            usercontrols_button_ascx @__ctrl;
            
            #line 62 "/panels/computer/media/popupfunctions.aspx.cs"
            
            #line default
            #line hidden
            @__ctrl = new usercontrols_button_ascx();
            
            #line 62 "/panels/computer/media/popupfunctions.aspx.cs"
            this.ButtonLoop = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.Type = "selectable-large";
            @__ctrl.ID = "button_loop";
            @__ctrl.Symbol = "loop-1";
            @__ctrl.Color = "grey";
            @__ctrl.Tooltip = "Activate/deactivate loop mode";
            @__ctrl.Click += new System.EventHandler(this.ButtonLoopClicked);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private usercontrols_button_ascx @__BuildControl__control12() {
            usercontrols_button_ascx @__ctrl;
            
            #line 64 "/panels/computer/media/popupfunctions.aspx.cs"
            
            #line default
            #line hidden
            @__ctrl = new usercontrols_button_ascx();
            
            #line 64 "/panels/computer/media/popupfunctions.aspx.cs"
            this.ButtonSaveAdHocPlaylist = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "button_adhocsave";
            @__ctrl.Symbol = "save-float";
            @__ctrl.Color = "grey";
            @__ctrl.Tooltip = "Save the selected current playlist song";
            @__ctrl.Click += new System.EventHandler(this.ButtonSaveAdHocPlaylistClicked);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private usercontrols_button_ascx @__BuildControl__control13() {
            usercontrols_button_ascx @__ctrl;
            
            #line 66 "/panels/computer/media/popupfunctions.aspx.cs"
            
            #line default
            #line hidden
            @__ctrl = new usercontrols_button_ascx();
            
            #line 66 "/panels/computer/media/popupfunctions.aspx.cs"
            this.ButtonReset = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "button_reset";
            @__ctrl.Symbol = "loop-reset";
            @__ctrl.Color = "grey";
            // The client-side confirm runs before the postback. Returning false cancels it, so
            // ButtonResetClicked fires only when the user accepts the prompt.
            @__ctrl.OnClientClick = "return confirm(\'Reset the player? It will stop playing the current song.\')";
            @__ctrl.Tooltip = "Reset the player";
            @__ctrl.Click += new System.EventHandler(this.ButtonResetClicked);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControldiv_buttons() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            
            #line 44 "/panels/computer/media/popupfunctions.aspx.cs"
            
            #line default
            #line hidden
            @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            
            #line 44 "/panels/computer/media/popupfunctions.aspx.cs"
            this.divbuttons = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.TemplateControl = this;
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "div_buttons");
            @__ctrl.ID = "div_buttons";
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            
            #line 44 "/panels/computer/media/popupfunctions.aspx.cs"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            
            #line default
            #line hidden
            // The buttons are added in this order, which is the on-screen order. The literals
            // between them keep the whitespace from the markup, so moving a call moves the button
            // in the rendered HTML.
            usercontrols_button_ascx @__ctrl1 = this.@__BuildControl__control1();
            @__parser.AddParsedSubObject(@__ctrl1);
            
            #line 45 "/panels/computer/media/popupfunctions.aspx.cs"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            
            #line default
            #line hidden
            usercontrols_button_ascx @__ctrl2 = this.@__BuildControl__control2();
            @__parser.AddParsedSubObject(@__ctrl2);
            
            #line 46 "/panels/computer/media/popupfunctions.aspx.cs"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            
            #line default
            #line hidden
            usercontrols_button_ascx @__ctrl3 = this.@__BuildControl__control3();
            @__parser.AddParsedSubObject(@__ctrl3);
            
            #line 50 "/panels/computer/media/popupfunctions.aspx.cs"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            
            #line default
            #line hidden
            usercontrols_button_ascx @__ctrl4 = this.@__BuildControl__control4();
            @__parser.AddParsedSubObject(@__ctrl4);
            
            #line 53 "/panels/computer/media/popupfunctions.aspx.cs"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            
            #line default
            #line hidden
            usercontrols_button_ascx @__ctrl5 = this.@__BuildControl__control5();
            @__parser.AddParsedSubObject(@__ctrl5);
            
            #line 56 "/panels/computer/media/popupfunctions.aspx.cs"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            
            #line default
            #line hidden
            usercontrols_button_ascx @__ctrl6 = this.@__BuildControl__control6();
            @__parser.AddParsedSubObject(@__ctrl6);
            
            #line 60 "/panels/computer/media/popupfunctions.aspx.cs"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            
            #line default
            #line hidden
            usercontrols_button_ascx @__ctrl7 = this.@__BuildControl__control7();
            @__parser.AddParsedSubObject(@__ctrl7);
            
            #line 61 "/panels/computer/media/popupfunctions.aspx.cs"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            
            #line default
            #line hidden
            usercontrols_button_ascx @__ctrl8 = this.@__BuildControl__control8();
            @__parser.AddParsedSubObject(@__ctrl8);
            
            #line 62 "/panels/computer/media/popupfunctions.aspx.cs"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            
            #line default
            #line hidden
            usercontrols_button_ascx @__ctrl9 = this.@__BuildControl__control9();
            @__parser.AddParsedSubObject(@__ctrl9);
            
            #line 64 "/panels/computer/media/popupfunctions.aspx.cs"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            
            #line default
            #line hidden
            usercontrols_button_ascx @__ctrl10 = this.@__BuildControl__control10();
            @__parser.AddParsedSubObject(@__ctrl10);
            
            #line 65 "/panels/computer/media/popupfunctions.aspx.cs"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            
            #line default
            #line hidden
            usercontrols_button_ascx @__ctrl11 = this.@__BuildControl__control11();
            @__parser.AddParsedSubObject(@__ctrl11);
            
            #line 68 "/panels/computer/media/popupfunctions.aspx.cs"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            
            #line default
            #line hidden
            usercontrols_button_ascx @__ctrl12 = this.@__BuildControl__control12();
            @__parser.AddParsedSubObject(@__ctrl12);
            
            #line 69 "/panels/computer/media/popupfunctions.aspx.cs"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            
            #line default
            #line hidden
            usercontrols_button_ascx @__ctrl13 = this.@__BuildControl__control13();
            @__parser.AddParsedSubObject(@__ctrl13);
            
            #line 70 "/panels/computer/media/popupfunctions.aspx.cs"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n      "));
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void @__BuildControlTree(System.Web.UI.Control @__ctrl) {
            
            #line 5 "/panels/computer/media/popupfunctions.aspx.cs"
            
            #line default
            #line hidden
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            
            #line 5 "/panels/computer/media/popupfunctions.aspx.cs"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n\r\n"));
            
            #line default
            #line hidden
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl1 = this.@__BuildControlpopup_outer();
            @__parser.AddParsedSubObject(@__ctrl1);
            
            #line 47 "/panels/computer/media/popupfunctions.aspx.cs"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n  "));
            
            #line default
            #line hidden
            // The button strip is a sibling of the popup div, not nested inside it. Both are
            // children of the UpdatePanel template.
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl2 = this.@__BuildControldiv_buttons();
            @__parser.AddParsedSubObject(@__ctrl2);
            
            #line 70 "/panels/computer/media/popupfunctions.aspx.cs"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n  \r\n"));
            
            #line default
            #line hidden
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private System.Web.UI.UpdatePanel @__BuildControlUpdatePanelMain() {
            System.Web.UI.UpdatePanel @__ctrl;
            
            #line 79 "/panels/computer/media/popupfunctions.aspx.cs"
            
            #line default
            #line hidden
            // An UpdatePanel needs a ScriptManager on the page. If neither this page nor the
            // master page supplies one, it throws during rendering.
            @__ctrl = new System.Web.UI.UpdatePanel();
            
            #line 79 "/panels/computer/media/popupfunctions.aspx.cs"
            this.UpdatePanelMain = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.TemplateControl = this;
            // The panel's content is built lazily from this template. The popup markup and every
            // button live inside the panel, so their click postbacks refresh only this region by
            // partial rendering.
            @__ctrl.ContentTemplate = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControlTree));
            @__ctrl.ID = "UpdatePanelMain";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void @__BuildControlMainContent(System.Web.UI.Control @__ctrl) {
            
            #line 2 "/panels/computer/media/popupfunctions.aspx.cs"
            
            #line default
            #line hidden
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            
            #line 2 "/panels/computer/media/popupfunctions.aspx.cs"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n  "));
            
            #line default
            #line hidden
            // The UpdatePanel is the only control of substance in MainContent. The literals around
            // it carry only whitespace.
            System.Web.UI.UpdatePanel @__ctrl1 = this.@__BuildControlUpdatePanelMain();
            @__parser.AddParsedSubObject(@__ctrl1);
            
            #line 79 "/panels/computer/media/popupfunctions.aspx.cs"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
            
            #line default
            #line hidden
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void @__BuildControlc__panels_computer_media_popupfunctions_aspx(panels_computer_media_popupfunctions_aspx @__ctrl) {
            
            #line 1 "/panels/computer/media/popupfunctions.aspx.cs"
            
            #line default
            #line hidden
            // This page has no markup of its own outside its content. Everything it renders sits
            // inside the placeholder "content" of the media pop-ups' master page.
            @__ctrl.MasterPageFile = "~/MasterPages/PopUpMedia.master";
            this.InitializeCulture();
            // The content is registered as a template, not built at once. The master page
            // instantiates it into its "content" placeholder, so the UpdatePanel and its buttons
            // exist only after the master has been applied.
            this.AddContentTemplate(@"content", new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControlMainContent)));
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            // The master page and the MainContent template must be set here, before the Init
            // stage. A master page assigned later in the lifecycle is rejected.
            this.@__BuildControlc__panels_computer_media_popupfunctions_aspx(this);
            this.AddWrappedFileDependencies(panels_computer_media_popupfunctions_aspx._fileDependencies);
            // This runs after the control tree and dependencies are set up, so posted form values,
            // query strings and cookies are checked once the page exists and before any handler
            // reads them.
            this.Request.ValidateInput();
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public override int GetTypeHashCode() {
            // This constant identifies the control layout for view state. If it differs between
            // the request that rendered the page and the postback, view state is treated as not
            // matching.
            return -189160184;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public override void ProcessRequest(System.Web.HttpContext context) {
            // Requests go straight to the page handler. Everything on this page is served through
            // the normal Page lifecycle.
            base.ProcessRequest(context);
        }
    }
}
