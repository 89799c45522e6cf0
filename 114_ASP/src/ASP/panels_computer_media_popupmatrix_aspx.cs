/*
 * Builds the control tree for a media popup page and serves it as an HTTP handler over the
 * Panels_Computer_Media_PopUpMatrix base class. The constructor records the page's virtual path.
 * The first instance also stores a file-dependency list that later instances share.
 * FrameworkInitialize binds the page to a master page and registers a "Body" content template.
 * Running that template creates an UpdatePanel, whose own template builds a media entry control
 * plus a div holding a volume slider and a table with a mute button. Each builder stores its named
 * control in an inherited field and wires slider and button clicks to base-class handlers.
 */
namespace ASP {
    using System;
    using System.Web;
    using System.Web.UI;
    using System.Web.UI.HtmlControls;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;

    /// <summary>
    /// panels_computer_media_popupmatrix_aspx
    /// </summary>
    public class panels_computer_media_popupmatrix_aspx : global::Panels_Computer_Media_PopUpMatrix, System.Web.IHttpHandler {
        /// <summary>
        /// Static, so it is shared by every instance. Once true, later constructions skip
        /// rebuilding the dependency list.
        /// </summary>
        private static bool __initialized;
        /// <summary>
        /// Holds the wrapped dependency list built once in the constructor. FrameworkInitialize
        /// adds it to each instance.
        /// </summary>
        private static object @__fileDependencies;

