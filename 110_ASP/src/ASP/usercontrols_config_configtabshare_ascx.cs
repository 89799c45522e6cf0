/*
 * Builds the sharing-configuration tab's control tree when the framework initializes this user
 * control. FrameworkInitialize calls __BuildControlTree, which adds one tab container whose
 * Content template holds two config rows: one with a redirect button, and one with an image, two
 * labels, an on/off toggle and a link button. Each builder stores its control in the matching
 * protected field of UserControls_Config_ConfigTabShare, so Page_Load, Save and the click handler
 * there act on these instances. Nested rows come from template delegates, so their builders run
 * when the tab or row control instantiates its Content, not here. A custom render method writes a
 * stylesheet link before the tab container.
 */
namespace ASP {
    using System;
    using System.Globalization;
    using System.Web;
    using System.Web.Configuration;
    using System.Web.UI;
    using System.Web.UI.HtmlControls;
    using System.Web.UI.WebControls;
    using HouseBaseData;
    using HouseBaseData.Controls.Sharing;
    using Resources;
    
    
    [global::System.Runtime.CompilerServices.CompilerGlobalScopeAttribute()]
    public class usercontrols_config_configtabshare_ascx : global::UserControls_Config_ConfigTabShare {
        
        /// <summary>
        /// Static across the process; the constructor is the only code that checks it and sets it
        /// true on the first construction.
        /// </summary>
        private static bool @__initialized;
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public usercontrols_config_configtabshare_ascx() {
            // Tells the framework where this control's markup lives, which is what it uses to work
            // out TemplateSourceDirectory for this control.
            this.AppRelativeVirtualPath = "~/UserControls/Config/ConfigTabShare.ascx";
            if ((global::ASP.usercontrols_config_configtabshare_ascx.@__initialized == false)) {
                global::ASP.usercontrols_config_configtabshare_ascx.@__initialized = true;
            }
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_button_ascx @__BuildControlRedirectToSharingTab() {
            usercontrols_button_ascx @__ctrl;
            // When a WebObjectActivator is registered, the button is resolved through it so it can
            // be supplied by a service container; otherwise it is constructed directly.
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((usercontrols_button_ascx)(serviceProvider.GetService(typeof(usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new usercontrols_button_ascx();
            }
            // The field is assigned before the child is initialized, so the code-behind always
            // points at the most recently built button.
            this.RedirectToSharingTab = @__ctrl;
            // Gives the code-created user control its Page and runs its own initialization before
            // its properties are set below.
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "RedirectToSharingTab";
            @__ctrl.Height = 30;
            @__ctrl.Width = 300;
            @__ctrl.TextSize = "12";
            // The label comes from the global "Resource" file using the current UI culture; the
            // row title in __BuildControlConfigRow1 uses the same key.
            @__ctrl.Text = global::System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFING_SHARING_CONFIGURE"), global::System.Globalization.CultureInfo.CurrentCulture);
            // Clicking posts back to RedirectToSharingTab_OnClick, which opens the sharing
            // assistant page.
            @__ctrl.Click += new System.EventHandler(this.RedirectToSharingTab_OnClick);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control3(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                 <div class=\"align-left\" style=\"margin-top: 0; margin-left: 110px\">\r\n" +
"                    "));
            usercontrols_button_ascx @__ctrl2;
            // Every time this template is instantiated, a new button is built and
            // RedirectToSharingTab is reassigned to it.
            @__ctrl2 = @__BuildControlRedirectToSharingTab();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                </div>\r\n            "));
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_config_configrowcontrol_ascx @__BuildControlConfigRow1() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configrowcontrol_ascx)(serviceProvider.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRow1 = @__ctrl;
            // The row's Content is a delegate, so __BuildControl__control3 runs when the row
            // instantiates the template, not at this point.
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control3));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRow1";
            @__ctrl.Title = global::System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFING_SHARING_CONFIGURE"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = global::System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFING_SHARING_CONFIGURE_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlimageApi() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            // A plain server-side div that is created directly, without the activator; its CSS
            // classes and round border supply the picture, and it has no child controls.
            @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.imageApi = @__ctrl;
            // Setting TemplateControl ties the div to this user control for naming and for
            // resolving relative paths.
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "imageApi";
            @__ctrl.Attributes.Add("class", "align-left image alexa");
            @__ctrl.Attributes.Add("style", "width: 100px;border-radius: 100%");
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label @__BuildControlAlexaDesc() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(serviceProvider.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            this.AlexaDesc = @__ctrl;
            @__ctrl.TemplateControl = this;
            // Applies the page theme's Label skin before ID and Text are set, so the explicit
            // values below take precedence.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "AlexaDesc";
            @__ctrl.Text = global::System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_SHARING_ALEXA_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label @__BuildControlAlexaSupport() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(serviceProvider.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            this.AlexaSupport = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            // Small italic text that sits below the description label inside the same 380px block.
            @__ctrl.CssClass = "font-12 font-italic";
            @__ctrl.ID = "AlexaSupport";
            @__ctrl.Text = global::System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_SHARING_ALEXA_SUPPORTED"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_config_boolcontrol_ascx @__BuildControlAlexaBool() {
            usercontrols_config_boolcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_boolcontrol_ascx)(serviceProvider.GetService(typeof(usercontrols_config_boolcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_boolcontrol_ascx();
            }
            this.AlexaBool = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "AlexaBool";
            // Both states of the toggle use the same fixed width, and their captions are the share
            // / don't-share resource strings.
            @__ctrl.OnWidth = 150;
            @__ctrl.OffWidth = 150;
            @__ctrl.OnText = global::System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_SHARING_BUTTON_SHARE"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.OffText = global::System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_SHARING_BUTTON_NO_SHARE"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_bootstrapbutton_ascx @__BuildControl__control5() {
            usercontrols_bootstrapbutton_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((usercontrols_bootstrapbutton_ascx)(serviceProvider.GetService(typeof(usercontrols_bootstrapbutton_ascx))));
            }
            else {
                @__ctrl = new usercontrols_bootstrapbutton_ascx();
            }
            @__ctrl.InitializeAsUserControl(this.Page);
            // Runs entirely client-side and opens the external site in a new window or tab without
            // posting back.
            @__ctrl.ClientClick = "window.open(\'https://alexa.amazon.de\', \'_blank\');";
            @__ctrl.TextSize = "12";
            @__ctrl.Text = global::System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_SHARING_ALEXA_LINK"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control4(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n              "));
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl2;
            @__ctrl2 = @__BuildControlimageApi();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                <div class=\"align-left ml-3\" style=\"width: 380px\">\r\n                    "));
            System.Web.UI.WebControls.Label @__ctrl3;
            @__ctrl3 = @__BuildControlAlexaDesc();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(" \r\n                    <div class=\"clearsmallSpace\"></div>\r\n                    "));
            System.Web.UI.WebControls.Label @__ctrl4;
            @__ctrl4 = @__BuildControlAlexaSupport();
            @__parser.AddParsedSubObject(@__ctrl4);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                </div>\r\n                <div class=\"align-left ml-3\" style=\"margin-top" +
": 10px\">\r\n                    "));
            usercontrols_config_boolcontrol_ascx @__ctrl5;
            @__ctrl5 = @__BuildControlAlexaBool();
            @__parser.AddParsedSubObject(@__ctrl5);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                </div>\r\n                \r\n                <div class=\"clearsmallSpac" +
