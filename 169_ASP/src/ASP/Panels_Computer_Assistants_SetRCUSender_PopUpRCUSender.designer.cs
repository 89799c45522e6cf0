#pragma warning disable 1591

public partial class Panels_Computer_Assistants_SetRCUSender_PopUpRCUSender {
    /// <summary>
    /// ButtonCfg control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::UserControls_Button ButtonCfg;

    /// <summary>
    /// Profile property.
    /// </summary>
    /// <remarks>
    /// Auto-generated property.
    /// </remarks>
    protected System.Web.Profile.DefaultProfile Profile {
        get {
            return ((System.Web.Profile.DefaultProfile)(this.Context.Profile));
        }
    }
    /// <summary>
    /// ApplicationInstance property.
    /// </summary>
    /// <remarks>
    /// Auto-generated property.
    /// </remarks>
    protected ASP.global_asax ApplicationInstance {
        get {
            return ((ASP.global_asax)(this.Context.ApplicationInstance));
        }
    }
}

namespace ASP {
    using System;
    using System.Globalization;
    using System.Web;
    using System.Web.UI;
    
    
    /// <summary>
    /// panels_computer_assistants_setrcusender_popuprcusender_aspx class.
    /// </summary>
    /// <remarks>
    /// Auto-generated class.
    /// </remarks>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Web.Compilation.WebPageCodeDomTreeGenerator", "16.0.0.0")]
    public class panels_computer_assistants_setrcusender_popuprcusender_aspx : Panels_Computer_Assistants_SetRCUSender_PopUpRCUSender {
        private static bool initialized;
        private static object fileDependencies;

        public panels_computer_assistants_setrcusender_popuprcusender_aspx() {
            AppRelativeVirtualPath = "~/Panels/Computer/Assistants/SetRCUSender/PopUpRCUSender.aspx";
            if (!initialized) {
                fileDependencies = GetWrappedFileDependencies(new string[] {
                    "~/Panels/Computer/Assistants/SetRCUSender/PopUpRCUSender.aspx",
                    "~/Panels/Computer/Assistants/SetRCUSender/PopUpRCUSender.aspx.cs",
                    "~/MasterPages/PopUpMap.master",
                    "~/MasterPages/PopUpMap.master.cs",
                    "~/UserControls/Button.ascx",
                    "~/UserControls/Button.ascx.cs"
                });
                initialized = true;
            }
        }

        private usercontrols_button_ascx BuildButtonCfg() {
            IServiceProvider activator = WebObjectActivatorStandIn.WebObjectActivator;
            usercontrols_button_ascx button = activator != null
                ? (usercontrols_button_ascx)activator.GetService(typeof(usercontrols_button_ascx))
                : new usercontrols_button_ascx();
            ButtonCfg = button;
            button.InitializeAsUserControl(Page);
            button.ID = "ButtonCfg";
            button.Symbol = "tmi-settings";
            button.SymbolColor = "Blue";
            button.Tooltip = Convert.ToString(GetGlobalResourceObject("Resource", "CONFIGURE"), CultureInfo.CurrentCulture);
            button.Click += ButtonCfgClicked;
            return button;
        }

        private void BuildContent(Control container) {
            IParserAccessor parser = container;
            parser.AddParsedSubObject(new LiteralControl("\r\n    <div class=\"popup_text\"></div>\r\n    <div style=\"position:absolute;bottom:0px\">\r\n        "));
            parser.AddParsedSubObject(BuildButtonCfg());
            parser.AddParsedSubObject(new LiteralControl("\r\n    </div>\r\n"));
        }

        private void BuildControlTree() {
            MasterPageFile = "~/MasterPages/PopUpMap.master";
            InitializeCulture();
            AddContentTemplate("ContentPlaceHolder", new CompiledTemplateBuilder(BuildContent));
            ((IParserAccessor)this).AddParsedSubObject(new LiteralControl("\r\n"));
        }

        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            BuildControlTree();
            AddWrappedFileDependencies(fileDependencies);
            Request.ValidateInput();
        }

        public override int GetTypeHashCode() {
            return -1869580462;
        }

        public override void ProcessRequest(HttpContext context) {
            base.ProcessRequest(context);
        }
    }
}
