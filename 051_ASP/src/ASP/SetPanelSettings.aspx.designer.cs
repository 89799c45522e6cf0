namespace ASP {
    
    
    /// <summary>
    /// panels_computer_panel_setpanelsettings_aspx class.
    /// </summary>
    /// <remarks>
    /// Auto-generated class.
    /// </remarks>
    public class panels_computer_panel_setpanelsettings_aspx : global::Panels_Computer_Panel_SetPanelSettings, System.Web.IHttpHandler {
        
        private static bool __initialized;
        
        private static object __stringResource;
        
        private static object __fileDependencies;
        
        [System.Diagnostics.DebuggerNonUserCode()]
        public panels_computer_panel_setpanelsettings_aspx() {
            this.AppRelativeVirtualPath = "~/Panels/Computer/Panel/SetPanelSettings.aspx";
            if ((global::ASP.panels_computer_panel_setpanelsettings_aspx.__initialized == false)) {
                global::ASP.panels_computer_panel_setpanelsettings_aspx.__stringResource = this.ReadStringResource();
                string[] fileDependenciesArray = new string[18];
                fileDependenciesArray[0] = "~/UserControls/Config/ConfigTabsControl.ascx";
                fileDependenciesArray[1] = "~/Panels/Computer/Panel/SetPanelSettings.aspx.cs";
                fileDependenciesArray[2] = "~/UserControls/Config/BoolControl.ascx";
                fileDependenciesArray[3] = "~/UserControls/Button.ascx";
                fileDependenciesArray[4] = "~/UserControls/Config/BoolControl.ascx.cs";
                fileDependenciesArray[5] = "~/UserControls/Config/ConfigRowControl.ascx.cs";
                fileDependenciesArray[6] = "~/UserControls/Config/ConfigSubRowControl.ascx.cs";
                fileDependenciesArray[7] = "~/Panels/Computer/Panel/SetPanelSettings.aspx";
                fileDependenciesArray[8] = "~/UserControls/Config/ConfigRowControl.ascx";
                fileDependenciesArray[9] = "~/UserControls/Config/ConfigTabControl.ascx";
                fileDependenciesArray[10] = "~/MasterPages/Config.master";
                fileDependenciesArray[11] = "~/UserControls/BootstrapButton.ascx";
                fileDependenciesArray[12] = "~/UserControls/Config/ConfigTabControl.ascx.cs";
                fileDependenciesArray[13] = "~/UserControls/Config/ConfigSubRowControl.ascx";
                fileDependenciesArray[14] = "~/UserControls/Config/ConfigTabsControl.ascx.cs";
                fileDependenciesArray[15] = "~/UserControls/Button.ascx.cs";
                fileDependenciesArray[16] = "~/UserControls/BootstrapButton.ascx.cs";
                fileDependenciesArray[17] = "~/MasterPages/Config.master.cs";
                global::ASP.panels_computer_panel_setpanelsettings_aspx.__fileDependencies = this.GetWrappedFileDependencies(fileDependenciesArray);
                global::ASP.panels_computer_panel_setpanelsettings_aspx.__initialized = true;
            }
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControlContent1(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n"));
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label __BuildControl__control2() {
            System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this);
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "font-20 mb-3");
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_PANEL_TITLE"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControlContentTitle(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    <div class=\"clearMediumSpace\"></div>\r\n    \r\n    <div class=\"w-100 inline-center" +
                    "\">\r\n        "));
            System.Web.UI.WebControls.Label @__ctrl1;
            @__ctrl1 = this.__BuildControl__control2();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        <div class=\"w-100 mt-3\" style=\"background: -webkit-gradient(radial, " +
                    "50% 50%, 0, 50% 50%, 550, from(#777), to(transparent)); height: 2px\"></div>\r\n " +
                    "   </div>\r\n\r\n    <div class=\"clearMediumSpace\"></div>\r\n"));
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Literal __BuildControlTextBoxPanelName() {
            System.Web.UI.WebControls.Literal @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Literal)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Literal))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Literal();
            }
            this.TextBoxPanelName = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "TextBoxPanelName";
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control5(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            System.Web.UI.WebControls.Literal @__ctrl1;
            @__ctrl1 = this.__BuildControlTextBoxPanelName();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowcontrol_ascx __BuildControl__control4() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            }
            
            #line 62 "D:\WORK\BaseData\houseBaseData\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control5));
            
            #line default
            #line hidden
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            
            #line 60 "D:\WORK\BaseData\houseBaseData\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "NAME"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox __BuildControlTextBoxDescription() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxDescription = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "TextBoxDescription";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(300D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control7(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            System.Web.UI.WebControls.TextBox @__ctrl1;
            @__ctrl1 = this.__BuildControlTextBoxDescription();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowcontrol_ascx __BuildControl__control6() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            }
            
            #line 70 "D:\WORK\BaseData\houseBaseData\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control7));
            
            #line default
            #line hidden
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            
            #line 68 "D:\WORK\BaseData\houseBaseData\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "DESCRIPTION"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.CheckBox __BuildControlCheckBoxVisible() {
            System.Web.UI.WebControls.CheckBox @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.CheckBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.CheckBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.CheckBox();
            }
            this.CheckBoxVisible = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "CheckBoxVisible";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control11(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            "));
            System.Web.UI.WebControls.CheckBox @__ctrl1;
            @__ctrl1 = this.__BuildControlCheckBoxVisible();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configsubrowcontrol_ascx __BuildControl__control10() {
            usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((usercontrols_config_configsubrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configsubrowcontrol_ascx();
            }
            
            #line 78 "D:\WORK\BaseData\houseBaseData\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control11));
            
            #line default
            #line hidden
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            
            #line 75 "D:\WORK\BaseData\houseBaseData\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_PANEL_IS_VISIBLE"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.CheckBox __BuildControlCheckBoxDisableForPDA() {
            System.Web.UI.WebControls.CheckBox @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.CheckBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.CheckBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.CheckBox();
            }
            this.CheckBoxDisableForPDA = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "CheckBoxDisableForPDA";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control13(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            "));
            System.Web.UI.WebControls.CheckBox @__ctrl1;
            @__ctrl1 = this.__BuildControlCheckBoxDisableForPDA();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configsubrowcontrol_ascx __BuildControl__control12() {
            usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((usercontrols_config_configsubrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configsubrowcontrol_ascx();
            }
            
            #line 83 "D:\WORK\BaseData\houseBaseData\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control13));
            
            #line default
            #line hidden
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            
            #line 80 "D:\WORK\BaseData\houseBaseData\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_PANEL_IS_VISIBLE_PDA"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.CheckBox __BuildControlCheckBoxDisableForPC() {
            System.Web.UI.WebControls.CheckBox @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.CheckBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.CheckBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.CheckBox();
            }
            this.CheckBoxDisableForPC = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "CheckBoxDisableForPC";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control15(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            "));
            System.Web.UI.WebControls.CheckBox @__ctrl1;
            @__ctrl1 = this.__BuildControlCheckBoxDisableForPC();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configsubrowcontrol_ascx __BuildControl__control14() {
            usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((usercontrols_config_configsubrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configsubrowcontrol_ascx();
            }
            
            #line 88 "D:\WORK\BaseData\houseBaseData\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control15));
            
            #line default
            #line hidden
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            
            #line 89 "D:\WORK\BaseData\houseBaseData\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.IsLastSubRow = true;
            
            #line default
            #line hidden
            
            #line 85 "D:\WORK\BaseData\houseBaseData\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_PANEL_IS_VISIBLE_PC"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control9(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            usercontrols_config_configsubrowcontrol_ascx @__ctrl1;
            @__ctrl1 = this.__BuildControl__control10();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            usercontrols_config_configsubrowcontrol_ascx @__ctrl2;
            @__ctrl2 = this.__BuildControl__control12();
            __parser.AddParsedSubObject(@__ctrl2);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            usercontrols_config_configsubrowcontrol_ascx @__ctrl3;
            @__ctrl3 = this.__BuildControl__control14();
            __parser.AddParsedSubObject(@__ctrl3);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowcontrol_ascx __BuildControl__control8() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            }
            
            #line 76 "D:\WORK\BaseData\houseBaseData\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control9));
            
            #line default
            #line hidden
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            
            #line 74 "D:\WORK\BaseData\houseBaseData\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "MENU"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox __BuildControlTextBoxRefreshInMs() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxRefreshInMs = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "TextBoxRefreshInMs";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(80D, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.Number;
            @__ctrl.ForeColor = System.Drawing.Color.Black;
            @__ctrl.BackColor = System.Drawing.Color.FromArgb(205, 220, 229);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control19(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            "));
            System.Web.UI.WebControls.TextBox @__ctrl1;
            @__ctrl1 = this.__BuildControlTextBoxRefreshInMs();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(" ms\r\n                        "));
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configsubrowcontrol_ascx __BuildControl__control18() {
            usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((usercontrols_config_configsubrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configsubrowcontrol_ascx();
            }
            
            #line 91 "D:\WORK\BaseData\houseBaseData\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control19));
            
            #line default
            #line hidden
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            
            #line 88 "D:\WORK\BaseData\houseBaseData\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_PANEL_AUTO_UPDATE_EVERY"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox __BuildControlTextBoxNumberOfClickRefreshs() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxNumberOfClickRefreshs = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "TextBoxNumberOfClickRefreshs";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(48D, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.Number;
            @__ctrl.ForeColor = System.Drawing.Color.Black;
            @__ctrl.BackColor = System.Drawing.Color.FromArgb(205, 220, 229);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control21(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            "));
            System.Web.UI.WebControls.TextBox @__ctrl1;
            @__ctrl1 = this.__BuildControlTextBoxNumberOfClickRefreshs();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(" " +
                        "ms\r\n                        "));
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configsubrowcontrol_ascx __BuildControl__control20() {
            usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((usercontrols_config_configsubrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configsubrowcontrol_ascx();
            }
            
            #line 93 "D:\WORK\BaseData\houseBaseData\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control21));
            
            #line default
            #line hidden
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            
            #line 90 "D:\WORK\BaseData\houseBaseData\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_PANEL_AUTO_UPDATE_NUMBEROFCLICKREFRESHS"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox __BuildControlTextBoxClickRefreshInMs() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxClickRefreshInMs = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "TextBoxClickRefreshInMs";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(80D, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.Number;
            @__ctrl.ForeColor = System.Drawing.Color.Black;
            @__ctrl.BackColor = System.Drawing.Color.FromArgb(205, 220, 229);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control23(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            "));
            System.Web.UI.WebControls.TextBox @__ctrl1;
            @__ctrl1 = this.__BuildControlTextBoxClickRefreshInMs();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(" ms" +
                        "\r\n                        "));
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configsubrowcontrol_ascx __BuildControl__control22() {
            usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((usercontrols_config_configsubrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configsubrowcontrol_ascx();
            }
            
            #line 98 "D:\WORK\BaseData\houseBaseData\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control23));
            
            #line default
            #line hidden
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            
            #line 99 "D:\WORK\BaseData\houseBaseData\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.IsLastSubRow = true;
            
            #line default
            #line hidden
            
            #line 95 "D:\WORK\BaseData\houseBaseData\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_PANEL_AUTO_UPDATE_CLICKREFRESHINMS"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control17(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            usercontrols_config_configsubrowcontrol_ascx @__ctrl1;
            @__ctrl1 = this.__BuildControl__control18();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n                    "));
            usercontrols_config_configsubrowcontrol_ascx @__ctrl2;
            @__ctrl2 = this.__BuildControl__control20();
            __parser.AddParsedSubObject(@__ctrl2);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n                    "));
            usercontrols_config_configsubrowcontrol_ascx @__ctrl3;
            @__ctrl3 = this.__BuildControl__control22();
            __parser.AddParsedSubObject(@__ctrl3);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n                "));
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowcontrol_ascx __BuildControl__control16() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            }
            
            #line 85 "D:\WORK\BaseData\houseBaseData\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control17));
            
            #line default
            #line hidden
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            
            #line 82 "D:\WORK\BaseData\houseBaseData\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "AUTOMATICALY_UPDATE"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            
            #line 83 "D:\WORK\BaseData\houseBaseData\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.Subtitle = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_PANEL_UPDATE_DESC"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox __BuildControlTextBoxGridSizeMove() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxGridSizeMove = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "TextBoxGridSizeMove";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(48D, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.Number;
            @__ctrl.ForeColor = System.Drawing.Color.Black;
            @__ctrl.BackColor = System.Drawing.Color.FromArgb(205, 220, 229);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control27(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            "));
            System.Web.UI.WebControls.TextBox @__ctrl1;
            @__ctrl1 = this.__BuildControlTextBoxGridSizeMove();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configsubrowcontrol_ascx __BuildControl__control26() {
            usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((usercontrols_config_configsubrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configsubrowcontrol_ascx();
            }
            
            #line 104 "D:\WORK\BaseData\houseBaseData\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control27));
            
            #line default
            #line hidden
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            
            #line 101 "D:\WORK\BaseData\houseBaseData\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_PANEL_GRID_MOVE_MODE_SIZE"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox __BuildControlTextBoxGridSizeResize() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxGridSizeResize = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "TextBoxGridSizeResize";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(48D, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.Number;
            @__ctrl.ForeColor = System.Drawing.Color.Black;
            @__ctrl.BackColor = System.Drawing.Color.FromArgb(205, 220, 229);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control29(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            "));
            System.Web.UI.WebControls.TextBox @__ctrl1;
            @__ctrl1 = this.__BuildControlTextBoxGridSizeResize();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configsubrowcontrol_ascx __BuildControl__control28() {
            usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((usercontrols_config_configsubrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configsubrowcontrol_ascx();
            }
            
            #line 109 "D:\WORK\BaseData\houseBaseData\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control29));
            
            #line default
            #line hidden
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            
            #line 110 "D:\WORK\BaseData\houseBaseData\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.IsLastSubRow = true;
            
            #line default
            #line hidden
            
            #line 106 "D:\WORK\BaseData\houseBaseData\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_PANEL_GRID_RESIZE_SIZE"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control25(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            usercontrols_config_configsubrowcontrol_ascx @__ctrl1;
            @__ctrl1 = this.__BuildControl__control26();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            usercontrols_config_configsubrowcontrol_ascx @__ctrl2;
            @__ctrl2 = this.__BuildControl__control28();
            __parser.AddParsedSubObject(@__ctrl2);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n                "));
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowcontrol_ascx __BuildControl__control24() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            }
            
            #line 102 "D:\WORK\BaseData\houseBaseData\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control25));
            
            #line default
            #line hidden
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            
            #line 100 "D:\WORK\BaseData\houseBaseData\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_PANEL_GRID"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control32(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            <altavio:ConfigSubRow>\r\n                              " +
                        "  <Content>\r\n                                    "));
            System.Web.UI.WebControls.Button @__ctrl1;
            @__ctrl1 = this.__BuildControlButtonUploadFile();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                                    "));
            System.Web.UI.WebControls.FileUpload @__ctrl2;
            @__ctrl2 = this.__BuildControlFileUpload();
            __parser.AddParsedSubObject(@__ctrl2);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                                    <div style=\"margin:4px 0\">\r\n               " +
                        "                         "));
            System.Web.UI.WebControls.RegularExpressionValidator @__ctrl3;
            @__ctrl3 = this.__BuildControlRegularExpressionValidator1();
            __parser.AddParsedSubObject(@__ctrl3);
            __parser.AddParsedSubObject(this.CreateResourceBasedLiteralControl(0, 274, true));
            usercontrols_button_ascx @__ctrl4;
            @__ctrl4 = this.__BuildControlButtonDeleteExistingFiles();
            __parser.AddParsedSubObject(@__ctrl4);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                                </Content>\r\n                            </i" +
                        "bricks:ConfigSubRow>\r\n                        "));
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Button __BuildControlButtonUploadFile() {
            System.Web.UI.WebControls.Button @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Button)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Button))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Button();
            }
            this.ButtonUploadFile = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ButtonUploadFile";
            
            #line 115 "D:\WORK\BaseData\houseBaseData\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.ClientIDMode = System.Web.UI.ClientIDMode.Static;
            
            #line default
            #line hidden
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(105D, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.Height = new System.Web.UI.WebControls.Unit(25D, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.Click += new System.EventHandler(this.ButtonUploadClicked);
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "display:none");
            
            #line 115 "D:\WORK\BaseData\houseBaseData\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "UPLOAD"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.FileUpload __BuildControlFileUpload() {
            System.Web.UI.WebControls.FileUpload @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.FileUpload)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.FileUpload))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.FileUpload();
            }
            this.FileUpload = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "FileUpload";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("onchange", "document.getElementById(\'ButtonUploadFile\').click();");
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.RegularExpressionValidator __BuildControlRegularExpressionValidator1() {
            System.Web.UI.WebControls.RegularExpressionValidator @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.RegularExpressionValidator)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.RegularExpressionValidator))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.RegularExpressionValidator();
            }
            this.RegularExpressionValidator1 = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "RegularExpressionValidator1";
            @__ctrl.ValidationExpression = "^.*\\.(jpg|JPG|png|PNG)$";
            
            #line 117 "D:\WORK\BaseData\houseBaseData\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.ControlToValidate = "FileUpload";
            
            #line default
            #line hidden
            
            #line 117 "D:\WORK\BaseData\houseBaseData\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.ErrorMessage = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_PANEL_MSG_ERROR_USE_SUPPORTED_IMAGE_FORMAT"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx __BuildControlButtonDeleteExistingFiles() {
            usercontrols_button_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new usercontrols_button_ascx();
            }
            this.ButtonDeleteExistingFiles = @__ctrl;
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonDeleteExistingFiles";
            @__ctrl.Width = 150;
            @__ctrl.TextSize = "13";
            @__ctrl.Height = 25;
            
            #line 119 "D:\WORK\BaseData\houseBaseData\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "BUTTON_DELETE_IMAGES"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            @__ctrl.Click += new System.EventHandler(this.ButtonDeleteExistingFilesClicked);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.PostBackTrigger __BuildControl__control34() {
            return new System.Web.UI.PostBackTrigger() {
                    ControlID = "ButtonUploadFile",
            };
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.PostBackTrigger __BuildControl__control35() {
            return new System.Web.UI.PostBackTrigger() {
                    ControlID = "ButtonDeleteExistingFiles",
            };
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control33(System.Web.UI.UpdatePanelTriggerCollection __ctrl) {
            System.Web.UI.PostBackTrigger @__ctrl1;
            @__ctrl1 = this.__BuildControl__control34();
            __ctrl.Add(@__ctrl1);
            System.Web.UI.PostBackTrigger @__ctrl2;
            @__ctrl2 = this.__BuildControl__control35();
            __ctrl.Add(@__ctrl2);
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.UpdatePanel __BuildControlUpdatePanelImage() {
            System.Web.UI.UpdatePanel @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.UpdatePanel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.UpdatePanel))));
            }
            else {
                @__ctrl = new System.Web.UI.UpdatePanel();
            }
            this.UpdatePanelImage = @__ctrl;
            @__ctrl.TemplateControl = this;
            
            #line 112 "D:\WORK\BaseData\houseBaseData\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.ContentTemplate = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control32));
            
            #line default
            #line hidden
            @__ctrl.ID = "UpdatePanelImage";
            
            #line 123 "D:\WORK\BaseData\houseBaseData\Panels\Computer\Panel\SetPanelSettings.aspx"
            this.__BuildControl__control33(@__ctrl.Triggers);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control31(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            System.Web.UI.UpdatePanel @__ctrl1;
            @__ctrl1 = this.__BuildControlUpdatePanelImage();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowcontrol_ascx __BuildControl__control30() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            }
            
            #line 111 "D:\WORK\BaseData\houseBaseData\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control31));
            
            #line default
            #line hidden
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            
            #line 124 "D:\WORK\BaseData\houseBaseData\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "UPLOAD_IMAGE"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox __BuildControlTextBoxLink() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxLink = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "TextBoxLink";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(100D, System.Web.UI.WebControls.UnitType.Percentage);
            @__ctrl.ReadOnly = true;
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control37(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            System.Web.UI.WebControls.TextBox @__ctrl1;
            @__ctrl1 = this.__BuildControlTextBoxLink();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowcontrol_ascx __BuildControl__control36() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            }
            
            #line 126 "D:\WORK\BaseData\houseBaseData\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control37));
            
            #line default
            #line hidden
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            
            #line 126 "D:\WORK\BaseData\houseBaseData\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "LINK"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx __BuildControlButtonDeleteNode() {
            usercontrols_button_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new usercontrols_button_ascx();
            }
            this.ButtonDeleteNode = @__ctrl;
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonDeleteNode";
            @__ctrl.Width = 150;
            @__ctrl.Height = 40;
            @__ctrl.Color = "Red";
            
            #line 136 "D:\WORK\BaseData\houseBaseData\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "DELETE"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            @__ctrl.Click += new System.EventHandler(this.ButtonDeleteClicked);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control39(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                                    "));
            usercontrols_button_ascx @__ctrl1;
            @__ctrl1 = this.__BuildControlButtonDeleteNode();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                                "));
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.PostBackTrigger __BuildControl__control41() {
            return new System.Web.UI.PostBackTrigger() {
                    ControlID = "ButtonDeleteNode",
            };
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control40(System.Web.UI.UpdatePanelTriggerCollection __ctrl) {
            System.Web.UI.PostBackTrigger @__ctrl1;
            @__ctrl1 = this.__BuildControl__control41();
            __ctrl.Add(@__ctrl1);
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.UpdatePanel __BuildControlUpdatePanelDelete() {
            System.Web.UI.UpdatePanel @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.UpdatePanel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.UpdatePanel))));
            }
            else {
                @__ctrl = new System.Web.UI.UpdatePanel();
            }
            this.UpdatePanelDelete = @__ctrl;
            @__ctrl.TemplateControl = this;
            
            #line 133 "D:\WORK\BaseData\houseBaseData\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.ContentTemplate = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control39));
            
            #line default
            #line hidden
            @__ctrl.ID = "UpdatePanelDelete";
            
            #line 138 "D:\WORK\BaseData\houseBaseData\Panels\Computer\Panel\SetPanelSettings.aspx"
            this.__BuildControl__control40(@__ctrl.Triggers);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control38(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    <div>\r\n                        <div style=\"float:left\"" +
                        "></div>\r\n                        <div style=\"float:right\">\r\n                  " +
                        "          "));
            System.Web.UI.UpdatePanel @__ctrl1;
            @__ctrl1 = this.__BuildControlUpdatePanelDelete();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        </div>\r\n  " +
                        "                  </div>\r\n                "));
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowDeleteNode() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowDeleteNode = @__ctrl;
            
            #line 132 "D:\WORK\BaseData\houseBaseData\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control38));
            
            #line default
            #line hidden
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowDeleteNode";
            
            #line 130 "D:\WORK\BaseData\houseBaseData\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "DELETE"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            
            #line 131 "D:\WORK\BaseData\houseBaseData\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.Subtitle = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_DELETE_DESC"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control3(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n            "));
            usercontrols_config_configrowcontrol_ascx @__ctrl1;
            @__ctrl1 = this.__BuildControl__control4();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n            "));
            usercontrols_config_configrowcontrol_ascx @__ctrl2;
            @__ctrl2 = this.__BuildControl__control6();
            __parser.AddParsedSubObject(@__ctrl2);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n            "));
            usercontrols_config_configrowcontrol_ascx @__ctrl3;
            @__ctrl3 = this.__BuildControl__control8();
            __parser.AddParsedSubObject(@__ctrl3);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n            "));
            usercontrols_config_configrowcontrol_ascx @__ctrl4;
            @__ctrl4 = this.__BuildControl__control16();
            __parser.AddParsedSubObject(@__ctrl4);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n\r\n            "));
            usercontrols_config_configrowcontrol_ascx @__ctrl5;
            @__ctrl5 = this.__BuildControl__control24();
            __parser.AddParsedSubObject(@__ctrl5);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n            "));
            usercontrols_config_configrowcontrol_ascx @__ctrl6;
            @__ctrl6 = this.__BuildControl__control30();
            __parser.AddParsedSubObject(@__ctrl6);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n            "));
            usercontrols_config_configrowcontrol_ascx @__ctrl7;
            @__ctrl7 = this.__BuildControl__control36();
            __parser.AddParsedSubObject(@__ctrl7);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n            "));
            usercontrols_config_configrowcontrol_ascx @__ctrl8;
            @__ctrl8 = this.__BuildControlConfigRowDeleteNode();
            __parser.AddParsedSubObject(@__ctrl8);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n        "));
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configtabcontrol_ascx __BuildControlConfigTabBuilding() {
            usercontrols_config_configtabcontrol_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((usercontrols_config_configtabcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configtabcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configtabcontrol_ascx();
            }
            this.ConfigTabBuilding = @__ctrl;
            
            #line 60 "D:\WORK\BaseData\houseBaseData\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control3));
            
            #line default
            #line hidden
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigTabBuilding";
            
            #line 58 "D:\WORK\BaseData\houseBaseData\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.Tab = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_PANEL_TITLE"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            
            #line 58 "D:\WORK\BaseData\houseBaseData\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_PANEL_TITLE"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControlMainContent2(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n    "));
            usercontrols_config_configtabcontrol_ascx @__ctrl1;
            @__ctrl1 = this.__BuildControlConfigTabBuilding();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControlTree(panels_computer_panel_setpanelsettings_aspx __ctrl) {
            
            #line 1 "D:\WORK\BaseData\houseBaseData\Panels\Computer\Panel\SetPanelSettings.aspx"
            __ctrl.MasterPageFile = "~/MasterPages/Config.master";
            
            #line default
            #line hidden
            this.InitializeCulture();
            this.AddContentTemplate(@"head", new System.Web.UI.CompiledTemplateBuilder(this.__BuildControlContent1));
            this.AddContentTemplate(@"title", new System.Web.UI.CompiledTemplateBuilder(this.__BuildControlContentTitle));
            this.AddContentTemplate(@"ContentPlaceHolder", new System.Web.UI.CompiledTemplateBuilder(this.__BuildControlMainContent2));
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n"));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n"));
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            this.SetStringResourcePointer(global::ASP.panels_computer_panel_setpanelsettings_aspx.__stringResource, 0);
            this.__BuildControlTree(this);
            this.AddWrappedFileDependencies(global::ASP.panels_computer_panel_setpanelsettings_aspx.__fileDependencies);
            this.Request.ValidateInput();
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        public override int GetTypeHashCode() {
            return 902174853;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        public override void ProcessRequest(System.Web.HttpContext context) {
            base.ProcessRequest(context);
        }
    }
}
