/*
 * Builds the control tree for a messaging configuration page that sits inside the Config master
 * page and fills its "head", "title" and "ContentPlaceHolder" regions. FrameworkInitialize calls
 * __BuildControlTree, which sets the master page and registers one template builder per region.
 * The master runs those builders later. The main region holds two tab controls, each filled with
 * config rows that wrap a description text box or a program-edit control. Each builder that
 * creates a named control stores it in a field of the base class, so the code-behind can reach it.
 * Two static fields hold a file dependency list: the first constructed instance fills them once,
 * and every later FrameworkInitialize reads them.
 */
namespace ASP {
    using System;
    using System.Web;
    using System.Web.Caching;
    using System.Web.Security;
    using System.Web.SessionState;
    using System.Web.UI;
    using System.Web.UI.HtmlControls;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;
    
    
    /// <summary>
    /// The page class derives from the code-behind type, whose fields this class fills. It also
    /// implements IHttpHandler, so it can serve a request itself through ProcessRequest.
    /// </summary>
    public class panels_computer_assistants_messageing_messageprg_aspx : global::Panels_Computer_Assistants_Messageing_MessagePrg, System.Web.IHttpHandler {
        
        /// <summary>
        /// This flag is static, so all instances share it. When it is false, the constructor builds
        /// the dependency list. Once the constructor sets it to true, later instances skip that
        /// work.
        /// </summary>
        private static bool @__initialized;
        
