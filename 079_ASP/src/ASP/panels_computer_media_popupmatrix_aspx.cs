/*
 * Builds the control tree for the PopUpMatrix page inside the PopUpMedia master page. A content
 * template holds an UpdatePanel, and that panel's template holds a media entry control in a
 * clickable div, followed by a volume label, a volume slider and a mute button.
 * FrameworkInitialize drives construction in a fixed order, reusing static data that the first
 * constructor fills once. Each control builder first asks WebObjectActivatorStandIn for an
 * instance as a service provider and otherwise calls the constructor directly. The slider and
 * button builders attach Click handlers defined on the base class.
 */
namespace ASP {
    using System;
    using System.Web;
    using System.Web.Caching;
    using System.Web.DynamicData;
    using System.Web.SessionState;
    using System.Web.Security;
    using System.Web.Profile;
    using System.Web.UI;
    using System.Globalization;
    using System.Resources;
    
    
    [System.Runtime.CompilerServices.CompilerGlobalScopeAttribute()]
    public class panels_computer_media_popupmatrix_aspx : global::Panels_Computer_Media_PopUpMatrix, System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler {
        
        /// <summary>
        /// Set true once the first constructor has read the string resource and built the
        /// dependency list, so later instances skip that block and reuse both static fields.
        /// </summary>
        private static bool @__initialized;
        
        /// <summary>
        /// Read once and then handed to SetStringResourcePointer at offset 0 on every instance in
        /// FrameworkInitialize.
        /// </summary>
        private static object @__stringResource;
        
        /// <summary>
        /// Wrapped dependency list built from the ten paths below; every instance adds it again in
        /// FrameworkInitialize.
        /// </summary>
        private static object @__fileDependencies;

