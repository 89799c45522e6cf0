/*
 * Builds the video camera configuration page's control tree, including the streaming tab, and
 * renders the main content in a fixed order. Each build method gets its control from
 * HttpRuntime.WebObjectActivator when one is registered, or constructs it with new otherwise. It
 * then stores the control in its page field where there is one, attaches a content template, and
 * sets the ID and localized texts. Nested rows are linked through CompiledTemplateBuilder
 * delegates, so a row's inner controls are built only when its template is instantiated.
 * FrameworkInitialize sets the string resource pointer before building the tree.
 * __RenderMainContent depends on the child indexes produced by the order of the AddParsedSubObject
 * calls in __BuildControlMainContent.
 */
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
    
    
    public partial class panels_computer_assistants_videocamera_configvideocamera_aspx : Panels_Computer_Assistants_VideoCamera_ConfigVideoCamera, System.Web.IHttpHandler {
        
        /// <summary>
        /// Creates the last sub-row under the MJPEG port row and sets IsLastSubRow to mark it as
        /// its parent's final sub-row. Its own inner content is supplied by the
        /// __BuildControl__control271 template method.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configsubrowcontrol_ascx @__BuildControl__control270() {
            usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            System.IServiceProvider bfp = HttpRuntime.WebObjectActivator;
            // When a WebObjectActivator is registered, it supplies the instance so a
            // dependency-injection container can construct the user control; otherwise a plain
            // instance is created.
            if ((bfp != null)) {
                @__ctrl = ((usercontrols_config_configsubrowcontrol_ascx)(HttpRuntime.WebObjectActivator.GetService(typeof(usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configsubrowcontrol_ascx();
            }
            // The template is assigned before InitializeAsUserControl, so the control already has
            // its content builder when it is bound to the page.
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control271));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.IsLastSubRow = true;
            // Convert.ToString(object) returns an empty string for a null resource value, so a
            // missing key gives an empty title rather than an exception at this point.
            // CurrentCulture applies the culture set by InitializeCulture.
            @__ctrl.Title = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_VIDEO_STREAMING_MJPEG_PORT_FORWARDING_IS_ACTIVATED"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_VIDEO_STREAMING_MJPEG_PORT_FORWARDING_IS_ACTIVATED_DESC"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Fills the MJPEG port row's template with its single sub-row, surrounded by whitespace
        /// literals that keep the markup indentation in the output.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control269(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            usercontrols_config_configsubrowcontrol_ascx @__ctrl1 = this.@__BuildControl__control270();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
        }
        
        /// <summary>
        /// Creates the MJPEG port row and keeps it in the ConfigRowStreamingMjpegEnablePorts field
        /// so page code can reach it. Its content template adds the sub-row from
        /// __BuildControl__control270.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowcontrol_ascx @__BuildControlConfigRowStreamingMjpegEnablePorts() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider bfp = HttpRuntime.WebObjectActivator;
            if ((bfp != null)) {
                @__ctrl = ((usercontrols_config_configrowcontrol_ascx)(HttpRuntime.WebObjectActivator.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            }
            // The field is assigned before any property is set, so it refers to the same instance
            // that is later added to the streaming tab.
            this.@ConfigRowStreamingMjpegEnablePorts = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control269));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowStreamingMjpegEnablePorts";
            @__ctrl.Title = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_VIDEO_STREAMING_MJPEG_PORT"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the program editor for the streaming overlay with a fixed Desc value and
        /// HideTestButton set to true. It has no content template, and the PrgStreamingOverlay
        /// field keeps a reference to it.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_prgeditcontrol_ascx @__BuildControlPrgStreamingOverlay() {
            usercontrols_config_prgeditcontrol_ascx @__ctrl;
            System.IServiceProvider bfp = HttpRuntime.WebObjectActivator;
            if ((bfp != null)) {
                @__ctrl = ((usercontrols_config_prgeditcontrol_ascx)(HttpRuntime.WebObjectActivator.GetService(typeof(usercontrols_config_prgeditcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_prgeditcontrol_ascx();
            }
            this.@PrgStreamingOverlay = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "PrgStreamingOverlay";
            @__ctrl.Desc = "Prg_Overlay_Streaming";
            @__ctrl.HideTestButton = true;
            return @__ctrl;
        }
        
        /// <summary>
        /// Template method for the overlay row. It places the program editor between indentation
        /// literals.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control273(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            usercontrols_config_prgeditcontrol_ascx @__ctrl1 = this.@__BuildControlPrgStreamingOverlay();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
        }
        
        /// <summary>
        /// Creates the overlay row. It gets no ID and no field, so it can only be reached through
        /// the control tree. Its subtitle uses the stand-picture overlay description key.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowcontrol_ascx @__BuildControl__control272() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider bfp = HttpRuntime.WebObjectActivator;
            if ((bfp != null)) {
                @__ctrl = ((usercontrols_config_configrowcontrol_ascx)(HttpRuntime.WebObjectActivator.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            }
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control273));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.Title = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_VIDEO_STREAMING_OVERLAY"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_VIDEO_STAND_PICTURE_OVERLAY_DESC"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the multi-line streaming URL text box and keeps it in the TextBoxStreamingUrls
        /// field.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox @__BuildControlTextBoxStreamingUrls() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider bfp = HttpRuntime.WebObjectActivator;
            if ((bfp != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(HttpRuntime.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            this.@TextBoxStreamingUrls = @__ctrl;
            // TemplateControl is set to the page before ApplyStyleSheetSkin, so the theme skin is
            // applied in the page's context before the ID and attributes are set.
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBoxStreamingUrls";
            @__ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine;
            // The style is written as a raw attribute through IAttributeAccessor, so it is
            // rendered as an inline style on the textarea.
            System.Web.UI.IAttributeAccessor @__attrAccessor = ((System.Web.UI.IAttributeAccessor)(@__ctrl));
            @__attrAccessor.SetAttribute("style", "font-size: 9pt; width: 100%; height: 200px");
            return @__ctrl;
        }
        
        /// <summary>
        /// Template method for the URL row. It places the text box between indentation literals.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control275(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            System.Web.UI.WebControls.TextBox @__ctrl1 = this.@__BuildControlTextBoxStreamingUrls();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
        }
        
        /// <summary>
        /// Creates the streaming URL row, titled and subtitled from the global resources, with the
        /// text box template from __BuildControl__control275.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowcontrol_ascx @__BuildControl__control274() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider bfp = HttpRuntime.WebObjectActivator;
            if ((bfp != null)) {
                @__ctrl = ((usercontrols_config_configrowcontrol_ascx)(HttpRuntime.WebObjectActivator.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            }
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control275));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.Title = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_VIDEO_STREAMING_URLS"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_VIDEO_STREAMING_URLS_DESC"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Content of the streaming tab, in rendered order: the port row from
        /// __BuildControlConfigRowStreamingPort, the MJPEG port row, the overlay row, then the URL
        /// row. Whitespace literals separate the rows.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control266(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            usercontrols_config_configrowcontrol_ascx @__ctrl1 = this.@__BuildControlConfigRowStreamingPort();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            usercontrols_config_configrowcontrol_ascx @__ctrl2 = this.@__BuildControlConfigRowStreamingMjpegEnablePorts();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            usercontrols_config_configrowcontrol_ascx @__ctrl3 = this.@__BuildControl__control272();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            usercontrols_config_configrowcontrol_ascx @__ctrl4 = this.@__BuildControl__control274();
            @__parser.AddParsedSubObject(@__ctrl4);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
        }
        
        /// <summary>
        /// Creates the streaming tab, keeps it in ConfigTabStreaming, and sets its Tab caption from
        /// the global resources. Its four rows come from __BuildControl__control266.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configtabcontrol_ascx @__BuildControlConfigTabStreaming() {
            usercontrols_config_configtabcontrol_ascx @__ctrl;
            System.IServiceProvider bfp = HttpRuntime.WebObjectActivator;
            if ((bfp != null)) {
                @__ctrl = ((usercontrols_config_configtabcontrol_ascx)(HttpRuntime.WebObjectActivator.GetService(typeof(usercontrols_config_configtabcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configtabcontrol_ascx();
            }
            this.@ConfigTabStreaming = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control266));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigTabStreaming";
            @__ctrl.Tab = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_VIDEO_STREAMING"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the function description control, stores it in ConfigTabFunctionDesc, and gives
        /// it only an ID.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configtabfunctiondescriptioncontrol_ascx @__BuildControlConfigTabFunctionDesc() {
            usercontrols_config_configtabfunctiondescriptioncontrol_ascx @__ctrl;
            System.IServiceProvider bfp = HttpRuntime.WebObjectActivator;
            if ((bfp != null)) {
                @__ctrl = ((usercontrols_config_configtabfunctiondescriptioncontrol_ascx)(HttpRuntime.WebObjectActivator.GetService(typeof(usercontrols_config_configtabfunctiondescriptioncontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configtabfunctiondescriptioncontrol_ascx();
            }
            this.@ConfigTabFunctionDesc = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigTabFunctionDesc";
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the confirmed restart button and stores it in ButtonRestartVideoServerConfirmed.
        /// Its Click event is wired to ButtonRestartVideoServerConfirmedClicked.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx @__BuildControlButtonRestartVideoServerConfirmed() {
            usercontrols_button_ascx @__ctrl;
            System.IServiceProvider bfp = HttpRuntime.WebObjectActivator;
            if ((bfp != null)) {
                @__ctrl = ((usercontrols_button_ascx)(HttpRuntime.WebObjectActivator.GetService(typeof(usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new usercontrols_button_ascx();
            }
            this.@ButtonRestartVideoServerConfirmed = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonRestartVideoServerConfirmed";
            @__ctrl.Click += new System.EventHandler(this.@ButtonRestartVideoServerConfirmedClicked);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the unconfirmed restart button, which
        /// ButtonRestartVideoServerNotConfirmedClicked handles. It follows the same steps as the
        /// confirmed button.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx @__BuildControlButtonRestartVideoServerNotConfirmed() {
            usercontrols_button_ascx @__ctrl;
            System.IServiceProvider bfp = HttpRuntime.WebObjectActivator;
            if ((bfp != null)) {
                @__ctrl = ((usercontrols_button_ascx)(HttpRuntime.WebObjectActivator.GetService(typeof(usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new usercontrols_button_ascx();
            }
            this.@ButtonRestartVideoServerNotConfirmed = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonRestartVideoServerNotConfirmed";
            @__ctrl.Click += new System.EventHandler(this.@ButtonRestartVideoServerNotConfirmedClicked);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the content placeholder's children in a fixed order that sets their indexes:
        /// common 0, visualisation 1, video 2, audio 3, recording 4, time lapse 5, motion detection
        /// 6, streaming 7, function description 8, confirmed button 9, unconfirmed button 10.
        /// Inserting or reordering a call shifts these indexes and breaks __RenderMainContent.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControlMainContent(System.Web.UI.Control @__ctrl) {
            usercontrols_config_configtabcommoncontrol_ascx @__ctrl1 = this.@__BuildControlConfigTabCommon();
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(@__ctrl1);
            usercontrols_config_configtabvisualisationcontrol_ascx @__ctrl2 = this.@__BuildControlConfigTabVisu();
            @__parser.AddParsedSubObject(@__ctrl2);
            usercontrols_config_configtabcontrol_ascx @__ctrl3 = this.@__BuildControlConfigTabVideo();
            @__parser.AddParsedSubObject(@__ctrl3);
            usercontrols_config_configtabcontrol_ascx @__ctrl4 = this.@__BuildControlConfigTabAudio();
            @__parser.AddParsedSubObject(@__ctrl4);
            usercontrols_config_configtabcontrol_ascx @__ctrl5 = this.@__BuildControlConfigTabRecording();
            @__parser.AddParsedSubObject(@__ctrl5);
            usercontrols_config_configtabcontrol_ascx @__ctrl6 = this.@__BuildControlConfigTabTimeLapse();
            @__parser.AddParsedSubObject(@__ctrl6);
            usercontrols_config_configtabcontrol_ascx @__ctrl7 = this.@__BuildControlConfigTabMotionDetection();
            @__parser.AddParsedSubObject(@__ctrl7);
            usercontrols_config_configtabcontrol_ascx @__ctrl8 = this.@__BuildControlConfigTabStreaming();
            @__parser.AddParsedSubObject(@__ctrl8);
            usercontrols_config_configtabfunctiondescriptioncontrol_ascx @__ctrl9 = this.@__BuildControlConfigTabFunctionDesc();
            @__parser.AddParsedSubObject(@__ctrl9);
            usercontrols_button_ascx @__ctrl10 = this.@__BuildControlButtonRestartVideoServerConfirmed();
            @__parser.AddParsedSubObject(@__ctrl10);
            usercontrols_button_ascx @__ctrl11 = this.@__BuildControlButtonRestartVideoServerNotConfirmed();
            @__parser.AddParsedSubObject(@__ctrl11);
            // The render delegate replaces normal child rendering, so only what
            // __RenderMainContent writes reaches the response.
            @__ctrl.SetRenderMethodDelegate(new System.Web.UI.RenderMethod(this.@__RenderMainContent));
        }
        
        /// <summary>
        /// Writes the eleven children by index, separated by line breaks, with a script block
        /// between the function description and the two restart buttons. Each index must match the
        /// order used in __BuildControlMainContent.
        /// </summary>
        private void @__RenderMainContent(System.Web.UI.HtmlTextWriter @__w, System.Web.UI.Control parameterContainer) {
            @__w.Write("\r\n");
            parameterContainer.Controls[0].RenderControl(@__w);
            @__w.Write("\r\n");
            parameterContainer.Controls[1].RenderControl(@__w);
            @__w.Write("\r\n");
            parameterContainer.Controls[2].RenderControl(@__w);
            @__w.Write("\r\n");
            parameterContainer.Controls[3].RenderControl(@__w);
            @__w.Write("\r\n");
            parameterContainer.Controls[4].RenderControl(@__w);
            @__w.Write("\r\n");
            parameterContainer.Controls[5].RenderControl(@__w);
            @__w.Write("\r\n");
            parameterContainer.Controls[6].RenderControl(@__w);
            @__w.Write("\r\n");
            parameterContainer.Controls[7].RenderControl(@__w);
            @__w.Write("\r\n");
            parameterContainer.Controls[8].RenderControl(@__w);
            // Writes 462 bytes, starting at offset 0, from the UTF-8 string resource registered in
            // FrameworkInitialize. Without SetStringResourcePointer, this call has no source to
            // read.
            this.WriteUTF8ResourceString(@__w, 0, 462, true);
            // The localized restart text is written directly after the resource bytes, inside a
            // quoted string that the next literal closes.
            @__w.Write(Resources.Resource.CONFIG_VIDEO_RESTART_SERVER);
            // Ends the quoted text and calls the two-button confirmation helper with both button
            // elements looked up by id. It then closes the script block before the buttons are
            // rendered.
            @__w.Write("';\r\n            altavioConfirm2(document.getElementById(buttonId), document.getElementById(button2Id), text, '' + msgRestart + '');\r\n        }\r\n    </script>\r\n    ");
            // The restart buttons at indexes 9 and 10 are rendered after the script and before the
            // closing div.
            parameterContainer.Controls[9].RenderControl(@__w);
            @__w.Write("\r\n    ");
            parameterContainer.Controls[10].RenderControl(@__w);
            @__w.Write("\r\n</div>\r\n");
        }
        
        /// <summary>
        /// Sets Config.master as the master page and fills its ContentPlaceHolder with the main
        /// content template. InitializeCulture runs here, before any template builds, so the later
        /// resource lookups use the page's culture.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControlTree(panels_computer_assistants_videocamera_configvideocamera_aspx @__ctrl) {
            @__ctrl.MasterPageFile = "~/MasterPages/Config.master";
            this.InitializeCulture();
            this.AddContentTemplate("ContentPlaceHolder", new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControlMainContent)));
        }
        
        /// <summary>
        /// Order matters here. The base initialization runs first, then the string resource pointer
        /// is set so rendering can read it. The tree is built next, file dependencies are
        /// registered, and request validation is switched on.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            this.SetStringResourcePointer(@__stringResource, 0);
            this.@__BuildControlTree(this);
            this.AddWrappedFileDependencies(@__fileDependencies);
            // Enables request validation, so form and query values are checked for dangerous
            // content when they are read.
            this.Request.ValidateInput();
        }
        
        /// <summary>
        /// Returns a fixed value for this page type.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        public override int GetTypeHashCode() {
            return 1605853839;
        }
        /// <summary>
        /// Exposes the page as an IHttpHandler. The request is handled entirely by the base page.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        public override void ProcessRequest(HttpContext context) {
            base.ProcessRequest(context);
        }
    }
}
