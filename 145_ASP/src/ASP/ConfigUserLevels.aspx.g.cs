#pragma warning disable 1591

namespace ASP {
    
    
    /// <summary>
    /// panels_computer_assistants_security_configuserlevels_aspx class.
    /// </summary>
    /// <remarks>
    /// Auto-generated class.
    /// </remarks>
    public partial class panels_computer_assistants_security_configuserlevels_aspx : global::Panels_Computer_Assistants_Security_ConfigUserLevels, System.Web.IHttpHandler {
        
        /// <summary>
        /// Control __BuildControl__control2.
        /// </summary>
        /// <remarks>
        /// Auto-generated method.
        /// </remarks>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label __BuildControl__control2() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider __serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((__serviceProvider != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "font-20 mb-3");
            @__ctrl.Text = global::System.Convert.ToString(base.GetGlobalResourceObject("Resource", "TAB_ASSISTANT_SUB_USER_RIGHTS"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Control __BuildControlContentTitle.
        /// </summary>
        /// <remarks>
        /// Auto-generated method.
        /// </remarks>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControlContentTitle(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    <div class=\"clearMediumSpace\"></div>\r\n    \r\n    <div class=\"w-100 inline-" +
                        "center\">\r\n        "));
            global::System.Web.UI.WebControls.Label __ctrl2 = this.__BuildControl__control2();
            __parser.AddParsedSubObject(__ctrl2);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        <div class=\"w-100 mt-3\" style=\"background: -webkit-gradient(radi" +
                        "al, 50% 50%, 0, 50% 50%, 550, from(#777), to(transparent)); height: 2px\"></di" +
                        "v>\r\n    </div>\r\n\r\n    <div class=\"clearMediumSpace\"></div>\r\n"));
        }
        
        /// <summary>
        /// Control __BuildControl__control4.
        /// </summary>
        /// <remarks>
        /// Auto-generated method.
        /// </remarks>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx __BuildControl__control4() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider __serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((__serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            ((global::ASP.usercontrols_config_configrowcontrol_ascx)(@__ctrl)).InitializeAsUserControl(this.Page);
            ((global::ASP.usercontrols_config_configrowcontrol_ascx)(@__ctrl)).IsBold = true;
            ((global::ASP.usercontrols_config_configrowcontrol_ascx)(@__ctrl)).Title = global::System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_USER_LEVEL_TOP_LEVEL"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Control __BuildControl__control5.
        /// </summary>
        /// <remarks>
        /// Auto-generated method.
        /// </remarks>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx __BuildControl__control5() {
            global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx @__ctrl;
            System.IServiceProvider __serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((__serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx();
            }
            ((global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx)(@__ctrl)).InitializeAsUserControl(this.Page);
            ((global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx)(@__ctrl)).UserRightName = "TopLevel_Dashboard";
            return @__ctrl;
        }
        
        /// <summary>
        /// Control __BuildControl__control6.
        /// </summary>
        /// <remarks>
        /// Auto-generated method.
        /// </remarks>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx __BuildControl__control6() {
            global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx @__ctrl;
            System.IServiceProvider __serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((__serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx();
            }
            ((global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx)(@__ctrl)).InitializeAsUserControl(this.Page);
            ((global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx)(@__ctrl)).UserRightName = "TopLevel_Map";
            return @__ctrl;
        }
        
        /// <summary>
        /// Control __BuildControl__control7.
        /// </summary>
        /// <remarks>
        /// Auto-generated method.
        /// </remarks>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx __BuildControl__control7() {
            global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx @__ctrl;
            System.IServiceProvider __serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((__serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx();
            }
            ((global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx)(@__ctrl)).InitializeAsUserControl(this.Page);
            ((global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx)(@__ctrl)).UserRightName = "TopLevel_Assistants";
            return @__ctrl;
        }
        
        /// <summary>
        /// Control __BuildControl__control8.
        /// </summary>
        /// <remarks>
        /// Auto-generated method.
        /// </remarks>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx __BuildControl__control8() {
            global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx @__ctrl;
            System.IServiceProvider __serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((__serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx();
            }
            ((global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx)(@__ctrl)).InitializeAsUserControl(this.Page);
            ((global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx)(@__ctrl)).UserRightName = "TopLevel_Energy";
            return @__ctrl;
        }
        
        /// <summary>
        /// Control __BuildControl__control9.
        /// </summary>
        /// <remarks>
        /// Auto-generated method.
        /// </remarks>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx __BuildControl__control9() {
            global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx @__ctrl;
            System.IServiceProvider __serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((__serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx();
            }
            ((global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx)(@__ctrl)).InitializeAsUserControl(this.Page);
            ((global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx)(@__ctrl)).UserRightName = "TopLevel_Panels";
            return @__ctrl;
        }
        
        /// <summary>
        /// Control __BuildControl__control10.
        /// </summary>
        /// <remarks>
        /// Auto-generated method.
        /// </remarks>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx __BuildControl__control10() {
            global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx @__ctrl;
            System.IServiceProvider __serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((__serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx();
            }
            ((global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx)(@__ctrl)).InitializeAsUserControl(this.Page);
            ((global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx)(@__ctrl)).UserRightName = "TopLevel_Media";
            return @__ctrl;
        }
        
        /// <summary>
        /// Control __BuildControl__control11.
        /// </summary>
        /// <remarks>
        /// Auto-generated method.
        /// </remarks>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx __BuildControl__control11() {
            global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx @__ctrl;
            System.IServiceProvider __serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((__serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx();
            }
            ((global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx)(@__ctrl)).InitializeAsUserControl(this.Page);
            ((global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx)(@__ctrl)).UserRightName = "TopLevel_Video";
            return @__ctrl;
        }
        
        /// <summary>
        /// Control __BuildControl__control12.
        /// </summary>
        /// <remarks>
        /// Auto-generated method.
        /// </remarks>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx __BuildControl__control12() {
            global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx @__ctrl;
            System.IServiceProvider __serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((__serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx();
            }
            ((global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx)(@__ctrl)).InitializeAsUserControl(this.Page);
            ((global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx)(@__ctrl)).UserRightName = "TopLevel_Information";
            return @__ctrl;
        }
        
        /// <summary>
        /// Control __BuildControl__control13.
        /// </summary>
        /// <remarks>
        /// Auto-generated method.
        /// </remarks>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx __BuildControl__control13() {
            global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx @__ctrl;
            System.IServiceProvider __serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((__serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx();
            }
            ((global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx)(@__ctrl)).InitializeAsUserControl(this.Page);
            ((global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx)(@__ctrl)).UserRightName = "TopLevel_Service";
            return @__ctrl;
        }
        
        /// <summary>
        /// Control __BuildControl__control14.
        /// </summary>
        /// <remarks>
        /// Auto-generated method.
        /// </remarks>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx __BuildControl__control14() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider __serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((__serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            ((global::ASP.usercontrols_config_configrowcontrol_ascx)(@__ctrl)).InitializeAsUserControl(this.Page);
            ((global::ASP.usercontrols_config_configrowcontrol_ascx)(@__ctrl)).IsBold = true;
            ((global::ASP.usercontrols_config_configrowcontrol_ascx)(@__ctrl)).Title = global::System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_USER_LEVEL_TERMINALS"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Control __BuildControl__control15.
        /// </summary>
        /// <remarks>
        /// Auto-generated method.
        /// </remarks>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx __BuildControl__control15() {
            global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx @__ctrl;
            System.IServiceProvider __serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((__serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx();
            }
            ((global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx)(@__ctrl)).InitializeAsUserControl(this.Page);
            ((global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx)(@__ctrl)).UserRightName = "MMI_Edit";
            return @__ctrl;
        }
        
        /// <summary>
        /// Control __BuildControl__control16.
        /// </summary>
        /// <remarks>
        /// Auto-generated method.
        /// </remarks>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx __BuildControl__control16() {
            global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx @__ctrl;
            System.IServiceProvider __serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((__serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx();
            }
            ((global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx)(@__ctrl)).InitializeAsUserControl(this.Page);
            ((global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx)(@__ctrl)).UserRightName = "MMI_Select_Foreign";
            return @__ctrl;
        }
        
        /// <summary>
        /// Control __BuildControl__control17.
        /// </summary>
        /// <remarks>
        /// Auto-generated method.
        /// </remarks>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx __BuildControl__control17() {
            global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx @__ctrl;
            System.IServiceProvider __serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((__serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx();
            }
            ((global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx)(@__ctrl)).InitializeAsUserControl(this.Page);
            ((global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx)(@__ctrl)).UserRightName = "MMI_Edit_Foreign";
            return @__ctrl;
        }
        
        /// <summary>
        /// Control __BuildControl__control18.
        /// </summary>
        /// <remarks>
        /// Auto-generated method.
        /// </remarks>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx __BuildControl__control18() {
            global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx @__ctrl;
            System.IServiceProvider __serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((__serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx();
            }
            ((global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx)(@__ctrl)).InitializeAsUserControl(this.Page);
            ((global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx)(@__ctrl)).UserRightName = "MMI_Edit_UserLevel";
            return @__ctrl;
        }
        
        /// <summary>
        /// Control __BuildControl__control19.
        /// </summary>
        /// <remarks>
        /// Auto-generated method.
        /// </remarks>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx __BuildControl__control19() {
            global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx @__ctrl;
            System.IServiceProvider __serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((__serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx();
            }
            ((global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx)(@__ctrl)).InitializeAsUserControl(this.Page);
            ((global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx)(@__ctrl)).UserRightName = "MMI_Delete";
            return @__ctrl;
        }
        
        /// <summary>
        /// Control __BuildControl__control20.
        /// </summary>
        /// <remarks>
        /// Auto-generated method.
        /// </remarks>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx __BuildControl__control20() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider __serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((__serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            ((global::ASP.usercontrols_config_configrowcontrol_ascx)(@__ctrl)).InitializeAsUserControl(this.Page);
            ((global::ASP.usercontrols_config_configrowcontrol_ascx)(@__ctrl)).IsBold = true;
            ((global::ASP.usercontrols_config_configrowcontrol_ascx)(@__ctrl)).Title = global::System.Convert.ToString(base.GetGlobalResourceObject("Resource", "SECURITY"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Control __BuildControl__control21.
        /// </summary>
        /// <remarks>
        /// Auto-generated method.
        /// </remarks>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx __BuildControl__control21() {
            global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx @__ctrl;
            System.IServiceProvider __serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((__serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx();
            }
            ((global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx)(@__ctrl)).InitializeAsUserControl(this.Page);
            ((global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx)(@__ctrl)).UserRightName = "Security_Edit_Identities";
            return @__ctrl;
        }
        
        /// <summary>
        /// Control __BuildControl__control22.
        /// </summary>
        /// <remarks>
        /// Auto-generated method.
        /// </remarks>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx __BuildControl__control22() {
            global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx @__ctrl;
            System.IServiceProvider __serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((__serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx();
            }
            ((global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx)(@__ctrl)).InitializeAsUserControl(this.Page);
            ((global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx)(@__ctrl)).UserRightName = "Security_Edit_UserRights";
            return @__ctrl;
        }
        
        /// <summary>
        /// Control __BuildControl__control23.
        /// </summary>
        /// <remarks>
        /// Auto-generated method.
        /// </remarks>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx __BuildControl__control23() {
            global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx @__ctrl;
            System.IServiceProvider __serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((__serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx();
            }
            ((global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx)(@__ctrl)).InitializeAsUserControl(this.Page);
            ((global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx)(@__ctrl)).UserRightName = "Security_Edit_VisiLockPassword";
            return @__ctrl;
        }
        
        /// <summary>
        /// Control __BuildControl__control24.
        /// </summary>
        /// <remarks>
        /// Auto-generated method.
        /// </remarks>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx __BuildControl__control24() {
            global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx @__ctrl;
            System.IServiceProvider __serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((__serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx();
            }
            ((global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx)(@__ctrl)).InitializeAsUserControl(this.Page);
            ((global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx)(@__ctrl)).UserRightName = "Security_Edit_SecurityLevelPasswords";
            return @__ctrl;
        }
        
        /// <summary>
        /// Control __BuildControlButtonGeneralReset.
        /// </summary>
        /// <remarks>
        /// Auto-generated method.
        /// </remarks>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_button_ascx __BuildControlButtonGeneralReset() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            System.IServiceProvider __serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((__serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            this.ButtonGeneralReset = @__ctrl;
            ((global::ASP.usercontrols_button_ascx)(@__ctrl)).InitializeAsUserControl(this.Page);
            ((global::ASP.usercontrols_button_ascx)(@__ctrl)).ID = "ButtonGeneralReset";
            ((global::ASP.usercontrols_button_ascx)(@__ctrl)).Width = 150;
            ((global::ASP.usercontrols_button_ascx)(@__ctrl)).Height = 40;
            ((global::ASP.usercontrols_button_ascx)(@__ctrl)).Text = global::System.Convert.ToString(base.GetGlobalResourceObject("Resource", "BUTTON_RESET"), global::System.Globalization.CultureInfo.CurrentCulture);
            ((global::ASP.usercontrols_button_ascx)(@__ctrl)).Click += new System.EventHandler(this.ButtonGeneralResetClicked);
            return @__ctrl;
        }
        
        /// <summary>
        /// Control __BuildControl__control26.
        /// </summary>
        /// <remarks>
        /// Auto-generated method.
        /// </remarks>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control26(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            global::ASP.usercontrols_button_ascx __ctrl2 = this.__BuildControlButtonGeneralReset();
            __parser.AddParsedSubObject(__ctrl2);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
        }
        
        /// <summary>
        /// Control __BuildControl__control25.
        /// </summary>
        /// <remarks>
        /// Auto-generated method.
        /// </remarks>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx __BuildControl__control25() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider __serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((__serviceProvider != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            ((global::ASP.usercontrols_config_configrowcontrol_ascx)(@__ctrl)).Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control26));
            ((global::ASP.usercontrols_config_configrowcontrol_ascx)(@__ctrl)).InitializeAsUserControl(this.Page);
            ((global::ASP.usercontrols_config_configrowcontrol_ascx)(@__ctrl)).Title = global::System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_USER_LEVEL_DEFAULT_RIGHTS"), global::System.Globalization.CultureInfo.CurrentCulture);
            ((global::ASP.usercontrols_config_configrowcontrol_ascx)(@__ctrl)).Subtitle = global::System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_USER_LEVEL_DEFAULT_RIGHTS_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Control __BuildControl__control3.
        /// </summary>
        /// <remarks>
        /// Auto-generated method.
        /// </remarks>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control3(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            global::ASP.usercontrols_config_configrowcontrol_ascx __ctrl2 = this.__BuildControl__control4();
            __parser.AddParsedSubObject(__ctrl2);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx __ctrl3 = this.__BuildControl__control5();
            __parser.AddParsedSubObject(__ctrl3);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx __ctrl4 = this.__BuildControl__control6();
            __parser.AddParsedSubObject(__ctrl4);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx __ctrl5 = this.__BuildControl__control7();
            __parser.AddParsedSubObject(__ctrl5);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx __ctrl6 = this.__BuildControl__control8();
            __parser.AddParsedSubObject(__ctrl6);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx __ctrl7 = this.__BuildControl__control9();
            __parser.AddParsedSubObject(__ctrl7);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx __ctrl8 = this.__BuildControl__control10();
            __parser.AddParsedSubObject(__ctrl8);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx __ctrl9 = this.__BuildControl__control11();
            __parser.AddParsedSubObject(__ctrl9);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx __ctrl10 = this.__BuildControl__control12();
            __parser.AddParsedSubObject(__ctrl10);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx __ctrl11 = this.__BuildControl__control13();
            __parser.AddParsedSubObject(__ctrl11);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            global::ASP.usercontrols_config_configrowcontrol_ascx __ctrl12 = this.__BuildControl__control14();
            __parser.AddParsedSubObject(__ctrl12);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx __ctrl13 = this.__BuildControl__control15();
            __parser.AddParsedSubObject(__ctrl13);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx __ctrl14 = this.__BuildControl__control16();
            __parser.AddParsedSubObject(__ctrl14);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx __ctrl15 = this.__BuildControl__control17();
            __parser.AddParsedSubObject(__ctrl15);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx __ctrl16 = this.__BuildControl__control18();
            __parser.AddParsedSubObject(__ctrl16);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx __ctrl17 = this.__BuildControl__control19();
            __parser.AddParsedSubObject(__ctrl17);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            global::ASP.usercontrols_config_configrowcontrol_ascx __ctrl18 = this.__BuildControl__control20();
            __parser.AddParsedSubObject(__ctrl18);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx __ctrl19 = this.__BuildControl__control21();
            __parser.AddParsedSubObject(__ctrl19);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx __ctrl20 = this.__BuildControl__control22();
            __parser.AddParsedSubObject(__ctrl20);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx __ctrl21 = this.__BuildControl__control23();
            __parser.AddParsedSubObject(__ctrl21);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            global::ASP.usercontrols_config_configrowsecuritylevelcontrol_ascx __ctrl22 = this.__BuildControl__control24();
            __parser.AddParsedSubObject(__ctrl22);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            global::ASP.usercontrols_config_configrowcontrol_ascx __ctrl23 = this.__BuildControl__control25();
            __parser.AddParsedSubObject(__ctrl23);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
        }
        
        private static bool @__initialized;
        
        private static object @__fileDependencies;
        
        /// <summary>
        /// panels_computer_assistants_security_configuserlevels_aspx constructor.
        /// </summary>
        /// <remarks>
        /// Auto-generated method.
        /// </remarks>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public panels_computer_assistants_security_configuserlevels_aspx() {
            string[] dependencies;
            this.AppRelativeVirtualPath = "~/Panels/Computer/Assistants/Security/ConfigUserLevels.aspx";
            if ((global::ASP.panels_computer_assistants_security_configuserlevels_aspx.@__initialized == false)) {
                dependencies = new string[18];
                dependencies[0] = "~/UserControls/Config/ConfigTabsControl.ascx";
                dependencies[1] = "~/Panels/Computer/Assistants/Security/ConfigUserLevels.aspx";
                dependencies[2] = "~/UserControls/Button.ascx";
                dependencies[3] = "~/UserControls/Config/ConfigRowSecurityLevelControl.ascx";
                dependencies[4] = "~/UserControls/Config/ConfigRowControl.ascx.cs";
                dependencies[5] = "~/UserControls/Config/SecurityLevelControl.ascx.cs";
                dependencies[6] = "~/UserControls/Config/ConfigSubRowControl.ascx.cs";
                dependencies[7] = "~/UserControls/Config/ConfigRowSecurityLevelControl.ascx.cs";
                dependencies[8] = "~/UserControls/Config/ConfigRowControl.ascx";
                dependencies[9] = "~/UserControls/Config/ConfigTabControl.ascx";
                dependencies[10] = "~/MasterPages/Config.master";
                dependencies[11] = "~/Panels/Computer/Assistants/Security/ConfigUserLevels.aspx.cs";
                dependencies[12] = "~/UserControls/Config/ConfigSubRowControl.ascx";
                dependencies[13] = "~/UserControls/Config/ConfigTabsControl.ascx.cs";
                dependencies[14] = "~/UserControls/Button.ascx.cs";
                dependencies[15] = "~/UserControls/Config/ConfigTabControl.ascx.cs";
                dependencies[16] = "~/UserControls/Config/SecurityLevelControl.ascx";
                dependencies[17] = "~/MasterPages/Config.master.cs";
                global::ASP.panels_computer_assistants_security_configuserlevels_aspx.@__fileDependencies = this.GetWrappedFileDependencies(dependencies);
                global::ASP.panels_computer_assistants_security_configuserlevels_aspx.@__initialized = true;
            }
        }
    }
}

#pragma warning restore 1591