        [System.Diagnostics.DebuggerNonUserCode()]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public panels_computer_media_popupmatrix_aspx() {
            string[] dependencies;
            // Set before the initialization check, so every instance carries its path, not just
            // the first.
            this.AppRelativeVirtualPath = @"~/panels/computer/media/popupmatrix.aspx";
            if ((panels_computer_media_popupmatrix_aspx.__initialized == false)) {
                // Ten entries: the page, its master, three user-control markup files and five code
                // files. The array size and the indices below must change together.
                dependencies = new string[10];
                dependencies[0] = @"/PuertaMia/panels/computer/media/popupmatrix.aspx";
                dependencies[1] = @"/PuertaMia/Master/Entry.master";
                dependencies[2] = @"/PuertaMia/UserControls/Slider.ascx";
                dependencies[3] = @"/PuertaMia/UserControls/button.ascx";
                dependencies[4] = @"/PuertaMia/UserControls/MediaEntry.ascx";
                dependencies[5] = @"/PuertaMia/App_Code/UserControls_Slider.cs";
                dependencies[6] = @"/PuertaMia/App_Code/UserControls_Button.cs";
                dependencies[7] = @"/PuertaMia/App_Code/Panels_Computer_Media_PopUpMatrix.cs";
                dependencies[8] = @"/PuertaMia/App_Code/UserControls_MediaEntry_PopUp.cs";
                dependencies[9] = @"/PuertaMia/App_Code/UserControls_MediaEntry.cs";
                panels_computer_media_popupmatrix_aspx.@__fileDependencies = this.GetWrappedFileDependencies(dependencies);
                // Set only after the dependency field is filled, so an instance that sees true
                // also finds the list present.
                panels_computer_media_popupmatrix_aspx.__initialized = true;
            }
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private usercontrols_mediaentry_ascx @__BuildControl__control2() {
            usercontrols_mediaentry_ascx @__ctrl;

            @__ctrl = new usercontrols_mediaentry_ascx();
            // The inherited field is assigned before initialization, so the base class refers to
            // this exact instance.
            this.mediaentry = @__ctrl;
            // Attaches the user control to the current page before its ID and other properties are
            // applied.
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "mediaentry";
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private usercontrols_slider_ascx @__BuildControl__control4() {
            usercontrols_slider_ascx @__ctrl;

            @__ctrl = new usercontrols_slider_ascx();
            this.SliderVolume = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "SliderVolume";
            @__ctrl.Width = 192;
            @__ctrl.Height = 40;
            // Since 255 is a multiple of 5, a range of 0 to 255 in steps of 5 has 52 values and
            // ends exactly on MaxVal.
            @__ctrl.StepVal = 5;
            @__ctrl.MinVal = 0;
            @__ctrl.MaxVal = 255;
            // Starts at 0, the bottom of the range set above.
            @__ctrl.ActualVal = 0;
            // Slider clicks go to a handler on the base class. Without this line the slider raises
            // events that nothing receives.
            @__ctrl.Click += new System.EventHandler(this.SliderVolumeClicked);
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private usercontrols_button_ascx @__BuildControl__control5() {
            usercontrols_button_ascx @__ctrl;

            @__ctrl = new usercontrols_button_ascx();
            this.ButtonMute = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            // Type and Symbol are passed through as plain strings. The button control decides what
            // they mean.
            @__ctrl.Type = "Type1";
            @__ctrl.ID = "ButtonMute";
            @__ctrl.Width = 40;
            @__ctrl.Height = 40;
            @__ctrl.Symbol = "volume_mute";
            @__ctrl.Tooltip = "Mute";
            // Mute clicks are routed to the base-class handler, in the same way as the slider.
            @__ctrl.Click += new System.EventHandler(this.ButtonMuteClicked);
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControldivForm() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            global::UserControls_Button @__ctrl3;

            // Despite the method name, this creates a table element. It gets no ID and no field,
            // so other code reaches it only through the control tree.
            @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("table");
            @__ctrl.Attributes["style"] = "width:100%;height:100%";
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // Opens a row, a cell and a 40px grey box that holds the mute button. The literal
            // added after the button closes these in reverse order, so the two strings must stay
            // balanced.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\t\t\t\t\r\n                        <tr><td>\r\n\t\t\t\t\t\t<div style=\"display:tab" +
                    "le; overflow : hidden;width:100%;height:40px;background-color : #a8a8a8; borde" +
                    "r : 2px ridge #A8A8A8\">\r\n\t\t\t\t\t\t\r\n\t\t\t\t\t\t"));
            // The mute button is created here, between the two literals, so it renders inside the
            // grey box.
            @__ctrl3 = this.@__BuildControl__control5();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\t\t\t\t\t\t</div>\r\n\t\t\t\t\t</td></tr>\r\n\t\t\t\t"));
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControldivbuttons() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            usercontrols_slider_ascx @__ctrl1;
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl2;

            @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            // Stored in an inherited field so base-class code can reach the div that holds the
            // slider and the button table.
            this.divbuttons = @__ctrl;
            // Links the div to this page as its template control, so it resolves relative to the
            // page.
            @__ctrl.TemplateControl = this;
            @__ctrl.Attributes["style"] = "display:table; width: 100%;height:100px";
            @__ctrl.ID = "divbuttons";
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\t\t\t\t"));
            // The children are added in render order: slider first, then the button table, with
            // whitespace literals between them.
            @__ctrl1 = this.@__BuildControl__control4();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\t\t\t\t"));
            @__ctrl2 = this.@__BuildControldivForm();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\t\t\t"));
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void @__BuildControlContent1(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\t\t\t"));
            usercontrols_mediaentry_ascx @__ctrl1;
            // The media entry control comes first inside the UpdatePanel, above the div that holds
            // the controls.
            @__ctrl1 = this.@__BuildControl__control2();
            @__parser.AddParsedSubObject(@__ctrl1);
            // Opens a wrapper div that is closed by the literal added after the divbuttons child.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\t\t\t<div style=\"display:table; width: 100%\">\r\n\t\t\t\t"));
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl2;
            @__ctrl2 = this.@__BuildControldivbuttons();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\t\t\t</div>\r\n\t\t"));
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private global::System.Web.UI.UpdatePanel @__BuildControl__control1() {
            System.Web.UI.UpdatePanel @__ctrl;

            @__ctrl = new global::System.Web.UI.UpdatePanel();
            this.UpdatePanelMain = @__ctrl;
            @__ctrl.TemplateControl = this;
            // The template is built later, when the UpdatePanel instantiates it. That is when
            // __BuildControlContent1 runs and the media, slider and button fields get filled.
            @__ctrl.ContentTemplate = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControlContent1));
            @__ctrl.ID = "UpdatePanelMain";
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void @__BuildControlBody(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n\t"));
            global::System.Web.UI.UpdatePanel @__ctrl1;
            // The UpdatePanel is the single control between the two whitespace literals of the
            // Body content.
            @__ctrl1 = this.@__BuildControl__control1();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void @__InitializeControl(panels_computer_media_popupmatrix_aspx @__ctrl) {
            // The master page must be set during framework initialization. ASP.NET rejects changes
            // to MasterPageFile after PreInit.
            @__ctrl.MasterPageFile = "~/Master/Entry.master";
            @__ctrl.InitializeCulture();
            // The name "Body" must match a content placeholder in the master page. The master
            // invokes this builder to fill that region.
            this.AddContentTemplate("Body", new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControlBody)));
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        protected override void FrameworkInitialize() {
            // Base initialization runs first. Master-page setup and template registration follow
            // it.
            base.FrameworkInitialize();
            this.@__InitializeControl(this);
            // Adds the shared list, so changes to any listed file invalidate this page.
            this.AddWrappedFileDependencies(panels_computer_media_popupmatrix_aspx.@__fileDependencies);
            // Turns on request validation, so the request's input collections are checked when
            // they are read.
            this.Request.ValidateInput();
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public override int GetTypeHashCode() {
            // Returns a fixed constant rather than computing one. ASP.NET uses this value to
            // identify the page type, for example when checking view state.
            return -577069528;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public override void ProcessRequest(System.Web.HttpContext context) {
            // Passes the request straight to the base page's processing pipeline.
            base.ProcessRequest(context);
        }
    }
}
