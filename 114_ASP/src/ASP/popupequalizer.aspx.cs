/*
 * Builds the page for an equalizer popup: a title div, a div of five sliders for volume, bass,
 * middle, treble and balance, and a blue Reset button, all inside an UpdatePanel that fills the
 * "Content" area of the default master page. FrameworkInitialize starts the chain:
 * __BuildControlTree sets the master page and registers __BuildControl__control3, which adds the
 * UpdatePanel from __BuildControl__control4, whose content template __BuildControl__control5
 * builds the title, slider div and button. Each builder stores its control in an inherited field
 * and hooks its Click event to an inherited handler. Two static fields, filled by the first
 * constructor call, hold the file dependency list that every later FrameworkInitialize call
 * reuses.
 */
#pragma warning disable 1591

namespace ASP
{
    /// <summary>
    /// The fields this class fills (popup_title, divbuttons, the five sliders, ButtonReset,
    /// UpdatePanelMain) and the click handlers it wires are not declared here, so they come from
    /// the base page class Panels_Computer_Media_PopUpEqualizer.
    /// </summary>
    public class panels_computer_media_popupequalizer_aspx : global::Panels_Computer_Media_PopUpEqualizer, System.Web.IHttpHandler
    {
        
        /// <summary>
        /// Static flag shared by every instance: once the first constructor sets it, later
        /// constructors skip rebuilding the dependency list.
        /// </summary>
        private static bool @__initialized;
        
        /// <summary>
        /// Static holder for the object returned by GetWrappedFileDependencies; FrameworkInitialize
        /// passes it to AddWrappedFileDependencies for each page instance.
        /// </summary>
        private static object @__stringResource;
        