        [global::System.Diagnostics.DebuggerNonUserCode()]
        public panels_computer_media_popupmatrix_aspx() {
            string[] dependencies;
            // Set on every instance, outside the one-time block, because the path belongs to the
            // instance, not to the shared static state.
            this.AppRelativeVirtualPath = "~/Panels/Computer/Media/PopUpMatrix.aspx";
            if ((ASP.panels_computer_media_popupmatrix_aspx.@__initialized == false)) {
                ASP.panels_computer_media_popupmatrix_aspx.@__stringResource = this.ReadStringResource();
                // Ten entries: this page and its code file, the master page and its code file, and
                // three user controls (button, slider, media entry), each listed with both markup
                // and code file.
                dependencies = new string[10];
                dependencies[0] = "~/MasterPages/PopUpMedia.master.cs";
                dependencies[1] = "~/UserControls/Button.ascx.cs";
                dependencies[2] = "~/UserControls/Button.ascx";
                dependencies[3] = "~/UserControls/Slider.ascx";
                dependencies[4] = "~/UserControls/MediaEntry.ascx";
                dependencies[5] = "~/Panels/Computer/Media/PopUpMatrix.aspx.cs";
                dependencies[6] = "~/UserControls/MediaEntry.ascx.cs";
                dependencies[7] = "~/MasterPages/PopUpMedia.master";
                dependencies[8] = "~/UserControls/Slider.ascx.cs";
                dependencies[9] = "~/Panels/Computer/Media/PopUpMatrix.aspx";
                ASP.panels_computer_media_popupmatrix_aspx.@__fileDependencies = this.GetWrappedFileDependencies(dependencies);
                ASP.panels_computer_media_popupmatrix_aspx.@__initialized = true;
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_mediaentry_ascx @__BuildControlmediaentry() {
            usercontrols_mediaentry_ascx @__ctrl;
            // The activator is read into _wasa only for the null test; GetService is called on a
            // second read of the property. A null result passes the cast and then fails with
            // NullReferenceException at InitializeAsUserControl.
            System.IServiceProvider _wasa = (System.IServiceProvider)global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((_wasa != null)) {
                @__ctrl = ((usercontrols_mediaentry_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_mediaentry_ascx))));
            }
            else {
                @__ctrl = new usercontrols_mediaentry_ascx();
            }
            // The field is assigned before initialization, so the base class holds the same
            // instance that goes into the tree.
            this.mediaentry = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "mediaentry";
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label @__BuildControl__control4() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider _wasa = (System.IServiceProvider)global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((_wasa != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            // The page's skin is applied before Text is set, so a skin cannot override the
            // resource text assigned next.
            @__ctrl.ApplyStyleSheetSkin(this);
            // Looks up key VOLUME in the global resource set Resource for the current culture; if
            // the lookup returns null, Convert.ToString yields an empty string, not an exception.
            @__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "VOLUME"), CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_slider_ascx @__BuildControlSliderVolume() {
            usercontrols_slider_ascx @__ctrl;
            System.IServiceProvider _wasa = (System.IServiceProvider)global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((_wasa != null)) {
                @__ctrl = ((usercontrols_slider_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_slider_ascx))));
            }
            else {
                @__ctrl = new usercontrols_slider_ascx();
            }
            this.SliderVolume = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "SliderVolume";
            // Box is 192 by 40. Range 0 to 255 with step 5 gives 51 steps and 52 positions (0, 5,
            // ..., 255), and the slider starts at 0.
            @__ctrl.Width = 192;
            @__ctrl.Height = 40;
            @__ctrl.StepVal = 5F;
            @__ctrl.MinVal = 0F;
            @__ctrl.MaxVal = 255F;
            @__ctrl.ActualVal = 0F;
            // Slider clicks are routed to SliderVolumeClicked on the base class.
            @__ctrl.Click += new System.EventHandler(this.SliderVolumeClicked);
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx @__BuildControlButtonMute() {
            usercontrols_button_ascx @__ctrl;
            System.IServiceProvider _wasa = (System.IServiceProvider)global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((_wasa != null)) {
                @__ctrl = ((usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new usercontrols_button_ascx();
            }
            this.ButtonMute = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            // Type, Symbol and Tooltip are plain strings passed to the button control; what they
            // change depends on that control.
            @__ctrl.Type = "Press";
            @__ctrl.ID = "ButtonMute";
            @__ctrl.Width = 40;
            @__ctrl.Height = 40;
            @__ctrl.Symbol = "tmi-sound-mute";
            @__ctrl.Tooltip = "Lautlos";
            // Mute clicks are routed to ButtonMuteClicked on the base class.
            @__ctrl.Click += new System.EventHandler(this.ButtonMuteClicked);
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControl__control5() {
            // This div is created directly, with no activator, and gets no ID or field, so only
            // its child button is reachable from code. It floats right, with 5px top padding.
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            @__ctrl.Attributes["style"] = "padding-top:5px;float:right";
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            usercontrols_button_ascx __ctrl1;
            __ctrl1 = this.@__BuildControlButtonMute();
            @__parser.AddParsedSubObject(__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControldivbuttons() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            // Unlike the inner div, this one gets a field, an ID and a TemplateControl, so the
            // base class can reach it by name.
            this.divbuttons = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.Attributes["style"] = "margin:5px";
            @__ctrl.ID = "divbuttons";
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // Children render in the order they are added: the label inside a popup_text div, then
            // the slider in a plain div, then the right-floated mute div.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        <div class=\"popup_text\">\r\n           "));
            System.Web.UI.WebControls.Label __ctrl1;
            __ctrl1 = this.@__BuildControl__control4();
            @__parser.AddParsedSubObject(__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        </div>\r\n\r\n        <div>\r\n            "));
            usercontrols_slider_ascx __ctrl2;
            __ctrl2 = this.@__BuildControlSliderVolume();
            @__parser.AddParsedSubObject(__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        </div>\r\n\r\n        "));
            System.Web.UI.HtmlControls.HtmlGenericControl __ctrl3;
            __ctrl3 = this.@__BuildControl__control5();
            @__parser.AddParsedSubObject(__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control3(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            // A click anywhere in this div calls manualPostBack on the parent window in client
            // script; the media entry control sits inside it.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n    <div onclick=\"parent.manualPostBack();\">\r\n        "));
            usercontrols_mediaentry_ascx __ctrl1;
            __ctrl1 = this.@__BuildControlmediaentry();
            @__parser.AddParsedSubObject(__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    </div>\r\n\r\n    "));
            System.Web.UI.HtmlControls.HtmlGenericControl __ctrl2;
            // The button block comes after the media entry div, so it renders below it inside the
            // same UpdatePanel.
            __ctrl2 = this.@__BuildControldivbuttons();
            @__parser.AddParsedSubObject(__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n"));
        }
        
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.UpdatePanel @__BuildControlUpdatePanelMain() {
            System.Web.UI.UpdatePanel @__ctrl;
            System.IServiceProvider _wasa = (System.IServiceProvider)global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((_wasa != null)) {
                @__ctrl = ((System.Web.UI.UpdatePanel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.UpdatePanel))));
            }
            else {
                @__ctrl = new System.Web.UI.UpdatePanel();
            }
            this.UpdatePanelMain = @__ctrl;
            @__ctrl.TemplateControl = this;
            // The panel's children are not built here: the template builder calls
            // __BuildControl__control3 later, when the panel instantiates its content.
            @__ctrl.ContentTemplate = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control3));
            @__ctrl.ID = "UpdatePanelMain";
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control2(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n"));
            System.Web.UI.UpdatePanel __ctrl1;
            __ctrl1 = this.@__BuildControlUpdatePanelMain();
            @__parser.AddParsedSubObject(__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n"));
        }
        
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControlTree(ASP.panels_computer_media_popupmatrix_aspx @__ctrl) {
            // The master page is set before the content template is registered; the key content
            // must match a placeholder ID in that master.
            @__ctrl.MasterPageFile = "~/MasterPages/PopUpMedia.master";
            // Culture is set up before any content template is registered, and so before the label
            // resolves its resource text.
            this.InitializeCulture();
            this.AddContentTemplate("content", new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control2)));
        }
        
        [global::System.Diagnostics.DebuggerNonUserCode()]
        protected override void FrameworkInitialize() {
            // Order matters here: the string resource pointer is set before the tree is built, and
            // the dependencies are added after the page is complete.
            base.FrameworkInitialize();
            this.SetStringResourcePointer(ASP.panels_computer_media_popupmatrix_aspx.@__stringResource, 0);
            this.@__BuildControlTree(this);
            this.AddWrappedFileDependencies(ASP.panels_computer_media_popupmatrix_aspx.@__fileDependencies);
            // Turns on ASP.NET request validation, so request collections are checked for
            // dangerous input when they are read.
            this.Request.ValidateInput();
        }
        
        [global::System.Diagnostics.DebuggerNonUserCode()]
        public override int GetTypeHashCode() {
            // Returns a constant rather than computing one, so every instance reports the same
            // value.
            return 1402579576;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCode()]
        public override void ProcessRequest(System.Web.HttpContext context) {
            // Adds nothing; it only passes the context to the base page's request handling.
            base.ProcessRequest(context);
        }
    }
}
