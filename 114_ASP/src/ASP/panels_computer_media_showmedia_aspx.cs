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

    public class panels_computer_media_showmedia_aspx : Panels_Computer_Media_ShowMedia, System.Web.IHttpHandler {
        
        private static bool @__initialized;
        
        private static object @__fileDependencies;
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public panels_computer_media_showmedia_aspx() {
            this.AppRelativeVirtualPath = "~/Panels/computer/media/ShowMedia.aspx";
            // The dependency list is built once per application domain and then shared by every
            // instance. If two first requests race, both build the same list, and the later
            // assignment replaces it with an equal value.
            if ((global::ASP.panels_computer_media_showmedia_aspx.@__initialized == false)) {
                string[] dependencies;
                // The array size must equal the number of assignments below, or the unfilled slots
                // stay null. Button.ascx appears once for each separate reference to it in the
                // markup, so it is listed five times.
                dependencies = new string [10];
                dependencies[0] = @"~/Panels/computer/media/ShowMedia.aspx";
                dependencies[1] = @"~/Panels/computer/media/ShowMedia.aspx.cs";
                dependencies[2] = @"~/Panels/computer/media/ShowMedia.aspx.designer.cs";
                dependencies[3] = @"~/UserControls/Button.ascx";
                dependencies[4] = @"~/UserControls/RefreshPicture.ascx";
                dependencies[5] = @"~/UserControls/Slider.ascx";
                dependencies[6] = @"~/UserControls/Button.ascx";
                dependencies[7] = @"~/UserControls/Button.ascx";
                dependencies[8] = @"~/UserControls/Button.ascx";
                dependencies[9] = @"~/UserControls/Button.ascx";
                // The list is stored in wrapped form so that FrameworkInitialize can attach it to
                // each instance without rebuilding it.
                global::ASP.panels_computer_media_showmedia_aspx.@__fileDependencies = this.GetWrappedFileDependencies(dependencies);
                global::ASP.panels_computer_media_showmedia_aspx.@__initialized = true;
            }
        }
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Literal @__BuildControlPanelName() {
            System.Web.UI.WebControls.Literal @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.Literal();
            // Each control is stored in its page field before it is configured. These fields are
            // how the code-behind reaches the controls.
            this.PanelName = @__ctrl;
            @__ctrl.ID = "PanelName";
            return @__ctrl;
        }
        
        /// <summary>
        /// The title's text comes from the PanelName literal. The code-behind sets the title by
        /// setting PanelName, not by setting the title directly.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlTitle @__BuildControlTitle1() {
            System.Web.UI.HtmlControls.HtmlTitle @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlTitle();
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            System.Web.UI.WebControls.Literal @__ctrl1;
            @__ctrl1 = this.@__BuildControlPanelName();
            @__parser.AddParsedSubObject(@__ctrl1);
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlLink @__BuildControlAltaVioStyleSheet() {
            System.Web.UI.HtmlControls.HtmlLink @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlLink();
            this.AltaVioStyleSheet = @__ctrl;
            @__ctrl.ID = "AltaVioStyleSheet";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("type", "text/css");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("rel", "stylesheet");
            // The "~" path is resolved against the application root when the link renders, so the
            // stylesheet is found from any page depth.
            @__ctrl.Href = "~/Styles/MainStyle.css";
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlLink @__BuildControlAltaVioStyleDisableSelection() {
            System.Web.UI.HtmlControls.HtmlLink @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlLink();
            this.AltaVioStyleDisableSelection = @__ctrl;
            @__ctrl.ID = "AltaVioStyleDisableSelection";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("type", "text/css");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("rel", "stylesheet");
            @__ctrl.Href = "~/Styles/DisableSelection.css";
            return @__ctrl;
        }
        
        /// <summary>
        /// The head holds the title first, then the main stylesheet, then DisableSelection.css.
        /// Since CSS rules later in the page win, the second file overrides the first where they
        /// conflict.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlHead @__BuildControlHead1() {
            System.Web.UI.HtmlControls.HtmlHead @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlHead("head");
            this.Head1 = @__ctrl;
            @__ctrl.ID = "Head1";
            System.Web.UI.HtmlControls.HtmlTitle @__ctrl1;
            @__ctrl1 = this.@__BuildControlTitle1();
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(@__ctrl1);
            System.Web.UI.HtmlControls.HtmlLink @__ctrl2;
            @__ctrl2 = this.@__BuildControlAltaVioStyleSheet();
            @__parser.AddParsedSubObject(@__ctrl2);
            System.Web.UI.HtmlControls.HtmlLink @__ctrl3;
            @__ctrl3 = this.@__BuildControlAltaVioStyleDisableSelection();
            @__parser.AddParsedSubObject(@__ctrl3);
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.ScriptReference @__BuildControlAjaxFileUpload() {
            System.Web.UI.ScriptReference @__ctrl;
            @__ctrl = new System.Web.UI.ScriptReference();
            @__ctrl.Path = "~/Scripts/AjaxFileUpload.js";
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.ScriptReference @__BuildControlDialog() {
            System.Web.UI.ScriptReference @__ctrl;
            @__ctrl = new System.Web.UI.ScriptReference();
            @__ctrl.Path = "~/Scripts/Dialog.js";
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.ScriptReference @__BuildControlUtilities() {
            System.Web.UI.ScriptReference @__ctrl;
            @__ctrl = new System.Web.UI.ScriptReference();
            @__ctrl.Path = "~/Scripts/Utilities.js";
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.ScriptReference @__BuildControlLocalization() {
            System.Web.UI.ScriptReference @__ctrl;
            @__ctrl = new System.Web.UI.ScriptReference();
            @__ctrl.Path = "~/Scripts/Localization.js";
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control9(System.Web.UI.ScriptReferenceCollection @__ctrl) {
            System.Web.UI.ScriptReference @__ctrl1;
            @__ctrl1 = this.@__BuildControlAjaxFileUpload();
            @__ctrl.Add(@__ctrl1);
            System.Web.UI.ScriptReference @__ctrl2;
            @__ctrl2 = this.@__BuildControlDialog();
            @__ctrl.Add(@__ctrl2);
            System.Web.UI.ScriptReference @__ctrl3;
            @__ctrl3 = this.@__BuildControlUtilities();
            @__ctrl.Add(@__ctrl3);
            System.Web.UI.ScriptReference @__ctrl4;
            @__ctrl4 = this.@__BuildControlLocalization();
            @__ctrl.Add(@__ctrl4);
        }
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.ScriptManager @__BuildControlMainScriptManager() {
            System.Web.UI.ScriptManager @__ctrl;
            @__ctrl = new System.Web.UI.ScriptManager();
            this.MainScriptManager = @__ctrl;
            @__ctrl.ID = "MainScriptManager";
            // Partial rendering lets the UpdatePanel and the timer refresh only the panel content.
            // With it off, every tick and button click becomes a full page postback.
            @__ctrl.EnablePartialRendering = true;
            // Scripts are registered in this order: AjaxFileUpload, Dialog, Utilities,
            // Localization. A script that relies on functions from another must come after it in
            // this list.
            this.@__BuildControl__control9(@__ctrl.Scripts);
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_refreshpicture_ascx @__BuildControlImgDisplay() {
            usercontrols_refreshpicture_ascx @__ctrl;
            @__ctrl = new usercontrols_refreshpicture_ascx();
            this.ImgDisplay = @__ctrl;
            global::System.Web.UI.UserControl @__ctrl1 = ((global::System.Web.UI.UserControl)(@__ctrl));
            // The user control is bound to the page before its ID and properties are set. This
            // keeps the property setters working on a control that already belongs to this page.
            @__ctrl1.InitializeAsUserControl(((global::System.Web.UI.Page)(this.Page)));
            @__ctrl.ID = "ImgDisplay";
            // These are the display strip's dimensions: 585 wide and 60 high.
            @__ctrl.Width = 585;
            @__ctrl.Height = 60;
            // The picture reloads every 1000 ms, independently of the panel timer. That is about
            // 20 picture reloads for each panel refresh.
            @__ctrl.RefreshSpeedInMillis = 1000;
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlDivDisplay() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.DivDisplay = @__ctrl;
            @__ctrl.ID = "DivDisplay";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "Display");
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            usercontrols_refreshpicture_ascx @__ctrl1;
            @__ctrl1 = this.@__BuildControlImgDisplay();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            return @__ctrl;
        }
        
        /// <summary>
        /// The timer sits inside UpdatePanelMain, so each tick raises an asynchronous postback that
        /// re-renders only that panel.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.Timer @__BuildControlAutoPostBack() {
            System.Web.UI.Timer @__ctrl;
            @__ctrl = new System.Web.UI.Timer();
            this.AutoPostBack = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "AutoPostBack";
            // The interval is 20000 ms, so the panel refreshes every 20 seconds.
            @__ctrl.Interval = 20000;
            return @__ctrl;
        }
        
        /// <summary>
        /// The hidden fields from Mode through PosY all start empty on each fresh render. After
        /// that, they carry whatever the browser posts back.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.HiddenField @__BuildControlMode() {
            System.Web.UI.WebControls.HiddenField @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.HiddenField();
            this.Mode = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "Mode";
            @__ctrl.Value = "";
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.HiddenField @__BuildControlSearchPattern() {
            System.Web.UI.WebControls.HiddenField @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.HiddenField();
            this.SearchPattern = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "SearchPattern";
            @__ctrl.Value = "";
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.HiddenField @__BuildControlCommand() {
            System.Web.UI.WebControls.HiddenField @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.HiddenField();
            this.Command = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "Command";
            @__ctrl.Value = "";
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.HiddenField @__BuildControlPosX() {
            System.Web.UI.WebControls.HiddenField @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.HiddenField();
            this.PosX = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "PosX";
            @__ctrl.Value = "";
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.HiddenField @__BuildControlPosY() {
            System.Web.UI.WebControls.HiddenField @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.HiddenField();
            this.PosY = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "PosY";
            @__ctrl.Value = "";
            return @__ctrl;
        }
        
        /// <summary>
        /// The value is the string "False", not a bool, so readers must compare it as text.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.HiddenField @__BuildControlIsPdaMode() {
            System.Web.UI.WebControls.HiddenField @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.HiddenField();
            this.IsPdaMode = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "IsPdaMode";
            @__ctrl.Value = "False";
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_button_ascx @__BuildControlButtonOff() {
            usercontrols_button_ascx @__ctrl;
            @__ctrl = new usercontrols_button_ascx();
            this.ButtonOff = @__ctrl;
            global::System.Web.UI.UserControl @__ctrl1 = ((global::System.Web.UI.UserControl)(@__ctrl));
            // The button is bound to the page first, before its properties are set and its Click
            // handler is attached. The same order is used for every button and for the slider
            // below.
            @__ctrl1.InitializeAsUserControl(((global::System.Web.UI.Page)(this.Page)));
            @__ctrl.ID = "ButtonOff";
            @__ctrl.Symbol = "E";
            @__ctrl.Color = "#F43";
            @__ctrl.Tooltip = "OFF";
            // Clicking this button posts back and runs ButtonOffClicked on the server.
            @__ctrl.Click += new System.EventHandler(this.ButtonOffClicked);
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_slider_ascx @__BuildControlSliderVolume() {
            usercontrols_slider_ascx @__ctrl;
            @__ctrl = new usercontrols_slider_ascx();
            this.SliderVolume = @__ctrl;
            global::System.Web.UI.UserControl @__ctrl1 = ((global::System.Web.UI.UserControl)(@__ctrl));
            @__ctrl1.InitializeAsUserControl(((global::System.Web.UI.Page)(this.Page)));
            @__ctrl.ID = "SliderVolume";
            // The slider is 266 wide.
            @__ctrl.Width = 266;
            // The volume slider starts at 0 and moves in steps of 10. SliderVolumeClicked receives
            // its changes.
            @__ctrl.StepVal = 10D;
            @__ctrl.ActualVal = 0D;
            @__ctrl.Click += new System.EventHandler(this.SliderVolumeClicked);
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_button_ascx @__BuildControlButtonMute() {
            usercontrols_button_ascx @__ctrl;
            @__ctrl = new usercontrols_button_ascx();
            this.ButtonMute = @__ctrl;
            global::System.Web.UI.UserControl @__ctrl1 = ((global::System.Web.UI.UserControl)(@__ctrl));
            @__ctrl1.InitializeAsUserControl(((global::System.Web.UI.Page)(this.Page)));
            // Type is a plain string, so a misspelled value is not caught when compiling. The
            // values used here are "Continuous", "Toggle" and "NoToggle".
            @__ctrl.Type = "Continuous";
            @__ctrl.ID = "ButtonMute";
            @__ctrl.Symbol = "O";
            @__ctrl.Tooltip = "MUTE";
            @__ctrl.Click += new System.EventHandler(this.ButtonMuteClicked);
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_button_ascx @__BuildControlButtonPlaylistPrev() {
            usercontrols_button_ascx @__ctrl;
            @__ctrl = new usercontrols_button_ascx();
            this.ButtonPlaylistPrev = @__ctrl;
            global::System.Web.UI.UserControl @__ctrl1 = ((global::System.Web.UI.UserControl)(@__ctrl));
            @__ctrl1.InitializeAsUserControl(((global::System.Web.UI.Page)(this.Page)));
            @__ctrl.ID = "ButtonPlaylistPrev";
            @__ctrl.Symbol = "r";
            @__ctrl.Color = "#F43";
            @__ctrl.Click += new System.EventHandler(this.ButtonPlaylistPrevClicked);
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_button_ascx @__BuildControlButtonPlaylistNext() {
            usercontrols_button_ascx @__ctrl;
            @__ctrl = new usercontrols_button_ascx();
            this.ButtonPlaylistNext = @__ctrl;
            global::System.Web.UI.UserControl @__ctrl1 = ((global::System.Web.UI.UserControl)(@__ctrl));
            @__ctrl1.InitializeAsUserControl(((global::System.Web.UI.Page)(this.Page)));
            @__ctrl.ID = "ButtonPlaylistNext";
            @__ctrl.Symbol = "s";
            @__ctrl.Color = "#F43";
            @__ctrl.Click += new System.EventHandler(this.ButtonPlaylistNextClicked);
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_button_ascx @__BuildControlButtonRandom() {
            usercontrols_button_ascx @__ctrl;
            @__ctrl = new usercontrols_button_ascx();
            this.ButtonRandom = @__ctrl;
            global::System.Web.UI.UserControl @__ctrl1 = ((global::System.Web.UI.UserControl)(@__ctrl));
            @__ctrl1.InitializeAsUserControl(((global::System.Web.UI.Page)(this.Page)));
            // A "Toggle" type button, like Loop below, differs from the "NoToggle" launcher
            // buttons further down.
            @__ctrl.Type = "Toggle";
            @__ctrl.ID = "ButtonRandom";
            @__ctrl.Symbol = "Q";
            @__ctrl.Color = "#F43";
            @__ctrl.Tooltip = "RANDOM";
            @__ctrl.Click += new System.EventHandler(this.ButtonRandomClicked);
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_button_ascx @__BuildControlButtonLoop() {
            usercontrols_button_ascx @__ctrl;
            @__ctrl = new usercontrols_button_ascx();
            this.ButtonLoop = @__ctrl;
            global::System.Web.UI.UserControl @__ctrl1 = ((global::System.Web.UI.UserControl)(@__ctrl));
            @__ctrl1.InitializeAsUserControl(((global::System.Web.UI.Page)(this.Page)));
            @__ctrl.Type = "Toggle";
            @__ctrl.ID = "ButtonLoop";
            @__ctrl.Symbol = "R";
            @__ctrl.Color = "#F43";
            @__ctrl.Tooltip = "LOOP";
            @__ctrl.Click += new System.EventHandler(this.ButtonLoopClicked);
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_button_ascx @__BuildControlButtonRadio() {
            usercontrols_button_ascx @__ctrl;
            @__ctrl = new usercontrols_button_ascx();
            this.ButtonRadio = @__ctrl;
            global::System.Web.UI.UserControl @__ctrl1 = ((global::System.Web.UI.UserControl)(@__ctrl));
            @__ctrl1.InitializeAsUserControl(((global::System.Web.UI.Page)(this.Page)));
            @__ctrl.Type = "NoToggle";
            @__ctrl.ID = "ButtonRadio";
            @__ctrl.Symbol = "H";
            // OnClientClick runs in the browser first. If the script returns false, the postback
            // is cancelled and ButtonRadioClicked does not run.
            @__ctrl.OnClientClick = "return OnClientClickButtonXXXX(this)";
            @__ctrl.SimpleMode = true;
            @__ctrl.Tooltip = "RADIO";
            @__ctrl.Click += new System.EventHandler(this.ButtonRadioClicked);
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_button_ascx @__BuildControlButtonFavorites() {
            usercontrols_button_ascx @__ctrl;
            @__ctrl = new usercontrols_button_ascx();
            this.ButtonFavorites = @__ctrl;
            global::System.Web.UI.UserControl @__ctrl1 = ((global::System.Web.UI.UserControl)(@__ctrl));
            @__ctrl1.InitializeAsUserControl(((global::System.Web.UI.Page)(this.Page)));
            @__ctrl.Type = "NoToggle";
            @__ctrl.ID = "ButtonFavorites";
            @__ctrl.Symbol = "I";
            // The same client script gates this postback. A false return skips
            // ButtonRadioFavoritesClicked.
            @__ctrl.OnClientClick = "return OnClientClickButtonXXXX(this)";
            @__ctrl.SimpleMode = true;
            @__ctrl.Tooltip = "RADIO - FAVORITES";
            @__ctrl.Click += new System.EventHandler(this.ButtonRadioFavoritesClicked);
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_button_ascx @__BuildControlButtonJukebox() {
            usercontrols_button_ascx @__ctrl;
            @__ctrl = new usercontrols_button_ascx();
            this.ButtonJukebox = @__ctrl;
            global::System.Web.UI.UserControl @__ctrl1 = ((global::System.Web.UI.UserControl)(@__ctrl));
            @__ctrl1.InitializeAsUserControl(((global::System.Web.UI.Page)(this.Page)));
            @__ctrl.Type = "NoToggle";
            @__ctrl.ID = "ButtonJukebox";
            @__ctrl.Symbol = "J";
            @__ctrl.OnClientClick = "return OnClientClickButtonXXXX(this)";
            @__ctrl.SimpleMode = true;
            @__ctrl.Tooltip = "JUKEBOX";
            @__ctrl.Click += new System.EventHandler(this.ButtonJukeboxClicked);
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_button_ascx @__BuildControlButtonPlaylists() {
            usercontrols_button_ascx @__ctrl;
            @__ctrl = new usercontrols_button_ascx();
            this.ButtonPlaylists = @__ctrl;
            global::System.Web.UI.UserControl @__ctrl1 = ((global::System.Web.UI.UserControl)(@__ctrl));
            @__ctrl1.InitializeAsUserControl(((global::System.Web.UI.Page)(this.Page)));
            @__ctrl.Type = "NoToggle";
            @__ctrl.ID = "ButtonPlaylists";
            @__ctrl.Symbol = "j";
            @__ctrl.OnClientClick = "return OnClientClickButtonXXXX(this)";
            @__ctrl.SimpleMode = true;
            @__ctrl.Tooltip = "JUKEBOX - PLAYLIST";
            @__ctrl.Click += new System.EventHandler(this.ButtonJukeboxPlaylistClicked);
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_button_ascx @__BuildControlButtonInputs() {
            usercontrols_button_ascx @__ctrl;
            @__ctrl = new usercontrols_button_ascx();
            this.ButtonInputs = @__ctrl;
            global::System.Web.UI.UserControl @__ctrl1 = ((global::System.Web.UI.UserControl)(@__ctrl));
            @__ctrl1.InitializeAsUserControl(((global::System.Web.UI.Page)(this.Page)));
            @__ctrl.Type = "NoToggle";
            @__ctrl.ID = "ButtonInputs";
            @__ctrl.Symbol = "g";
            @__ctrl.OnClientClick = "return OnClientClickButtonXXXX(this)";
            @__ctrl.SimpleMode = true;
            @__ctrl.Tooltip = "INPUTS";
            @__ctrl.Click += new System.EventHandler(this.ButtonInputsClicked);
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_button_ascx @__BuildControlButtonMatrix() {
            usercontrols_button_ascx @__ctrl;
            @__ctrl = new usercontrols_button_ascx();
            this.ButtonMatrix = @__ctrl;
            global::System.Web.UI.UserControl @__ctrl1 = ((global::System.Web.UI.UserControl)(@__ctrl));
            @__ctrl1.InitializeAsUserControl(((global::System.Web.UI.Page)(this.Page)));
            @__ctrl.Type = "NoToggle";
            @__ctrl.ID = "ButtonMatrix";
            @__ctrl.Symbol = "<";
            @__ctrl.OnClientClick = "return OnClientClickButtonXXXX(this)";
            @__ctrl.SimpleMode = true;
            @__ctrl.Tooltip = "MATRIX";
            @__ctrl.Click += new System.EventHandler(this.ButtonMatrixClicked);
            return @__ctrl;
        }
        
        /// <summary>
        /// ButtonTODO1 has empty text and no Click handler, so clicking it raises no server event
        /// on this page. ButtonTODO2 and ButtonTODO3 are built the same way.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_button_ascx @__BuildControlButtonTODO1() {
            usercontrols_button_ascx @__ctrl;
            @__ctrl = new usercontrols_button_ascx();
            this.ButtonTODO1 = @__ctrl;
            global::System.Web.UI.UserControl @__ctrl1 = ((global::System.Web.UI.UserControl)(@__ctrl));
            @__ctrl1.InitializeAsUserControl(((global::System.Web.UI.Page)(this.Page)));
            @__ctrl.Type = "NoToggle";
            @__ctrl.ID = "ButtonTODO1";
            @__ctrl.Opaque = "true";
            @__ctrl.Text = "";
            // Text size is given as a CSS percentage, 250%.
            @__ctrl.TextSize = "250%";
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_button_ascx @__BuildControlButtonTODO2() {
            usercontrols_button_ascx @__ctrl;
            @__ctrl = new usercontrols_button_ascx();
            this.ButtonTODO2 = @__ctrl;
            global::System.Web.UI.UserControl @__ctrl1 = ((global::System.Web.UI.UserControl)(@__ctrl));
            @__ctrl1.InitializeAsUserControl(((global::System.Web.UI.Page)(this.Page)));
            @__ctrl.Type = "NoToggle";
            @__ctrl.ID = "ButtonTODO2";
            @__ctrl.Opaque = "true";
            @__ctrl.Text = "";
            @__ctrl.TextSize = "250%";
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_button_ascx @__BuildControlButtonTODO3() {
            usercontrols_button_ascx @__ctrl;
            @__ctrl = new usercontrols_button_ascx();
            this.ButtonTODO3 = @__ctrl;
            global::System.Web.UI.UserControl @__ctrl1 = ((global::System.Web.UI.UserControl)(@__ctrl));
            @__ctrl1.InitializeAsUserControl(((global::System.Web.UI.Page)(this.Page)));
            @__ctrl.Type = "NoToggle";
            @__ctrl.ID = "ButtonTODO3";
            @__ctrl.Opaque = "true";
            @__ctrl.Text = "";
            @__ctrl.TextSize = "250%";
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_button_ascx @__BuildControlButtonConfig() {
            usercontrols_button_ascx @__ctrl;
            @__ctrl = new usercontrols_button_ascx();
            this.ButtonConfig = @__ctrl;
            global::System.Web.UI.UserControl @__ctrl1 = ((global::System.Web.UI.UserControl)(@__ctrl));
            @__ctrl1.InitializeAsUserControl(((global::System.Web.UI.Page)(this.Page)));
            @__ctrl.Type = "NoToggle";
            @__ctrl.ID = "ButtonConfig";
            @__ctrl.Symbol = "k";
            @__ctrl.Color = "#F43";
            @__ctrl.OnClientClick = "return OnClientClickButtonXXXX(this)";
            @__ctrl.Tooltip = "CONFIG";
            @__ctrl.Click += new System.EventHandler(this.ButtonConfigClicked);
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_button_ascx @__BuildControlButtonEqualizer() {
            usercontrols_button_ascx @__ctrl;
            @__ctrl = new usercontrols_button_ascx();
            this.ButtonEqualizer = @__ctrl;
            global::System.Web.UI.UserControl @__ctrl1 = ((global::System.Web.UI.UserControl)(@__ctrl));
            @__ctrl1.InitializeAsUserControl(((global::System.Web.UI.Page)(this.Page)));
            @__ctrl.Type = "NoToggle";
            @__ctrl.ID = "ButtonEqualizer";
            @__ctrl.Symbol = "F";
            @__ctrl.Color = "#F43";
            @__ctrl.OnClientClick = "return OnClientClickButtonXXXX(this)";
            @__ctrl.Tooltip = "EQUALIZER";
            @__ctrl.Click += new System.EventHandler(this.ButtonEqualizerClicked);
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_button_ascx @__BuildControlButtonFunctions() {
            usercontrols_button_ascx @__ctrl;
            @__ctrl = new usercontrols_button_ascx();
            this.ButtonFunctions = @__ctrl;
            global::System.Web.UI.UserControl @__ctrl1 = ((global::System.Web.UI.UserControl)(@__ctrl));
            @__ctrl1.InitializeAsUserControl(((global::System.Web.UI.Page)(this.Page)));
            @__ctrl.Type = "NoToggle";
            @__ctrl.ID = "ButtonFunctions";
            @__ctrl.Symbol = "m";
            @__ctrl.Color = "#F43";
            @__ctrl.OnClientClick = "return OnClientClickButtonXXXX(this)";
            @__ctrl.Tooltip = "FUNCTIONS";
            @__ctrl.Click += new System.EventHandler(this.ButtonFunctionsClicked);
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlDivCommand() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.DivCommand = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "DivCommand";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "Command");
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            usercontrols_button_ascx @__ctrl1;
            @__ctrl1 = this.@__BuildControlButtonOff();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            usercontrols_slider_ascx @__ctrl2;
            @__ctrl2 = this.@__BuildControlSliderVolume();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            usercontrols_button_ascx @__ctrl3;
            @__ctrl3 = this.@__BuildControlButtonMute();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            usercontrols_button_ascx @__ctrl4;
            @__ctrl4 = this.@__BuildControlButtonPlaylistPrev();
            @__parser.AddParsedSubObject(@__ctrl4);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            usercontrols_button_ascx @__ctrl5;
            @__ctrl5 = this.@__BuildControlButtonPlaylistNext();
            @__parser.AddParsedSubObject(@__ctrl5);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            usercontrols_button_ascx @__ctrl6;
            @__ctrl6 = this.@__BuildControlButtonRandom();
            @__parser.AddParsedSubObject(@__ctrl6);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            usercontrols_button_ascx @__ctrl7;
            @__ctrl7 = this.@__BuildControlButtonLoop();
            @__parser.AddParsedSubObject(@__ctrl7);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            usercontrols_button_ascx @__ctrl8;
            @__ctrl8 = this.@__BuildControlButtonRadio();
            @__parser.AddParsedSubObject(@__ctrl8);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            usercontrols_button_ascx @__ctrl9;
            @__ctrl9 = this.@__BuildControlButtonFavorites();
            @__parser.AddParsedSubObject(@__ctrl9);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            usercontrols_button_ascx @__ctrl10;
            @__ctrl10 = this.@__BuildControlButtonJukebox();
            @__parser.AddParsedSubObject(@__ctrl10);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            usercontrols_button_ascx @__ctrl11;
            @__ctrl11 = this.@__BuildControlButtonPlaylists();
            @__parser.AddParsedSubObject(@__ctrl11);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            usercontrols_button_ascx @__ctrl12;
            @__ctrl12 = this.@__BuildControlButtonInputs();
            @__parser.AddParsedSubObject(@__ctrl12);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            usercontrols_button_ascx @__ctrl13;
            @__ctrl13 = this.@__BuildControlButtonMatrix();
            @__parser.AddParsedSubObject(@__ctrl13);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            usercontrols_button_ascx @__ctrl14;
            @__ctrl14 = this.@__BuildControlButtonTODO1();
            @__parser.AddParsedSubObject(@__ctrl14);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            usercontrols_button_ascx @__ctrl15;
            @__ctrl15 = this.@__BuildControlButtonTODO2();
            @__parser.AddParsedSubObject(@__ctrl15);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            usercontrols_button_ascx @__ctrl16;
            @__ctrl16 = this.@__BuildControlButtonTODO3();
            @__parser.AddParsedSubObject(@__ctrl16);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            usercontrols_button_ascx @__ctrl17;
            @__ctrl17 = this.@__BuildControlButtonConfig();
            @__parser.AddParsedSubObject(@__ctrl17);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            usercontrols_button_ascx @__ctrl18;
            @__ctrl18 = this.@__BuildControlButtonEqualizer();
            @__parser.AddParsedSubObject(@__ctrl18);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            usercontrols_button_ascx @__ctrl19;
            @__ctrl19 = this.@__BuildControlButtonFunctions();
            @__parser.AddParsedSubObject(@__ctrl19);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlParentEntries() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.ParentEntries = @__ctrl;
            @__ctrl.ID = "ParentEntries";
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlDivHorizontalLine() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.DivHorizontalLine = @__ctrl;
            @__ctrl.ID = "DivHorizontalLine";
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // The separator div holds only a dash surrounded by whitespace.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    -\r\n                "));
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlMediaEntries() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.MediaEntries = @__ctrl;
            @__ctrl.ID = "MediaEntries";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "HoverToSelect");
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlInfo() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.Info = @__ctrl;
            @__ctrl.ID = "Info";
            return @__ctrl;
        }
        
        /// <summary>
        /// DivEntries holds four children in this order: ParentEntries, a separator line,
        /// MediaEntries and Info.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlDivEntries() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.DivEntries = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "DivEntries";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "Entries");
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl1;
            @__ctrl1 = this.@__BuildControlParentEntries();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl2;
            @__ctrl2 = this.@__BuildControlDivHorizontalLine();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl3;
            @__ctrl3 = this.@__BuildControlMediaEntries();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl4;
            @__ctrl4 = this.@__BuildControlInfo();
            @__parser.AddParsedSubObject(@__ctrl4);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            return @__ctrl;
        }
        
        /// <summary>
        /// The field and ID are spelled "AniamtedLoading". The code-behind and any script must use
        /// that exact spelling.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlImage @__BuildControlAniamtedLoading() {
            System.Web.UI.HtmlControls.HtmlImage @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlImage();
            this.AniamtedLoading = @__ctrl;
            @__ctrl.ID = "AniamtedLoading";
            @__ctrl.Alt = "";
            // The "~" path is resolved against the application root when the image renders.
            @__ctrl.Src = "~/Images/DisplayLoading.gif";
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlDivAnimatedLoading() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.DivAnimatedLoading = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "DivAnimatedLoading";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "AnimatedLoading");
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\t\t\t\t\t\t"));
            System.Web.UI.HtmlControls.HtmlImage @__ctrl1;
            @__ctrl1 = this.@__BuildControlAniamtedLoading();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\t\t\t\t"));
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlIFramePanel() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("iframe");
            this.IFramePanel = @__ctrl;
            @__ctrl.ID = "IFramePanel";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("width", "100%");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("height", "100%");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("frameborder", "0");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("src", "about:blank");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("allowtransparency", "true");
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\t\t\t\t\t\t"));
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlDivPanel() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.DivPanel = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "DivPanel";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "Panel");
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\t\t\t\t\t"));
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl1;
            @__ctrl1 = this.@__BuildControlIFramePanel();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\t\t\t\t"));
            return @__ctrl;
        }
        
        /// <summary>
        /// The server-side value starts at "0" on each fresh render.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlInputHidden @__BuildControlActivePopUp() {
            System.Web.UI.HtmlControls.HtmlInputHidden @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlInputHidden();
            this.ActivePopUp = @__ctrl;
            @__ctrl.TemplateControl = this;
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("runat", "Server");
            @__ctrl.ID = "ActivePopUp";
            // Name is set to the same value as ID, so the posted form key matches the ID.
            @__ctrl.Name = "ActivePopUp";
            @__ctrl.Value = "0";
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlIFramePopUp1() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("iframe");
            this.IFramePopUp1 = @__ctrl;
            @__ctrl.TemplateControl = this;
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("id", "IFramePopUp1");
            @__ctrl.ID = "IFramePopUp1";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("name", "IFramePopUp1");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("width", "100%");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("height", "100%");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("frameborder", "0");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("allowtransparency", "true");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("src", "/CEventsNet-NEW/Panels/Modules/File/GetFile.aspx");
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlIFramePopUp2() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("iframe");
            this.IFramePopUp2 = @__ctrl;
            @__ctrl.TemplateControl = this;
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("id", "IFramePopUp2");
            @__ctrl.ID = "IFramePopUp2";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("name", "IFramePopUp2");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("width", "100%");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("height", "100%");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("frameborder", "0");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("allowtransparency", "true");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("src", "/CEventsNet-NEW/Panels/Computer/Plugins/Flash/Flash.aspx?" +
                    "filter=YouTube%20Videos&extension=swf&maxCount=5");
            return @__ctrl;
        }
        
        /// <summary>
        /// This template builds the content of UpdatePanelMain in render order. It creates the
        /// timer, the hidden fields, the command bar, the entries, the loading indicator, the
        /// panel, the pop-up marker and the two off-screen pop-up frames.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control2(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            System.Web.UI.Timer @__ctrl1;
            @__ctrl1 = this.@__BuildControlAutoPostBack();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            System.Web.UI.WebControls.HiddenField @__ctrl2;
            @__ctrl2 = this.@__BuildControlMode();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            System.Web.UI.WebControls.HiddenField @__ctrl3;
            @__ctrl3 = this.@__BuildControlSearchPattern();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            System.Web.UI.WebControls.HiddenField @__ctrl4;
            @__ctrl4 = this.@__BuildControlCommand();
            @__parser.AddParsedSubObject(@__ctrl4);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            System.Web.UI.WebControls.HiddenField @__ctrl5;
            @__ctrl5 = this.@__BuildControlPosX();
            @__parser.AddParsedSubObject(@__ctrl5);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            System.Web.UI.WebControls.HiddenField @__ctrl6;
            @__ctrl6 = this.@__BuildControlPosY();
            @__parser.AddParsedSubObject(@__ctrl6);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            System.Web.UI.WebControls.HiddenField @__ctrl7;
            @__ctrl7 = this.@__BuildControlIsPdaMode();
            @__parser.AddParsedSubObject(@__ctrl7);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl8;
            @__ctrl8 = this.@__BuildControlDivCommand();
            @__parser.AddParsedSubObject(@__ctrl8);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl9;
            @__ctrl9 = this.@__BuildControlDivEntries();
            @__parser.AddParsedSubObject(@__ctrl9);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl10;
            @__ctrl10 = this.@__BuildControlDivAnimatedLoading();
            @__parser.AddParsedSubObject(@__ctrl10);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl11;
            @__ctrl11 = this.@__BuildControlDivPanel();
            @__parser.AddParsedSubObject(@__ctrl11);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            System.Web.UI.HtmlControls.HtmlInputHidden @__ctrl12;
            @__ctrl12 = this.@__BuildControlActivePopUp();
            @__parser.AddParsedSubObject(@__ctrl12);
            // The existing markup comment explains why these wrappers exist. Each one is placed at
            // left -300px with width 250px, so its right edge is at -50px and it is fully
            // off-screen. The second wrapper starts at top 300px, so it does not overlap the
            // first, which spans 0 to 250px.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"
                <!-- The following is part of the hack needed to disable highlighting in CKEditor inside a dialog -->
                <div style=""position:absolute; left:-300px; top:0; width:250px; height:250px;"">
			        "));
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl13;
            @__ctrl13 = this.@__BuildControlIFramePopUp1();
            @__parser.AddParsedSubObject(@__ctrl13);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"
                </div>
                <div style=""position:absolute; left:-300px; top:300px; width:250px; height:250px;"">
			        "));
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl14;
            @__ctrl14 = this.@__BuildControlIFramePopUp2();
            @__parser.AddParsedSubObject(@__ctrl14);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"
                </div>
            "));
        }
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.UpdatePanel @__BuildControlUpdatePanelMain() {
            System.Web.UI.UpdatePanel @__ctrl;
            @__ctrl = new System.Web.UI.UpdatePanel();
            this.UpdatePanelMain = @__ctrl;
            // The content template is built only when the UpdatePanel instantiates it. Until then
            // the timer, hidden fields, command buttons, entry lists and iframes inside it do not
            // exist, and their fields on this page stay null. Code that runs earlier must not
            // touch them.
            @__ctrl.ContentTemplate = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control2));
            @__ctrl.ID = "UpdatePanelMain";
            return @__ctrl;
        }
        
        /// <summary>
        /// The ScriptManager is added before the UpdatePanel. An UpdatePanel requires a
        /// ScriptManager on the page and cannot work without one.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlForm @__BuildControlMainForm() {
            System.Web.UI.HtmlControls.HtmlForm @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlForm();
            this.MainForm = @__ctrl;
            @__ctrl.ID = "MainForm";
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\t\t\t"));
            System.Web.UI.ScriptManager @__ctrl1;
            @__ctrl1 = this.@__BuildControlMainScriptManager();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\t\t\t"));
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl2;
            // The display sits outside the UpdatePanel, so panel refreshes do not re-render it. It
            // reloads only through its own refresh interval.
            @__ctrl2 = this.@__BuildControlDivDisplay();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\t\t\t"));
            System.Web.UI.UpdatePanel @__ctrl3;
            @__ctrl3 = this.@__BuildControlUpdatePanelMain();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\t\t"));
            return @__ctrl;
        }
        
        /// <summary>
        /// The page gets three top-level children: a newline literal, the head, and the form, each
        /// followed by a newline literal.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlTree(panels_computer_media_showmedia_aspx @__ctrl) {
            // Culture is set before any control is created. Values parsed or formatted while the
            // tree is built then use the request's culture.
            this.InitializeCulture();
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
            System.Web.UI.HtmlControls.HtmlHead @__ctrl1;
            @__ctrl1 = this.@__BuildControlHead1();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
            System.Web.UI.HtmlControls.HtmlForm @__ctrl2;
            @__ctrl2 = this.@__BuildControlMainForm();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
        }
        
        /// <summary>
        /// This runs before any page event. Order matters: the base class sets up first, then the
        /// control tree is built, then file dependencies are attached, and last input validation is
        /// switched on.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            this.@__BuildControlTree(this);
            // This attaches the shared list built once in the constructor. If the page or any
            // listed control file changes, the cached compiled page becomes stale.
            this.AddWrappedFileDependencies(global::ASP.panels_computer_media_showmedia_aspx.@__fileDependencies);
            // This turns on request validation. The Form, QueryString and Cookies collections are
            // checked when they are read, not here. It must stay ahead of any handler that reads
            // posted values, such as the hidden fields below, so those reads get checked.
            this.Request.ValidateInput();
        }
        
        /// <summary>
        /// Returns a fixed value that the page framework folds into its view state checks. State
        /// posted back from a page type that returns a different value is not accepted. Keep it
        /// stable unless the page layout changes.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public override int GetTypeHashCode() {
            return 733724256;
        }
        
        /// <summary>
        /// This passes straight to the base page. It is here so the class fulfils IHttpHandler
        /// directly.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public override void ProcessRequest(System.Web.HttpContext context) {
            base.ProcessRequest(context);
        }
    }
}