        /// <summary>
        /// Holds the wrapped dependency list from GetWrappedFileDependencies. It is typed as object
        /// because it is only handed back to AddWrappedFileDependencies and never read directly.
        /// </summary>
        private static object @__fileDependencies;
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public panels_computer_assistants_messageing_messageprg_aspx() {
            string[] dependencies;
            // This is set on every instance, before the static check, because each page object
            // needs its own path and the check below only guards the shared list.
            this.AppRelativeVirtualPath = "~/Panels/Computer/Assistants/Messageing/MessagePrg.aspx";
            if ((global::ASP.panels_computer_assistants_messageing_messageprg_aspx.@__initialized == false)) {
                // The array size must equal the number of entries assigned below. With 14 slots,
                // indexes 0 to 13 are used, and an extra entry would throw
                // IndexOutOfRangeException.
                dependencies = new string[14];
                dependencies[0] = "~/MasterPages/Config.master.cs";
                dependencies[1] = "~/UserControls/Config/ConfigTabsControl.ascx.cs";
                dependencies[2] = "~/UserControls/Button.ascx";
                dependencies[3] = "~/Panels/Computer/Assistants/Messageing/MessagePrg.aspx.cs";
                dependencies[4] = "~/UserControls/Config/ConfigRowControl.ascx.cs";
                dependencies[5] = "~/UserControls/Config/ConfigRowControl.ascx";
                dependencies[6] = "~/MasterPages/Config.master";
                dependencies[7] = "~/UserControls/Config/ConfigTabControl.ascx.cs";
                dependencies[8] = "~/UserControls/Config/ConfigTabControl.ascx";
                dependencies[9] = "~/UserControls/Config/ConfigTabsControl.ascx";
                dependencies[10] = "~/UserControls/Config/PrgEditControl.ascx.cs";
                dependencies[11] = "~/Panels/Computer/Assistants/Messageing/MessagePrg.aspx";
                dependencies[12] = "~/UserControls/Button.ascx.cs";
                dependencies[13] = "~/UserControls/Config/PrgEditControl.ascx";
                // The list covers the page markup, the master page and every user control used
                // here, each as both markup and code file. ASP.NET can then tie the compiled page
                // to those files.
                global::ASP.panels_computer_assistants_messageing_messageprg_aspx.@__fileDependencies = this.GetWrappedFileDependencies(dependencies);
                // The flag is set only after the field is assigned, so a true flag always comes
                // with a filled dependency value.
                global::ASP.panels_computer_assistants_messageing_messageprg_aspx.@__initialized = true;
            }
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlContent1(System.Web.UI.Control @__ctrl) {
            @__ctrl.SetRenderMethodDelegate(new System.Web.UI.RenderMethod(this.@__RenderContent1));
        }
        
        /// <summary>
        /// Writes one stylesheet link tag. The parameterContainer argument is not used.
        /// </summary>
        private void @__RenderContent1(System.Web.UI.HtmlTextWriter @__w, System.Web.UI.Control parameterContainer) {
            @__w.Write("\r\n    <link rel=\"stylesheet\" type=\"text/css\" href=\"");
            // ResolveUrl turns the "~/" path into a URL that works from this page's folder depth.
            // The query string after "?" passes through unchanged.
            @__w.Write(this.Page.ResolveUrl("~/css/altavio-messages.css?rev16382"));
            @__w.Write("\"/> \r\n");
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label @__BuildControl__control2() {
            System.Web.UI.WebControls.Label @__ctrl;
            // Every builder in this class uses this pattern. If
            // WebObjectActivatorStandIn.WebObjectActivator is set, the control comes from its
            // GetService; otherwise it is built with new. GetService must return the requested
            // type, because a wrong type fails at the cast and a null fails at the first member
            // access below.
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            // Setting TemplateControl ties the label to this page for resource and path
            // resolution. The stylesheet skin is applied before any property is set, so the
            // explicit values below take priority over the skin.
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "font-20 mb-3");
            // Convert.ToString turns a null resource value into an empty string, so a missing
            // resource entry leaves the label blank.
            @__ctrl.Text = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "TAB_ASSISTANT_SUB_MESSAGE_SYSTEM"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlContentTitle(System.Web.UI.Control @__ctrl) {
            // The order of the AddParsedSubObject calls is the render order: an opening literal
            // with spacing divs, then the label, then a gradient divider and closing markup.
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    <div class=\"clearMediumSpace\"></div>\r\n    \r\n    <div class=\"w-100 inline-center\">\r\n        "));
            System.Web.UI.WebControls.Label @__ctrl1 = this.@__BuildControl__control2();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        <div class=\"w-100 mt-3\" style=\"background: -webkit-gradient(radial, 50" +
                        "% 50%, 0, 50% 50%, 550, from(#777), to(transparent)); height: 2px\"></di" +
                        "v>\r\n    </div>\r\n\r\n    <div class=\"clearMediumSpace\"></div>\r\n"));
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.TextBox @__BuildControlDescTextBoxLocal() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            // The field is assigned right after creation. The code-behind therefore sees this same
            // instance, with the ID and sizes set below.
            this.@DescTextBoxLocal = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            // A fixed ID keeps the box's control ID the same across postbacks, so its posted text
            // and view state map back to it.
            @__ctrl.ID = "DescTextBoxLocal";
            @__ctrl.Width = System.Web.UI.WebControls.Unit.Pixel(250);
            @__ctrl.Height = System.Web.UI.WebControls.Unit.Pixel(26);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control4(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            System.Web.UI.WebControls.TextBox @__ctrl1 = this.@__BuildControlDescTextBoxLocal();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private UserControls_Config_ConfigRowControl @__BuildControlConfigRowDescription() {
            System.Web.UI.UserControl @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.UserControl)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = ((System.Web.UI.UserControl)(new global::ASP.usercontrols_config_configrowcontrol_ascx()));
            }
            // The field is set first, and the Content template is attached before
            // InitializeAsUserControl. The row therefore already has its template when it
            // initializes against this page.
            this.@ConfigRowDescription = ((global::UserControls_Config_ConfigRowControl)(@__ctrl));
            ((global::UserControls_Config_ConfigRowControl)(@__ctrl)).Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control4));
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            // The ID and the Title and Subtitle values are set after initialization. The empty
            // Subtitle means this row shows only the localized "DESCRIPTION" title.
            @__ctrl.ID = "ConfigRowDescription";
            ((global::UserControls_Config_ConfigRowControl)(@__ctrl)).Subtitle = "";
            ((global::UserControls_Config_ConfigRowControl)(@__ctrl)).Title = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "DESCRIPTION"), System.Globalization.CultureInfo.CurrentCulture);
            return ((global::UserControls_Config_ConfigRowControl)(@__ctrl));
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private UserControls_Config_PrgEditControl @__BuildControlPrgAlarm() {
            System.Web.UI.UserControl @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.UserControl)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_prgeditcontrol_ascx))));
            }
            else {
                @__ctrl = ((System.Web.UI.UserControl)(new global::ASP.usercontrols_config_prgeditcontrol_ascx()));
            }
            this.@PrgAlarm = ((global::UserControls_Config_PrgEditControl)(@__ctrl));
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            @__ctrl.ID = "PrgAlarm";
            return ((global::UserControls_Config_PrgEditControl)(@__ctrl));
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control5(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            UserControls_Config_PrgEditControl @__ctrl1 = this.@__BuildControlPrgAlarm();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private UserControls_Config_ConfigRowControl @__BuildControlConfigRowPrgAlarm() {
            System.Web.UI.UserControl @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.UserControl)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = ((System.Web.UI.UserControl)(new global::ASP.usercontrols_config_configrowcontrol_ascx()));
            }
            this.@ConfigRowPrgAlarm = ((global::UserControls_Config_ConfigRowControl)(@__ctrl));
            ((global::UserControls_Config_ConfigRowControl)(@__ctrl)).Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control5));
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowPrgAlarm";
            ((global::UserControls_Config_ConfigRowControl)(@__ctrl)).Title = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_MESSAGESYSTEM_ACTION_ON_ALARM"), System.Globalization.CultureInfo.CurrentCulture);
            ((global::UserControls_Config_ConfigRowControl)(@__ctrl)).Subtitle = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_MESSAGESYSTEM_ACTION_DESC"), System.Globalization.CultureInfo.CurrentCulture);
            return ((global::UserControls_Config_ConfigRowControl)(@__ctrl));
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private UserControls_Config_PrgEditControl @__BuildControlPrgWarning() {
            System.Web.UI.UserControl @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.UserControl)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_prgeditcontrol_ascx))));
            }
            else {
                @__ctrl = ((System.Web.UI.UserControl)(new global::ASP.usercontrols_config_prgeditcontrol_ascx()));
            }
            this.@PrgWarning = ((global::UserControls_Config_PrgEditControl)(@__ctrl));
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            @__ctrl.ID = "PrgWarning";
            return ((global::UserControls_Config_PrgEditControl)(@__ctrl));
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control6(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            UserControls_Config_PrgEditControl @__ctrl1 = this.@__BuildControlPrgWarning();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private UserControls_Config_ConfigRowControl @__BuildControlConfigRowPrgWarn() {
            System.Web.UI.UserControl @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.UserControl)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = ((System.Web.UI.UserControl)(new global::ASP.usercontrols_config_configrowcontrol_ascx()));
            }
            this.@ConfigRowPrgWarn = ((global::UserControls_Config_ConfigRowControl)(@__ctrl));
            ((global::UserControls_Config_ConfigRowControl)(@__ctrl)).Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control6));
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowPrgWarn";
            ((global::UserControls_Config_ConfigRowControl)(@__ctrl)).Title = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_MESSAGESYSTEM_ACTION_ON_ALERT"), System.Globalization.CultureInfo.CurrentCulture);
            ((global::UserControls_Config_ConfigRowControl)(@__ctrl)).Subtitle = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_MESSAGESYSTEM_ACTION_DESC"), System.Globalization.CultureInfo.CurrentCulture);
            return ((global::UserControls_Config_ConfigRowControl)(@__ctrl));
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private UserControls_Config_PrgEditControl @__BuildControlPrgInfo() {
            System.Web.UI.UserControl @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.UserControl)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_prgeditcontrol_ascx))));
            }
            else {
                @__ctrl = ((System.Web.UI.UserControl)(new global::ASP.usercontrols_config_prgeditcontrol_ascx()));
            }
            this.@PrgInfo = ((global::UserControls_Config_PrgEditControl)(@__ctrl));
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            @__ctrl.ID = "PrgInfo";
            return ((global::UserControls_Config_PrgEditControl)(@__ctrl));
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control7(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            UserControls_Config_PrgEditControl @__ctrl1 = this.@__BuildControlPrgInfo();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private UserControls_Config_ConfigRowControl @__BuildControlConfigRowPrgInfo() {
            System.Web.UI.UserControl @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.UserControl)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = ((System.Web.UI.UserControl)(new global::ASP.usercontrols_config_configrowcontrol_ascx()));
            }
            this.@ConfigRowPrgInfo = ((global::UserControls_Config_ConfigRowControl)(@__ctrl));
            ((global::UserControls_Config_ConfigRowControl)(@__ctrl)).Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control7));
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowPrgInfo";
            ((global::UserControls_Config_ConfigRowControl)(@__ctrl)).Title = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_MESSAGESYSTEM_ACTION_ON_INFO"), System.Globalization.CultureInfo.CurrentCulture);
            ((global::UserControls_Config_ConfigRowControl)(@__ctrl)).Subtitle = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_MESSAGESYSTEM_ACTION_DESC"), System.Globalization.CultureInfo.CurrentCulture);
            return ((global::UserControls_Config_ConfigRowControl)(@__ctrl));
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private UserControls_Config_PrgEditControl @__BuildControlPrgNotification() {
            System.Web.UI.UserControl @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.UserControl)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_prgeditcontrol_ascx))));
            }
            else {
                @__ctrl = ((System.Web.UI.UserControl)(new global::ASP.usercontrols_config_prgeditcontrol_ascx()));
            }
            this.@PrgNotification = ((global::UserControls_Config_PrgEditControl)(@__ctrl));
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            @__ctrl.ID = "PrgNotification";
            return ((global::UserControls_Config_PrgEditControl)(@__ctrl));
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control8(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            UserControls_Config_PrgEditControl @__ctrl1 = this.@__BuildControlPrgNotification();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private UserControls_Config_ConfigRowControl @__BuildControlConfigRowPrgNotification() {
            System.Web.UI.UserControl @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.UserControl)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = ((System.Web.UI.UserControl)(new global::ASP.usercontrols_config_configrowcontrol_ascx()));
            }
            this.@ConfigRowPrgNotification = ((global::UserControls_Config_ConfigRowControl)(@__ctrl));
            ((global::UserControls_Config_ConfigRowControl)(@__ctrl)).Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control8));
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowPrgNotification";
            ((global::UserControls_Config_ConfigRowControl)(@__ctrl)).Title = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_MESSAGESYSTEM_ACTION_ON_NOTIFICATION"), System.Globalization.CultureInfo.CurrentCulture);
            ((global::UserControls_Config_ConfigRowControl)(@__ctrl)).Subtitle = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_MESSAGESYSTEM_ACTION_DESC"), System.Globalization.CultureInfo.CurrentCulture);
            return ((global::UserControls_Config_ConfigRowControl)(@__ctrl));
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control3(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n            "));
            UserControls_Config_ConfigRowControl @__ctrl1 = this.@__BuildControlConfigRowDescription();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n            "));
            UserControls_Config_ConfigRowControl @__ctrl2 = this.@__BuildControlConfigRowPrgAlarm();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n            "));
            UserControls_Config_ConfigRowControl @__ctrl3 = this.@__BuildControlConfigRowPrgWarn();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n            "));
            UserControls_Config_ConfigRowControl @__ctrl4 = this.@__BuildControlConfigRowPrgInfo();
            @__parser.AddParsedSubObject(@__ctrl4);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n            "));
            UserControls_Config_ConfigRowControl @__ctrl5 = this.@__BuildControlConfigRowPrgNotification();
            @__parser.AddParsedSubObject(@__ctrl5);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n        "));
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private UserControls_Config_ConfigTabControl @__BuildControlLocal() {
            System.Web.UI.UserControl @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.UserControl)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configtabcontrol_ascx))));
            }
            else {
                @__ctrl = ((System.Web.UI.UserControl)(new global::ASP.usercontrols_config_configtabcontrol_ascx()));
            }
            // The Content template is attached before InitializeAsUserControl, the same order as
            // for the rows.
            this.@Local = ((global::UserControls_Config_ConfigTabControl)(@__ctrl));
            ((global::UserControls_Config_ConfigTabControl)(@__ctrl)).Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control3));
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            @__ctrl.ID = "Local";
            ((global::UserControls_Config_ConfigTabControl)(@__ctrl)).Tab = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_MESSAGESYSTEM_TAB_LOCAL"), System.Globalization.CultureInfo.CurrentCulture);
            ((global::UserControls_Config_ConfigTabControl)(@__ctrl)).Title = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_MESSAGESYSTEM_TITLE"), System.Globalization.CultureInfo.CurrentCulture);
            ((global::UserControls_Config_ConfigTabControl)(@__ctrl)).Subtitle = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_MESSAGESYSTEM_CHANNEL_LOCAL"), System.Globalization.CultureInfo.CurrentCulture);
            return ((global::UserControls_Config_ConfigTabControl)(@__ctrl));
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.TextBox @__BuildControlTextBoxDescriptionSMS() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            this.@TextBoxDescriptionSMS = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBoxDescriptionSMS";
            @__ctrl.Width = System.Web.UI.WebControls.Unit.Pixel(250);
            @__ctrl.Height = System.Web.UI.WebControls.Unit.Pixel(26);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control10(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            System.Web.UI.WebControls.TextBox @__ctrl1 = this.@__BuildControlTextBoxDescriptionSMS();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private UserControls_Config_ConfigRowControl @__BuildControlConfigRow2() {
            System.Web.UI.UserControl @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.UserControl)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = ((System.Web.UI.UserControl)(new global::ASP.usercontrols_config_configrowcontrol_ascx()));
            }
            this.@ConfigRow2 = ((global::UserControls_Config_ConfigRowControl)(@__ctrl));
            ((global::UserControls_Config_ConfigRowControl)(@__ctrl)).Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control10));
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRow2";
            ((global::UserControls_Config_ConfigRowControl)(@__ctrl)).Subtitle = "";
            ((global::UserControls_Config_ConfigRowControl)(@__ctrl)).Title = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "DESCRIPTION"), System.Globalization.CultureInfo.CurrentCulture);
            return ((global::UserControls_Config_ConfigRowControl)(@__ctrl));
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private UserControls_Config_PrgEditControl @__BuildControlPrgSMS() {
            System.Web.UI.UserControl @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.UserControl)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_prgeditcontrol_ascx))));
            }
            else {
                @__ctrl = ((System.Web.UI.UserControl)(new global::ASP.usercontrols_config_prgeditcontrol_ascx()));
            }
            this.@PrgSMS = ((global::UserControls_Config_PrgEditControl)(@__ctrl));
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            @__ctrl.ID = "PrgSMS";
            return ((global::UserControls_Config_PrgEditControl)(@__ctrl));
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control11(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            UserControls_Config_PrgEditControl @__ctrl1 = this.@__BuildControlPrgSMS();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private UserControls_Config_ConfigRowControl @__BuildControlConfigRowSMS() {
            System.Web.UI.UserControl @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.UserControl)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = ((System.Web.UI.UserControl)(new global::ASP.usercontrols_config_configrowcontrol_ascx()));
            }
            this.@ConfigRowSMS = ((global::UserControls_Config_ConfigRowControl)(@__ctrl));
            ((global::UserControls_Config_ConfigRowControl)(@__ctrl)).Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control11));
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowSMS";
            ((global::UserControls_Config_ConfigRowControl)(@__ctrl)).Title = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_MESSAGESYSTEM_ACTION_ON_SMS_RECIEVED"), System.Globalization.CultureInfo.CurrentCulture);
            ((global::UserControls_Config_ConfigRowControl)(@__ctrl)).Subtitle = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_MESSAGESYSTEM_ACTION_DESC"), System.Globalization.CultureInfo.CurrentCulture);
            return ((global::UserControls_Config_ConfigRowControl)(@__ctrl));
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control9(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n            "));
            UserControls_Config_ConfigRowControl @__ctrl1 = this.@__BuildControlConfigRow2();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n            "));
            UserControls_Config_ConfigRowControl @__ctrl2 = this.@__BuildControlConfigRowSMS();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n        "));
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private UserControls_Config_ConfigTabControl @__BuildControlConfigTab1() {
            System.Web.UI.UserControl @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.UserControl)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configtabcontrol_ascx))));
            }
            else {
                @__ctrl = ((System.Web.UI.UserControl)(new global::ASP.usercontrols_config_configtabcontrol_ascx()));
            }
            this.@ConfigTab1 = ((global::UserControls_Config_ConfigTabControl)(@__ctrl));
            ((global::UserControls_Config_ConfigTabControl)(@__ctrl)).Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control9));
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigTab1";
            ((global::UserControls_Config_ConfigTabControl)(@__ctrl)).Tab = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_MESSAGESYSTEM_TAB_SMS"), System.Globalization.CultureInfo.CurrentCulture);
            ((global::UserControls_Config_ConfigTabControl)(@__ctrl)).Title = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_MESSAGESYSTEM_TITLE"), System.Globalization.CultureInfo.CurrentCulture);
            ((global::UserControls_Config_ConfigTabControl)(@__ctrl)).Subtitle = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_MESSAGESYSTEM_CHANNEL_SMS"), System.Globalization.CultureInfo.CurrentCulture);
            return ((global::UserControls_Config_ConfigTabControl)(@__ctrl));
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlContent2(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n    \r\n    "));
            UserControls_Config_ConfigTabControl @__ctrl1 = this.@__BuildControlLocal();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n    \r\n    "));
            UserControls_Config_ConfigTabControl @__ctrl2 = this.@__BuildControlConfigTab1();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    \r\n    \r\n\r\n"));
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlTree(panels_computer_assistants_messageing_messageprg_aspx @__ctrl) {
            // The master page file must be set this early in the lifecycle, before the master is
            // applied, which FrameworkInitialize satisfies.
            @__ctrl.MasterPageFile = "~/MasterPages/Config.master";
            // InitializeCulture runs before any template reads a resource. The CurrentCulture used
            // by the Convert.ToString calls then reflects whatever culture the code-behind
            // chooses.
            this.InitializeCulture();
            // The region names passed to AddContentTemplate must match ContentPlaceHolder IDs in
            // Config.master, or the content has no place to go.
            this.AddContentTemplate("head", new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControlContent1)));
            this.AddContentTemplate("title", new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControlContentTitle)));
            this.AddContentTemplate("ContentPlaceHolder", new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControlContent2)));
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // These two literals hold only whitespace, from the page markup outside its content
            // regions.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n"));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n"));
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            this.@__BuildControlTree(this);
            // This reads the static list the constructor filled. Because the constructor always
            // runs before FrameworkInitialize, the list is set by the time it is read here.
            this.AddWrappedFileDependencies(global::ASP.panels_computer_assistants_messageing_messageprg_aspx.@__fileDependencies);
            // ValidateInput marks the request collections for validation. Reading a form, query or
            // cookie value that looks like markup then throws when it is accessed, not at this
            // call.
            this.Request.ValidateInput();
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public override int GetTypeHashCode() {
            return -510464822;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public override void ProcessRequest(System.Web.HttpContext context) {
            base.ProcessRequest(context);
        }
    }
}