        [System.Diagnostics.DebuggerNonUserCode()]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public panels_computer_media_popupequalizer_aspx()
        {
            string[] dependencies;
            // Set on every instance, before the one-time check, so each page knows its own
            // app-relative path.
            this.AppRelativeVirtualPath = @"~/panels/computer/media/popupequalizer.aspx";
            if ((global::ASP.panels_computer_media_popupequalizer_aspx.@__initialized == false))
            {
				// The array size must equal the number of paths assigned below; there are eight,
				// indices 0 to 7.
				dependencies = new string[8];
				dependencies[0] = "/Bloop_Asp/panels/computer/media/popupequalizer.aspx";
				dependencies[1] = "/Bloop_Asp/usercontrols/slider.ascx";
				dependencies[2] = "/Bloop_Asp/masterpages/alternative.master";
				dependencies[3] = "/Bloop_Asp/usercontrols/button.ascx";
				dependencies[4] = "/Bloop_Asp/masterpages/default.master";
				dependencies[5] = "/Bloop_Asp/scripts/jquery.js";
				dependencies[6] = "/Bloop_Asp/license.html";
				dependencies[7] = "/Bloop_Asp/usercontrols/scrolldrag.ascx";
				// The static resource is assigned before the flag is set to true, so a constructor
				// that sees the flag as true also finds the resource assigned.
				global::ASP.panels_computer_media_popupequalizer_aspx.@__stringResource = this.GetWrappedFileDependencies(dependencies);
				global::ASP.panels_computer_media_popupequalizer_aspx.@__initialized = true;
            }
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlpopup_title() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.popup_title = @__ctrl;
            @__ctrl.TemplateControl = this;
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("property", "ClientID");
            @__ctrl.ID = "popup_title";
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // Whitespace from the markup is kept as a literal child, so the title div starts out
            // holding only a line break and spaces.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private usercontrols_slider_ascx @__BuildControlSliderVolume() {
            usercontrols_slider_ascx @__ctrl;
            @__ctrl = new usercontrols_slider_ascx();
            // The field is assigned before the slider is initialized, so the page's handlers can
            // reach this slider through SliderVolume.
            this.SliderVolume = @__ctrl;
            // The control is attached to the current page before its ID and slider properties are
            // set.
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "SliderVolume";
            ((global::UserControls_Slider)(@__ctrl)).Width = 216;
            ((global::UserControls_Slider)(@__ctrl)).Height = 35;
            ((global::UserControls_Slider)(@__ctrl)).StepVal = 5d;
            ((global::UserControls_Slider)(@__ctrl)).MinVal = 0d;
            ((global::UserControls_Slider)(@__ctrl)).MaxVal = 255d;
            ((global::UserControls_Slider)(@__ctrl)).ActualVal = 0d;
            ((global::UserControls_Slider)(@__ctrl)).Click += new System.EventHandler(this.SliderVolumeClicked);
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private usercontrols_slider_ascx @__BuildControlSliderBass() {
            usercontrols_slider_ascx @__ctrl;
            @__ctrl = new usercontrols_slider_ascx();
            this.SliderBass = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "SliderBass";
            ((global::UserControls_Slider)(@__ctrl)).Width = 216;
            ((global::UserControls_Slider)(@__ctrl)).Height = 35;
            ((global::UserControls_Slider)(@__ctrl)).StepVal = 10d;
            ((global::UserControls_Slider)(@__ctrl)).MinVal = -127d;
            ((global::UserControls_Slider)(@__ctrl)).MaxVal = 127d;
            ((global::UserControls_Slider)(@__ctrl)).ActualVal = 0d;
            ((global::UserControls_Slider)(@__ctrl)).Click += new System.EventHandler(this.SliderBassClicked);
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private usercontrols_slider_ascx @__BuildControlSliderMiddle() {
            usercontrols_slider_ascx @__ctrl;
            @__ctrl = new usercontrols_slider_ascx();
            this.SliderMiddle = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "SliderMiddle";
            ((global::UserControls_Slider)(@__ctrl)).Width = 216;
            ((global::UserControls_Slider)(@__ctrl)).Height = 35;
            ((global::UserControls_Slider)(@__ctrl)).StepVal = 10d;
            ((global::UserControls_Slider)(@__ctrl)).MinVal = -127d;
            ((global::UserControls_Slider)(@__ctrl)).MaxVal = 127d;
            ((global::UserControls_Slider)(@__ctrl)).ActualVal = 0d;
            ((global::UserControls_Slider)(@__ctrl)).Click += new System.EventHandler(this.SliderMiddleClicked);
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private usercontrols_slider_ascx @__BuildControlSliderTreble() {
            usercontrols_slider_ascx @__ctrl;
            @__ctrl = new usercontrols_slider_ascx();
            this.SliderTreble = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "SliderTreble";
            ((global::UserControls_Slider)(@__ctrl)).Width = 216;
            ((global::UserControls_Slider)(@__ctrl)).Height = 35;
            ((global::UserControls_Slider)(@__ctrl)).StepVal = 10d;
            ((global::UserControls_Slider)(@__ctrl)).MinVal = -127d;
            ((global::UserControls_Slider)(@__ctrl)).MaxVal = 127d;
            ((global::UserControls_Slider)(@__ctrl)).ActualVal = 0d;
            ((global::UserControls_Slider)(@__ctrl)).Click += new System.EventHandler(this.SliderTrebleClicked);
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private usercontrols_slider_ascx @__BuildControlSliderBalance() {
            usercontrols_slider_ascx @__ctrl;
            @__ctrl = new usercontrols_slider_ascx();
            this.SliderBalance = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "SliderBalance";
            ((global::UserControls_Slider)(@__ctrl)).Width = 216;
            ((global::UserControls_Slider)(@__ctrl)).Height = 35;
            ((global::UserControls_Slider)(@__ctrl)).StepVal = 10d;
            ((global::UserControls_Slider)(@__ctrl)).MinVal = -127d;
            ((global::UserControls_Slider)(@__ctrl)).MaxVal = 127d;
            ((global::UserControls_Slider)(@__ctrl)).ActualVal = 0d;
            ((global::UserControls_Slider)(@__ctrl)).Click += new System.EventHandler(this.SliderBalanceClicked);
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControldivbuttons() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.divbuttons = @__ctrl;
            @__ctrl.TemplateControl = this;
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("property", "ClientID");
            @__ctrl.ID = "divbuttons";
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            // The sliders are added in the order volume, bass, middle, treble, balance, which is
            // the order they appear in the div; blank-line literals separate them.
            usercontrols_slider_ascx @__ctrl1 = this.@__BuildControlSliderVolume();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n        "));
            usercontrols_slider_ascx @__ctrl2 = this.@__BuildControlSliderBass();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n        "));
            usercontrols_slider_ascx @__ctrl3 = this.@__BuildControlSliderMiddle();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n        "));
            usercontrols_slider_ascx @__ctrl4 = this.@__BuildControlSliderTreble();
            @__parser.AddParsedSubObject(@__ctrl4);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n        "));
            usercontrols_slider_ascx @__ctrl5 = this.@__BuildControlSliderBalance();
            @__parser.AddParsedSubObject(@__ctrl5);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private usercontrols_button_ascx @__BuildControlButtonReset() {
            usercontrols_button_ascx @__ctrl;
            @__ctrl = new usercontrols_button_ascx();
            // The field is set before initialization, as with the sliders, so ButtonResetClicked
            // can reach the button through ButtonReset.
            this.ButtonReset = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonReset";
            ((global::UserControls_Button)(@__ctrl)).Color = "blue";
            ((global::UserControls_Button)(@__ctrl)).Text = "Reset";
            ((global::UserControls_Button)(@__ctrl)).Height = 30;
            ((global::UserControls_Button)(@__ctrl)).Click += new System.EventHandler(this.ButtonResetClicked);
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void @__BuildControl__control5(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl1 = this.@__BuildControlpopup_title();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl2 = this.@__BuildControldivbuttons();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            usercontrols_button_ascx @__ctrl3 = this.@__BuildControlButtonReset();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private global::System.Web.UI.UpdatePanel @__BuildControl__control4() {
            global::System.Web.UI.UpdatePanel @__ctrl;
            @__ctrl = new global::System.Web.UI.UpdatePanel();
            this.UpdatePanelMain = @__ctrl;
            @__ctrl.TemplateControl = this;
            // The template wraps __BuildControl__control5, so the title, sliders and button end up
            // inside the panel's content container rather than directly under the page.
            @__ctrl.ContentTemplate = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control5));
            @__ctrl.ID = "UpdatePanelMain";
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void @__BuildControl__control3(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
            global::System.Web.UI.UpdatePanel @__ctrl1 = this.@__BuildControl__control4();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void @__BuildControlTree(panels_computer_media_popupequalizer_aspx @__ctrl) {
            // The master page is set before content templates are added; AddContentTemplate below
            // registers content for one of its placeholders.
            @__ctrl.MasterPageFile = "~/masterpages/default.master";
            // Culture is set up before any content template is registered.
            this.InitializeCulture();
            // The "Content" key must match a ContentPlaceHolder ID in the master page for this
            // template to be shown.
            this.AddContentTemplate("Content", new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control3)));
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        protected override void FrameworkInitialize() {
            // The base class initializes first, then the control tree is declared on top of it.
            base.FrameworkInitialize();
            this.@__BuildControlTree(this);
            // Relies on the constructor having filled the static resource; every instance adds the
            // same shared dependency object.
            this.AddWrappedFileDependencies(global::ASP.panels_computer_media_popupequalizer_aspx.@__stringResource);
            // Turns on request validation for this request's input collections before any handler
            // reads form or query values.
            this.Request.ValidateInput();
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public override int GetTypeHashCode() {
            // Returns a fixed value for this page type.
            return -1813857150;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public override void ProcessRequest(System.Web.HttpContext context) {
            // The page adds no request handling of its own and passes the context straight to the
            // base implementation.
            base.ProcessRequest(context);
        }
    }
}