"e\"></div>\r\n                 <div class=\"align-left\" style=\"margin-top: 0; margin-left: " +
"110px;width:304px\">\r\n                     "));
            usercontrols_bootstrapbutton_ascx @__ctrl6;
            @__ctrl6 = @__BuildControl__control5();
            @__parser.AddParsedSubObject(@__ctrl6);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                </div>\r\n            "));
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_config_configrowcontrol_ascx @__BuildControlConfigShareAlexa() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configrowcontrol_ascx)(serviceProvider.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigShareAlexa = @__ctrl;
            // As with ConfigRow1, __BuildControl__control4 runs when this row instantiates its
            // Content and rebinds imageApi, AlexaDesc, AlexaSupport and AlexaBool.
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control4));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigShareAlexa";
            // The title is a fixed literal that is not localized; only the subtitle is read from
            // the resource file.
            @__ctrl.Title = "Alexa";
            @__ctrl.Subtitle = global::System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_SHARING_ALEXA_TITLE"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control2(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        \r\n        \r\n          "));
            usercontrols_config_configrowcontrol_ascx @__ctrl2;
            @__ctrl2 = @__BuildControlConfigRow1();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        \r\n        \r\n        "));
            usercontrols_config_configrowcontrol_ascx @__ctrl3;
            @__ctrl3 = @__BuildControlConfigShareAlexa();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        \r\n        \r\n\r\n    "));
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_config_configtabcontrol_ascx @__BuildControlConfigTabShare() {
            usercontrols_config_configtabcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configtabcontrol_ascx)(serviceProvider.GetService(typeof(usercontrols_config_configtabcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configtabcontrol_ascx();
            }
            this.ConfigTabShare = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control2));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigTabShare";
            // The tab container receives the fixed key "Sharing" through its Tab property.
            @__ctrl.Tab = "Sharing";
            @__ctrl.Title = global::System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_SHARING_TITLE"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlTree(ASP.usercontrols_config_configtabshare_ascx @__ctrl) {
            usercontrols_config_configtabcontrol_ascx @__ctrl2;
            @__ctrl2 = @__BuildControlConfigTabShare();
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(@__ctrl2);
            // After this call the render delegate controls output, and it expects Controls[0] to
            // be the tab container added above.
            @__ctrl.SetRenderMethodDelegate(new System.Web.UI.RenderMethod(this.@__Render__control1));
        }
        
        /// <summary>
        /// Writes the stylesheet link, then renders only Controls[0]; any child added to this
        /// control later would not be rendered.
        /// </summary>
        private void @__Render__control1(System.Web.UI.HtmlTextWriter @__w, System.Web.UI.Control parameterContainer) {
            @__w.Write("\r\n\r\n <link rel=\"stylesheet\" type=\"text/css\" href=\"");
            // Page.ResolveUrl turns the app-relative "~/" path into a client URL; the query string
            // is part of the literal path and is passed through unchanged.
            @__w.Write(this.Page.ResolveUrl("~/css/altavio-sharing.css?rev16382"));
            @__w.Write("\"/>\r\n\r\n\r\n");
            parameterContainer.Controls[0].RenderControl(@__w);
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            // The base runs first, then the tree is built. Because this happens early in the
            // control lifecycle, every protected field is set before Page_Load reads AlexaBool.
            base.FrameworkInitialize();
            @__BuildControlTree(this);
        }
    }
}
