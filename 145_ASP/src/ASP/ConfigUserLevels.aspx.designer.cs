namespace ASP {
    using System;
    
    
    public partial class panels_computer_assistants_security_configuserlevels_aspx : global::Panels_Computer_Assistants_Security_ConfigUserLevels, System.Web.IHttpHandler {
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configtabcontrol_ascx __BuildControlConfigTabGeneral() {
            usercontrols_config_configtabcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = System.Web.HttpRuntime.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configtabcontrol_ascx)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(usercontrols_config_configtabcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configtabcontrol_ascx();
            }
            this.ConfigTabGeneral = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control3));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigTabGeneral";
            @__ctrl.HideSaveButton = true;
            @__ctrl.Tab = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_TAB_GENERAL"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Title = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_USER_LEVEL_TITLE"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowcontrol_ascx __BuildControl__control28() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = System.Web.HttpRuntime.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configrowcontrol_ascx)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            }
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.IsBold = true;
            @__ctrl.Title = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "DASHBOARD_SETTINGS"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowsecuritylevelcontrol_ascx __BuildControl__control29() {
            usercontrols_config_configrowsecuritylevelcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = System.Web.HttpRuntime.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configrowsecuritylevelcontrol_ascx)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(usercontrols_config_configrowsecuritylevelcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowsecuritylevelcontrol_ascx();
            }
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.UserRightName = "Dashboard_Edit";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowcontrol_ascx __BuildControl__control30() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = System.Web.HttpRuntime.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configrowcontrol_ascx)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            }
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.IsBold = true;
            @__ctrl.Title = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_USER_RIGHT_SHOW"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.PlaceHolder __BuildControlPlaceHolderMapsShow() {
            System.Web.UI.WebControls.PlaceHolder @__ctrl;
            System.IServiceProvider serviceProvider = System.Web.HttpRuntime.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.PlaceHolder)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.PlaceHolder))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.PlaceHolder();
            }
            this.PlaceHolderMapsShow = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "PlaceHolderMapsShow";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowcontrol_ascx __BuildControl__control31() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = System.Web.HttpRuntime.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configrowcontrol_ascx)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            }
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.IsBold = true;
            @__ctrl.Title = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CHANGE"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowsecuritylevelcontrol_ascx __BuildControl__control32() {
            usercontrols_config_configrowsecuritylevelcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = System.Web.HttpRuntime.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configrowsecuritylevelcontrol_ascx)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(usercontrols_config_configrowsecuritylevelcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowsecuritylevelcontrol_ascx();
            }
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.UserRightName = "Maps_Add";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowsecuritylevelcontrol_ascx __BuildControl__control33() {
            usercontrols_config_configrowsecuritylevelcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = System.Web.HttpRuntime.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configrowsecuritylevelcontrol_ascx)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(usercontrols_config_configrowsecuritylevelcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowsecuritylevelcontrol_ascx();
            }
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.UserRightName = "Maps_Edit";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowsecuritylevelcontrol_ascx __BuildControl__control34() {
            usercontrols_config_configrowsecuritylevelcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = System.Web.HttpRuntime.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configrowsecuritylevelcontrol_ascx)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(usercontrols_config_configrowsecuritylevelcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowsecuritylevelcontrol_ascx();
            }
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.UserRightName = "Maps_Delete";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowsecuritylevelcontrol_ascx __BuildControl__control35() {
            usercontrols_config_configrowsecuritylevelcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = System.Web.HttpRuntime.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configrowsecuritylevelcontrol_ascx)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(usercontrols_config_configrowsecuritylevelcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowsecuritylevelcontrol_ascx();
            }
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.UserRightName = "Maps_Prg";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowsecuritylevelcontrol_ascx __BuildControl__control36() {
            usercontrols_config_configrowsecuritylevelcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = System.Web.HttpRuntime.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configrowsecuritylevelcontrol_ascx)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(usercontrols_config_configrowsecuritylevelcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowsecuritylevelcontrol_ascx();
            }
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.UserRightName = "Maps_DragDrop";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowsecuritylevelcontrol_ascx __BuildControl__control37() {
            usercontrols_config_configrowsecuritylevelcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = System.Web.HttpRuntime.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configrowsecuritylevelcontrol_ascx)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(usercontrols_config_configrowsecuritylevelcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowsecuritylevelcontrol_ascx();
            }
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.UserRightName = "Maps_Popup_Show";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx __BuildControlButtonMapsReset() {
            usercontrols_button_ascx @__ctrl;
            System.IServiceProvider serviceProvider = System.Web.HttpRuntime.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((usercontrols_button_ascx)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new usercontrols_button_ascx();
            }
            this.ButtonMapsReset = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonMapsReset";
            @__ctrl.Width = 150;
            @__ctrl.Height = 40;
            @__ctrl.Text = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "BUTTON_RESET"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Click += new System.EventHandler(this.ButtonMapsResetClicked);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control39(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            usercontrols_button_ascx buttonMapsReset1 = this.__BuildControlButtonMapsReset();
            @__parser.AddParsedSubObject(buttonMapsReset1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowcontrol_ascx __BuildControl__control38() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = System.Web.HttpRuntime.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configrowcontrol_ascx)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            }
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control39));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.Title = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_USER_LEVEL_DEFAULT_RIGHTS"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_USER_RIGHT_BUILDING_SECTION_RIGHTS_DESC"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control27(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            usercontrols_config_configrowcontrol_ascx configRowControl1 = this.__BuildControl__control28();
            @__parser.AddParsedSubObject(configRowControl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        \r\n        "));
            usercontrols_config_configrowsecuritylevelcontrol_ascx configRowSecurityLevelControl1 = this.__BuildControl__control29();
            @__parser.AddParsedSubObject(configRowSecurityLevelControl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            usercontrols_config_configrowcontrol_ascx configRowControl2 = this.__BuildControl__control30();
            @__parser.AddParsedSubObject(configRowControl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            System.Web.UI.WebControls.PlaceHolder placeHolderMapsShow1 = this.__BuildControlPlaceHolderMapsShow();
            @__parser.AddParsedSubObject(placeHolderMapsShow1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            usercontrols_config_configrowcontrol_ascx configRowControl3 = this.__BuildControl__control31();
            @__parser.AddParsedSubObject(configRowControl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            usercontrols_config_configrowsecuritylevelcontrol_ascx configRowSecurityLevelControl2 = this.__BuildControl__control32();
            @__parser.AddParsedSubObject(configRowSecurityLevelControl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            usercontrols_config_configrowsecuritylevelcontrol_ascx configRowSecurityLevelControl3 = this.__BuildControl__control33();
            @__parser.AddParsedSubObject(configRowSecurityLevelControl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            usercontrols_config_configrowsecuritylevelcontrol_ascx configRowSecurityLevelControl4 = this.__BuildControl__control34();
            @__parser.AddParsedSubObject(configRowSecurityLevelControl4);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            usercontrols_config_configrowsecuritylevelcontrol_ascx configRowSecurityLevelControl5 = this.__BuildControl__control35();
            @__parser.AddParsedSubObject(configRowSecurityLevelControl5);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            usercontrols_config_configrowsecuritylevelcontrol_ascx configRowSecurityLevelControl6 = this.__BuildControl__control36();
            @__parser.AddParsedSubObject(configRowSecurityLevelControl6);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            usercontrols_config_configrowsecuritylevelcontrol_ascx configRowSecurityLevelControl7 = this.__BuildControl__control37();
            @__parser.AddParsedSubObject(configRowSecurityLevelControl7);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            usercontrols_config_configrowcontrol_ascx configRowControl4 = this.__BuildControl__control38();
            @__parser.AddParsedSubObject(configRowControl4);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configtabcontrol_ascx __BuildControlConfigTabMaps() {
            usercontrols_config_configtabcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = System.Web.HttpRuntime.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configtabcontrol_ascx)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(usercontrols_config_configtabcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configtabcontrol_ascx();
            }
            this.ConfigTabMaps = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control27));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigTabMaps";
            @__ctrl.HideSaveButton = true;
            @__ctrl.Tab = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "BUILDING_SECTION"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Title = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_USER_LEVEL_BUILDING_SECTION_TITLE"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowcontrol_ascx __BuildControl__control41() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = System.Web.HttpRuntime.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configrowcontrol_ascx)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            }
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.IsBold = true;
            @__ctrl.Title = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_USER_RIGHT_HOUSESTATE"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowsecuritylevelcontrol_ascx __BuildControl__control42() {
            usercontrols_config_configrowsecuritylevelcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = System.Web.HttpRuntime.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configrowsecuritylevelcontrol_ascx)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(usercontrols_config_configrowsecuritylevelcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowsecuritylevelcontrol_ascx();
            }
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.UserRightName = "HouseStatus_Show";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowsecuritylevelcontrol_ascx __BuildControl__control43() {
            usercontrols_config_configrowsecuritylevelcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = System.Web.HttpRuntime.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configrowsecuritylevelcontrol_ascx)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(usercontrols_config_configrowsecuritylevelcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowsecuritylevelcontrol_ascx();
            }
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.UserRightName = "HouseStatus_Prg";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowcontrol_ascx __BuildControl__control44() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = System.Web.HttpRuntime.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configrowcontrol_ascx)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            }
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.IsBold = true;
            @__ctrl.Title = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_USER_RIGHT_GROUPS"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowsecuritylevelcontrol_ascx __BuildControl__control45() {
            usercontrols_config_configrowsecuritylevelcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = System.Web.HttpRuntime.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configrowsecuritylevelcontrol_ascx)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(usercontrols_config_configrowsecuritylevelcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowsecuritylevelcontrol_ascx();
            }
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.UserRightName = "Group_Show";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowsecuritylevelcontrol_ascx __BuildControl__control46() {
            usercontrols_config_configrowsecuritylevelcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = System.Web.HttpRuntime.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configrowsecuritylevelcontrol_ascx)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(usercontrols_config_configrowsecuritylevelcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowsecuritylevelcontrol_ascx();
            }
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.UserRightName = "Group_Prg";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowsecuritylevelcontrol_ascx __BuildControl__control47() {
            usercontrols_config_configrowsecuritylevelcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = System.Web.HttpRuntime.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configrowsecuritylevelcontrol_ascx)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(usercontrols_config_configrowsecuritylevelcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowsecuritylevelcontrol_ascx();
            }
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.UserRightName = "Group_Delete";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowcontrol_ascx __BuildControl__control48() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = System.Web.HttpRuntime.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configrowcontrol_ascx)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            }
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.IsBold = true;
            @__ctrl.Title = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_USER_RIGHT_SCENE"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowsecuritylevelcontrol_ascx __BuildControl__control49() {
            usercontrols_config_configrowsecuritylevelcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = System.Web.HttpRuntime.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configrowsecuritylevelcontrol_ascx)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(usercontrols_config_configrowsecuritylevelcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowsecuritylevelcontrol_ascx();
            }
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.UserRightName = "Scene_Show";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowsecuritylevelcontrol_ascx __BuildControl__control50() {
            usercontrols_config_configrowsecuritylevelcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = System.Web.HttpRuntime.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configrowsecuritylevelcontrol_ascx)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(usercontrols_config_configrowsecuritylevelcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowsecuritylevelcontrol_ascx();
            }
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.UserRightName = "Scene_Prg";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowcontrol_ascx __BuildControl__control51() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = System.Web.HttpRuntime.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configrowcontrol_ascx)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            }
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.IsBold = true;
            @__ctrl.Title = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_TIMESWITCH"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowsecuritylevelcontrol_ascx __BuildControl__control52() {
            usercontrols_config_configrowsecuritylevelcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = System.Web.HttpRuntime.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configrowsecuritylevelcontrol_ascx)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(usercontrols_config_configrowsecuritylevelcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowsecuritylevelcontrol_ascx();
            }
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.UserRightName = "TimeSwitch_Show";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowsecuritylevelcontrol_ascx __BuildControl__control53() {
            usercontrols_config_configrowsecuritylevelcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = System.Web.HttpRuntime.WebObjectActivator;
            if ((serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configrowsecuritylevelcontrol_ascx)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(usercontrols_config_configrowsecuritylevelcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowsecuritylevelcontrol_ascx();
            }
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.UserRightName = "TimeSwitch_Add";
            return @__ctrl;
        }
    }
}
