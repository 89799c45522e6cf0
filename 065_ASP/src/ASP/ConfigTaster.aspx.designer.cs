namespace ASP {
    
    
    /// <summary>
    /// panels_computer_assistants_settaster_configtaster_aspx class.
    /// </summary>
    /// <remarks>
    /// Auto-generated class.
    /// </remarks>
    public class panels_computer_assistants_settaster_configtaster_aspx : global::Panels_Computer_Assistants_SetTaster_ConfigTaster, global::System.Web.IHttpHandler {
        
        private static bool __initialized;
        
        private static object __fileDependencies;
        
        public panels_computer_assistants_settaster_configtaster_aspx() {
            ((global::System.Web.UI.TemplateControl)(this)).AppRelativeVirtualPath = "~/Panels/Computer/Assistants/SetTaster/ConfigTaster.aspx";
            if (!__initialized) {
                string[] dependencies = new string[74];
                dependencies[0] = "~/UserControls/Config/ConfigRowControl.ascx.cs";
                dependencies[1] = "~/UserControls/BootstrapButton.ascx";
                dependencies[2] = "~/UserControls/Map/MapSwitchControl.ascx";
                dependencies[3] = "~/UserControls/AnimatedListElement.ascx.cs";
                dependencies[4] = "~/UserControls/Config/ApplicationStartStopControl.ascx";
                dependencies[5] = "~/UserControls/Config/ColorControl.ascx.cs";
                dependencies[6] = "~/UserControls/Map/MapDirectorControl.ascx.cs";
                dependencies[7] = "~/Panels/Computer/PopUps/PopUpDisplayReferences.ascx.cs";
                dependencies[8] = "~/UserControls/Map/MapControl.ascx";
                dependencies[9] = "~/UserControls/Config/ConfigRowCustomPrgsControl.ascx";
                dependencies[10] = "~/UserControls/IconSelecterPopUp.ascx.cs";
                dependencies[11] = "~/UserControls/Config/ConfigRowCustomParameterControl.ascx";
                dependencies[12] = "~/UserControls/Config/ConfigRowCustomPrgsControl.ascx.cs";
                dependencies[13] = "~/MasterPages/Config.master.cs";
                dependencies[14] = "~/UserControls/Config/ConfigRowAddressControl.ascx";
                dependencies[15] = "~/UserControls/Config/ConfigTabCommonControl.ascx";
                dependencies[16] = "~/UserControls/Config/DateTimeControl.ascx";
                dependencies[17] = "~/UserControls/Config/ConfigTabControl.ascx.cs";
                dependencies[18] = "~/UserControls/Config/ConfigSubRowControl.ascx";
                dependencies[19] = "~/UserControls/Config/ConfigTabFunctionDescriptionControl.ascx.cs";
                dependencies[20] = "~/UserControls/Config/ConfigTabControl.ascx";
                dependencies[21] = "~/UserControls/Config/ConfigTabPrgControl.ascx.cs";
                dependencies[22] = "~/UserControls/Config/ConfigTabInterfaceControl.ascx.cs";
                dependencies[23] = "~/UserControls/Config/ConfigTabPrgControl.ascx";
                dependencies[24] = "~/UserControls/Config/ConfigTabFunctionDescriptionControl.ascx";
                dependencies[25] = "~/UserControls/Map/MapControl.ascx.cs";
                dependencies[26] = "~/UserControls/IconSelecter.ascx";
                dependencies[27] = "~/UserControls/Config/IconChooserControl.ascx.cs";
                dependencies[28] = "~/UserControls/Map/MapSmallControl.ascx.cs";
                dependencies[29] = "~/UserControls/Button.ascx.cs";
                dependencies[30] = "~/UserControls/Config/ConfigRowCustomPrgControl.ascx";
                dependencies[31] = "~/UserControls/BootstrapButton.ascx.cs";
                dependencies[32] = "~/UserControls/Config/IntegerControl.ascx.cs";
                dependencies[33] = "~/UserControls/Map/MapCelloControl.ascx.cs";
                dependencies[34] = "~/UserControls/Map/MapSwitchControl.ascx.cs";
                dependencies[35] = "~/UserControls/Map/MapCelloControl.ascx";
                dependencies[36] = "~/UserControls/Config/ConfigTabsControl.ascx";
                dependencies[37] = "~/UserControls/Map/MapMeteoControl.ascx";
                dependencies[38] = "~/UserControls/AnimatedListElement.ascx";
                dependencies[39] = "~/UserControls/Config/ConfigRowAddressControl.ascx.cs";
                dependencies[40] = "~/UserControls/Config/ApplicationStartStopControl.ascx.cs";
                dependencies[41] = "~/UserControls/Config/ConfigRowControl.ascx";
                dependencies[42] = "~/UserControls/Config/ConfigSubRowControl.ascx.cs";
                dependencies[43] = "~/UserControls/Config/PrgEditControl.ascx.cs";
                dependencies[44] = "~/UserControls/RoomAssign.ascx";
                dependencies[45] = "~/UserControls/Config/BoolControl.ascx.cs";
                dependencies[46] = "~/UserControls/AnimatedListElements.ascx.cs";
                dependencies[47] = "~/UserControls/AnimatedListElements.ascx";
                dependencies[48] = "~/UserControls/Map/MapSmallControl.ascx";
                dependencies[49] = "~/UserControls/Config/ConfigTabCommonControl.ascx.cs";
                dependencies[50] = "~/UserControls/Button.ascx";
                dependencies[51] = "~/Panels/Computer/Assistants/SetTaster/ConfigTaster.aspx";
                dependencies[52] = "~/UserControls/Config/ColorControl.ascx";
                dependencies[53] = "~/UserControls/Map/MapMeteoControl.ascx.cs";
                dependencies[54] = "~/Panels/Computer/Assistants/SetTaster/ConfigTaster.aspx.cs";
                dependencies[55] = "~/UserControls/Config/ConfigTabsControl.ascx.cs";
                dependencies[56] = "~/UserControls/Config/PrgEditControl.ascx";
                dependencies[57] = "~/UserControls/RoomAssign.ascx.cs";
                dependencies[58] = "~/Panels/Computer/PopUps/PopUpDisplayReferences.ascx";
                dependencies[59] = "~/UserControls/Config/IntegerControl.ascx";
                dependencies[60] = "~/UserControls/Config/ConfigTabVisualisationControl.ascx.cs";
                dependencies[61] = "~/UserControls/Config/ConfigRowCustomPrgControl.ascx.cs";
                dependencies[62] = "~/UserControls/Config/DateTimeControl.ascx.cs";
                dependencies[63] = "~/UserControls/Config/ConfigRowCustomParameterControl.ascx.cs";
                dependencies[64] = "~/UserControls/Config/IconChooserControl.ascx";
                dependencies[65] = "~/UserControls/Config/ConfigTabInterfaceControl.ascx";
                dependencies[66] = "~/UserControls/Map/MapStandardControl.ascx";
                dependencies[67] = "~/UserControls/Config/BoolControl.ascx";
                dependencies[68] = "~/UserControls/Config/ConfigTabVisualisationControl.ascx";
                dependencies[69] = "~/UserControls/IconSelecter.ascx.cs";
                dependencies[70] = "~/MasterPages/Config.master";
                dependencies[71] = "~/UserControls/Map/MapDirectorControl.ascx";
                dependencies[72] = "~/UserControls/IconSelecterPopUp.ascx";
                dependencies[73] = "~/UserControls/Map/MapStandardControl.ascx.cs";
                __fileDependencies = this.GetWrappedFileDependencies(dependencies);
                __initialized = true;
            }
        }
        
        /// <summary>
        /// ConfigTabCommon control.
        /// </summary>
        private global::ASP.usercontrols_config_configtabcommoncontrol_ascx __BuildControlConfigTabCommon() {
            global::ASP.usercontrols_config_configtabcommoncontrol_ascx __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::ASP.usercontrols_config_configtabcommoncontrol_ascx)(serviceProvider.GetService(typeof(global::ASP.usercontrols_config_configtabcommoncontrol_ascx))));
            }
            else {
                __ctrl = new global::ASP.usercontrols_config_configtabcommoncontrol_ascx();
            }
            this.ConfigTabCommon = __ctrl;
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "ConfigTabCommon";
            return __ctrl;
        }
        
        /// <summary>
        /// SelectionSensibility control.
        /// </summary>
        private global::ASP.usercontrols_animatedlistelements_ascx __BuildControlSelectionSensibility() {
            global::ASP.usercontrols_animatedlistelements_ascx __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::ASP.usercontrols_animatedlistelements_ascx)(serviceProvider.GetService(typeof(global::ASP.usercontrols_animatedlistelements_ascx))));
            }
            else {
                __ctrl = new global::ASP.usercontrols_animatedlistelements_ascx();
            }
            this.SelectionSensibility = __ctrl;
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "SelectionSensibility";
            return __ctrl;
        }
        
        private void __BuildControl__control3(global::System.Web.UI.Control __ctrl) {
            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                <div style=\"width: 90%; height:50px;display: table;margin: 0 auto;\">\r\n                    "));
            global::ASP.usercontrols_animatedlistelements_ascx selectionSensibility = this.__BuildControlSelectionSensibility();
            __parser.AddParsedSubObject(selectionSensibility);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                </div>\r\n            "));
        }
        
        /// <summary>
        /// ConfigRowSensibility control.
        /// </summary>
        private global::ASP.usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowSensibility() {
            global::ASP.usercontrols_config_configrowcontrol_ascx __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(serviceProvider.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                __ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowSensibility = __ctrl;
            __ctrl.Content = new global::System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control3);
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "ConfigRowSensibility";
            __ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_SWITCH_SENSIBILITY_TEXT"), global::System.Globalization.CultureInfo.CurrentCulture);
            __ctrl.Subtitle = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_SWITCH_SENSIBILITY_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        /// <summary>
        /// SelectionBrightness control.
        /// </summary>
        private global::ASP.usercontrols_animatedlistelements_ascx __BuildControlSelectionBrightness() {
            global::ASP.usercontrols_animatedlistelements_ascx __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::ASP.usercontrols_animatedlistelements_ascx)(serviceProvider.GetService(typeof(global::ASP.usercontrols_animatedlistelements_ascx))));
            }
            else {
                __ctrl = new global::ASP.usercontrols_animatedlistelements_ascx();
            }
            this.SelectionBrightness = __ctrl;
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "SelectionBrightness";
            return __ctrl;
        }
        
        private void __BuildControl__control4(global::System.Web.UI.Control __ctrl) {
            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                <div style=\"width: 90%; height:50px;display: table;margin: 10px auto;\">\r\n                    "));
            global::ASP.usercontrols_animatedlistelements_ascx selectionBrightness = this.__BuildControlSelectionBrightness();
            __parser.AddParsedSubObject(selectionBrightness);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                </div>\r\n            "));
        }
        
        /// <summary>
        /// ConfigRowBrightness control.
        /// </summary>
        private global::ASP.usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowBrightness() {
            global::ASP.usercontrols_config_configrowcontrol_ascx __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(serviceProvider.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                __ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowBrightness = __ctrl;
            __ctrl.Content = new global::System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control4);
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "ConfigRowBrightness";
            __ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_SWITCH_BRIGHTNESS_TEXT"), global::System.Globalization.CultureInfo.CurrentCulture);
            __ctrl.Subtitle = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_SWITCH_BRIGHTNESS_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        /// <summary>
        /// SelectionBrightnessOrientation control.
        /// </summary>
        private global::ASP.usercontrols_animatedlistelements_ascx __BuildControlSelectionBrightnessOrientation() {
            global::ASP.usercontrols_animatedlistelements_ascx __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::ASP.usercontrols_animatedlistelements_ascx)(serviceProvider.GetService(typeof(global::ASP.usercontrols_animatedlistelements_ascx))));
            }
            else {
                __ctrl = new global::ASP.usercontrols_animatedlistelements_ascx();
            }
            this.SelectionBrightnessOrientation = __ctrl;
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "SelectionBrightnessOrientation";
            return __ctrl;
        }
        
        private void __BuildControl__control5(global::System.Web.UI.Control __ctrl) {
            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                <div style=\"width: 90%; height:50px;display: table;margin: 0 auto;\">\r\n                    "));
            global::ASP.usercontrols_animatedlistelements_ascx selectionBrightnessOrientation = this.__BuildControlSelectionBrightnessOrientation();
            __parser.AddParsedSubObject(selectionBrightnessOrientation);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                </div>\r\n            "));
        }
        
        /// <summary>
        /// ConfigRowBrightnessOrientation control.
        /// </summary>
        private global::ASP.usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowBrightnessOrientation() {
            global::ASP.usercontrols_config_configrowcontrol_ascx __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(serviceProvider.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                __ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowBrightnessOrientation = __ctrl;
            __ctrl.Content = new global::System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control5);
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "ConfigRowBrightnessOrientation";
            __ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_SWITCH_BRIGHTNESS_ORIENTATION_TEXT"), global::System.Globalization.CultureInfo.CurrentCulture);
            __ctrl.Subtitle = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_SWITCH_BRIGHTNESS_ORIENTATION_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control8() {
            global::System.Web.UI.WebControls.ListItem __ctrl = new global::System.Web.UI.WebControls.ListItem();
            __ctrl.Value = "0";
            __ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_SWITCH_TOUCH_MODE_CHOICE_NORMAL"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control9() {
            global::System.Web.UI.WebControls.ListItem __ctrl = new global::System.Web.UI.WebControls.ListItem();
            __ctrl.Value = "1";
            __ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "COLOR_RED_PASTEL"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control10() {
            global::System.Web.UI.WebControls.ListItem __ctrl = new global::System.Web.UI.WebControls.ListItem();
            __ctrl.Value = "2";
            __ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "COLOR_GREEN_PASTEL"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control11() {
            global::System.Web.UI.WebControls.ListItem __ctrl = new global::System.Web.UI.WebControls.ListItem();
            __ctrl.Value = "3";
            __ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "COLOR_BLUE_PASTEL"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control12() {
            global::System.Web.UI.WebControls.ListItem __ctrl = new global::System.Web.UI.WebControls.ListItem();
            __ctrl.Value = "4";
            __ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "COLOR_RED"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control13() {
            global::System.Web.UI.WebControls.ListItem __ctrl = new global::System.Web.UI.WebControls.ListItem();
            __ctrl.Value = "5";
            __ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "COLOR_GREEN"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control14() {
            global::System.Web.UI.WebControls.ListItem __ctrl = new global::System.Web.UI.WebControls.ListItem();
            __ctrl.Value = "6";
            __ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "COLOR_BLUE"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control15() {
            global::System.Web.UI.WebControls.ListItem __ctrl = new global::System.Web.UI.WebControls.ListItem();
            __ctrl.Value = "7";
            __ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "COLOR_ORANGE"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control16() {
            global::System.Web.UI.WebControls.ListItem __ctrl = new global::System.Web.UI.WebControls.ListItem();
            __ctrl.Value = "8";
            __ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "COLOR_CYAN"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        private void __BuildControl__control7(global::System.Web.UI.WebControls.ListItemCollection __ctrl) {
            global::System.Web.UI.WebControls.ListItem listItem2 = this.__BuildControl__control8();
            __ctrl.Add(listItem2);
            global::System.Web.UI.WebControls.ListItem listItem3 = this.__BuildControl__control9();
            __ctrl.Add(listItem3);
            global::System.Web.UI.WebControls.ListItem listItem4 = this.__BuildControl__control10();
            __ctrl.Add(listItem4);
            global::System.Web.UI.WebControls.ListItem listItem5 = this.__BuildControl__control11();
            __ctrl.Add(listItem5);
            global::System.Web.UI.WebControls.ListItem listItem6 = this.__BuildControl__control12();
            __ctrl.Add(listItem6);
            global::System.Web.UI.WebControls.ListItem listItem7 = this.__BuildControl__control13();
            __ctrl.Add(listItem7);
            global::System.Web.UI.WebControls.ListItem listItem8 = this.__BuildControl__control14();
            __ctrl.Add(listItem8);
            global::System.Web.UI.WebControls.ListItem listItem9 = this.__BuildControl__control15();
            __ctrl.Add(listItem9);
            global::System.Web.UI.WebControls.ListItem listItem10 = this.__BuildControl__control16();
            __ctrl.Add(listItem10);
        }
        
        /// <summary>
        /// ListBoxColorOrientation control.
        /// </summary>
        private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxColorOrientation() {
            global::System.Web.UI.WebControls.ListBox __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::System.Web.UI.WebControls.ListBox)(serviceProvider.GetService(typeof(global::System.Web.UI.WebControls.ListBox))));
            }
            else {
                __ctrl = new global::System.Web.UI.WebControls.ListBox();
            }
            this.ListBoxColorOrientation = __ctrl;
            __ctrl.TemplateControl = this;
            __ctrl.ApplyStyleSheetSkin(this.Page);
            __ctrl.ID = "ListBoxColorOrientation";
            __ctrl.Width = new global::System.Web.UI.WebControls.Unit(200D, global::System.Web.UI.WebControls.UnitType.Pixel);
            __ctrl.Rows = 1;
            __ctrl.SelectionMode = global::System.Web.UI.WebControls.ListSelectionMode.Single;
            this.__BuildControl__control7(__ctrl.Items);
            return __ctrl;
        }
        
        private void __BuildControl__control6(global::System.Web.UI.Control __ctrl) {
            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                <div class=\"center-block\" style=\"width: 200px\">\r\n                    "));
            global::System.Web.UI.WebControls.ListBox listBox11 = this.__BuildControlListBoxColorOrientation();
            __parser.AddParsedSubObject(listBox11);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                </div>\r\n            "));
        }
        
        /// <summary>
        /// ConfigRowColorOrientation control.
        /// </summary>
        private global::ASP.usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowColorOrientation() {
            global::ASP.usercontrols_config_configrowcontrol_ascx __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(serviceProvider.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                __ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowColorOrientation = __ctrl;
            __ctrl.Content = new global::System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control6);
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "ConfigRowColorOrientation";
            __ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_SWITCH_BACKGROUND_COLOR"), global::System.Globalization.CultureInfo.CurrentCulture);
            __ctrl.Subtitle = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_SWITCH_BACKGROUND_COLOR_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control19() {
            global::System.Web.UI.WebControls.ListItem __ctrl = new global::System.Web.UI.WebControls.ListItem();
            __ctrl.Value = "0";
            __ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_SWITCH_TOUCH_MODE_CHOICE_NORMAL"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control20() {
            global::System.Web.UI.WebControls.ListItem __ctrl = new global::System.Web.UI.WebControls.ListItem();
            __ctrl.Value = "1";
            __ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_SWITCH_TOUCH_MODE_CHOICE_COMBO_MODE"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        private void __BuildControl__control18(global::System.Web.UI.WebControls.ListItemCollection __ctrl) {
            global::System.Web.UI.WebControls.ListItem listItem21 = this.__BuildControl__control19();
            __ctrl.Add(listItem21);
            global::System.Web.UI.WebControls.ListItem listItem22 = this.__BuildControl__control20();
            __ctrl.Add(listItem22);
        }
        
        /// <summary>
        /// TouchModeDropDown control.
        /// </summary>
        private global::System.Web.UI.WebControls.ListBox __BuildControlTouchModeDropDown() {
            global::System.Web.UI.WebControls.ListBox __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::System.Web.UI.WebControls.ListBox)(serviceProvider.GetService(typeof(global::System.Web.UI.WebControls.ListBox))));
            }
            else {
                __ctrl = new global::System.Web.UI.WebControls.ListBox();
            }
            this.TouchModeDropDown = __ctrl;
            __ctrl.TemplateControl = this;
            __ctrl.ApplyStyleSheetSkin(this.Page);
            __ctrl.ID = "TouchModeDropDown";
            __ctrl.Width = new global::System.Web.UI.WebControls.Unit(200D, global::System.Web.UI.WebControls.UnitType.Pixel);
            __ctrl.Rows = 1;
            __ctrl.SelectionMode = global::System.Web.UI.WebControls.ListSelectionMode.Single;
            this.__BuildControl__control18(__ctrl.Items);
            return __ctrl;
        }
        
        private void __BuildControl__control17(global::System.Web.UI.Control __ctrl) {
            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                <div class=\"center-block\" style=\"width: 200px\">\r\n                    "));
            global::System.Web.UI.WebControls.ListBox listBox23 = this.__BuildControlTouchModeDropDown();
            __parser.AddParsedSubObject(listBox23);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                </div>\r\n            "));
        }
        
        /// <summary>
        /// ConfigRowTouchMode control.
        /// </summary>
        private global::ASP.usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowTouchMode() {
            global::ASP.usercontrols_config_configrowcontrol_ascx __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(serviceProvider.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                __ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowTouchMode = __ctrl;
            __ctrl.Content = new global::System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control17);
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "ConfigRowTouchMode";
            __ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_SWITCH_TOUCH_MODE"), global::System.Globalization.CultureInfo.CurrentCulture);
            __ctrl.Subtitle = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_SWITCH_TOUCH_MODE_TEXT"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control23() {
            global::System.Web.UI.WebControls.ListItem __ctrl = new global::System.Web.UI.WebControls.ListItem();
            __ctrl.Value = "0";
            __ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_CELLO_DIP_SWITCH"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control24() {
            global::System.Web.UI.WebControls.ListItem __ctrl = new global::System.Web.UI.WebControls.ListItem();
            __ctrl.Value = "1";
            __ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_CLOUD_SYNC_STATUS_DISABLED"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control25() {
            global::System.Web.UI.WebControls.ListItem __ctrl = new global::System.Web.UI.WebControls.ListItem();
            __ctrl.Value = "2";
            __ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_CLOUD_SYNC_STATUS_ENABLED"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        private void __BuildControl__control22(global::System.Web.UI.WebControls.ListItemCollection __ctrl) {
            global::System.Web.UI.WebControls.ListItem listItem26 = this.__BuildControl__control23();
            __ctrl.Add(listItem26);
            global::System.Web.UI.WebControls.ListItem listItem27 = this.__BuildControl__control24();
            __ctrl.Add(listItem27);
            global::System.Web.UI.WebControls.ListItem listItem28 = this.__BuildControl__control25();
            __ctrl.Add(listItem28);
        }
        
        /// <summary>
        /// ListBoxSteckdosenModus control.
        /// </summary>
        private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxSteckdosenModus() {
            global::System.Web.UI.WebControls.ListBox __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::System.Web.UI.WebControls.ListBox)(serviceProvider.GetService(typeof(global::System.Web.UI.WebControls.ListBox))));
            }
            else {
                __ctrl = new global::System.Web.UI.WebControls.ListBox();
            }
            this.ListBoxSteckdosenModus = __ctrl;
            __ctrl.TemplateControl = this;
            __ctrl.ApplyStyleSheetSkin(this.Page);
            __ctrl.ID = "ListBoxSteckdosenModus";
            __ctrl.Width = new global::System.Web.UI.WebControls.Unit(200D, global::System.Web.UI.WebControls.UnitType.Pixel);
            __ctrl.Rows = 1;
            __ctrl.SelectionMode = global::System.Web.UI.WebControls.ListSelectionMode.Single;
            this.__BuildControl__control22(__ctrl.Items);
            return __ctrl;
        }
        
        private void __BuildControl__control21(global::System.Web.UI.Control __ctrl) {
            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                <div class=\"center-block\" style=\"width: 200px\">\r\n                    "));
            global::System.Web.UI.WebControls.ListBox listBox29 = this.__BuildControlListBoxSteckdosenModus();
            __parser.AddParsedSubObject(listBox29);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                </div>\r\n            "));
        }
        
        /// <summary>
        /// ConfigRowSteckdeosenModus control.
        /// </summary>
        private global::ASP.usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowSteckdeosenModus() {
            global::ASP.usercontrols_config_configrowcontrol_ascx __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(serviceProvider.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                __ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowSteckdeosenModus = __ctrl;
            __ctrl.Content = new global::System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control21);
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "ConfigRowSteckdeosenModus";
            __ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_CELLO_SOCKET_MODE"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control28() {
            global::System.Web.UI.WebControls.ListItem __ctrl = new global::System.Web.UI.WebControls.ListItem();
            __ctrl.Value = "1";
            __ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_CLOUD_SYNC_STATUS_DISABLED"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control29() {
            global::System.Web.UI.WebControls.ListItem __ctrl = new global::System.Web.UI.WebControls.ListItem();
            __ctrl.Value = "0";
            __ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_CLOUD_SYNC_STATUS_ENABLED"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        private void __BuildControl__control27(global::System.Web.UI.WebControls.ListItemCollection __ctrl) {
            global::System.Web.UI.WebControls.ListItem listItem30 = this.__BuildControl__control28();
            __ctrl.Add(listItem30);
            global::System.Web.UI.WebControls.ListItem listItem31 = this.__BuildControl__control29();
            __ctrl.Add(listItem31);
        }
        
        /// <summary>
        /// ListBoxDisableGroupGestures control.
        /// </summary>
        private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxDisableGroupGestures() {
            global::System.Web.UI.WebControls.ListBox __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::System.Web.UI.WebControls.ListBox)(serviceProvider.GetService(typeof(global::System.Web.UI.WebControls.ListBox))));
            }
            else {
                __ctrl = new global::System.Web.UI.WebControls.ListBox();
            }
            this.ListBoxDisableGroupGestures = __ctrl;
            __ctrl.TemplateControl = this;
            __ctrl.ApplyStyleSheetSkin(this.Page);
            __ctrl.ID = "ListBoxDisableGroupGestures";
            __ctrl.Width = new global::System.Web.UI.WebControls.Unit(200D, global::System.Web.UI.WebControls.UnitType.Pixel);
            __ctrl.Rows = 1;
            __ctrl.SelectionMode = global::System.Web.UI.WebControls.ListSelectionMode.Single;
            this.__BuildControl__control27(__ctrl.Items);
            return __ctrl;
        }
        
        private void __BuildControl__control26(global::System.Web.UI.Control __ctrl) {
            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                <div class=\"center-block\" style=\"width: 200px\">\r\n                    "));
            global::System.Web.UI.WebControls.ListBox listBox32 = this.__BuildControlListBoxDisableGroupGestures();
            __parser.AddParsedSubObject(listBox32);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                </div>\r\n            "));
        }
        
        /// <summary>
        /// ConfigRowDisableGroupGestures control.
        /// </summary>
        private global::ASP.usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowDisableGroupGestures() {
            global::ASP.usercontrols_config_configrowcontrol_ascx __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(serviceProvider.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                __ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowDisableGroupGestures = __ctrl;
            __ctrl.Content = new global::System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control26);
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "ConfigRowDisableGroupGestures";
            __ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_CELLO_GROUP_GESTURES"), global::System.Globalization.CultureInfo.CurrentCulture);
            __ctrl.Subtitle = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_CELLO_GROUP_GESTURES_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control32() {
            global::System.Web.UI.WebControls.ListItem __ctrl = new global::System.Web.UI.WebControls.ListItem();
            __ctrl.Value = "Off";
            __ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CHOICE_OFF"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control33() {
            global::System.Web.UI.WebControls.ListItem __ctrl = new global::System.Web.UI.WebControls.ListItem();
            __ctrl.Value = "On";
            __ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CHOICE_ON"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control34() {
            global::System.Web.UI.WebControls.ListItem __ctrl = new global::System.Web.UI.WebControls.ListItem();
            __ctrl.Value = "OnAndOff";
            __ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_SWITCH_BUTTON_BOTH"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        private void __BuildControl__control31(global::System.Web.UI.WebControls.ListItemCollection __ctrl) {
            global::System.Web.UI.WebControls.ListItem listItem35 = this.__BuildControl__control32();
            __ctrl.Add(listItem35);
            global::System.Web.UI.WebControls.ListItem listItem36 = this.__BuildControl__control33();
            __ctrl.Add(listItem36);
            global::System.Web.UI.WebControls.ListItem listItem37 = this.__BuildControl__control34();
            __ctrl.Add(listItem37);
        }
        
        /// <summary>
        /// ListBoxPrgShortValueOption control.
        /// </summary>
        private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxPrgShortValueOption() {
            global::System.Web.UI.WebControls.ListBox __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::System.Web.UI.WebControls.ListBox)(serviceProvider.GetService(typeof(global::System.Web.UI.WebControls.ListBox))));
            }
            else {
                __ctrl = new global::System.Web.UI.WebControls.ListBox();
            }
            this.ListBoxPrgShortValueOption = __ctrl;
            __ctrl.TemplateControl = this;
            __ctrl.ApplyStyleSheetSkin(this.Page);
            __ctrl.ID = "ListBoxPrgShortValueOption";
            __ctrl.Width = new global::System.Web.UI.WebControls.Unit(200D, global::System.Web.UI.WebControls.UnitType.Pixel);
            __ctrl.Rows = 1;
            __ctrl.SelectionMode = global::System.Web.UI.WebControls.ListSelectionMode.Single;
            this.__BuildControl__control31(__ctrl.Items);
            return __ctrl;
        }
        
        private void __BuildControl__control30(global::System.Web.UI.Control __ctrl) {
            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                <div class=\"center-block\" style=\"width: 200px\">\r\n                    "));
            global::System.Web.UI.WebControls.ListBox listBox38 = this.__BuildControlListBoxPrgShortValueOption();
            __parser.AddParsedSubObject(listBox38);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                </div>\r\n            "));
        }
        
        /// <summary>
        /// ConfigRowPrgShortValueOption control.
        /// </summary>
        private global::ASP.usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowPrgShortValueOption() {
            global::ASP.usercontrols_config_configrowcontrol_ascx __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(serviceProvider.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                __ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowPrgShortValueOption = __ctrl;
            __ctrl.Content = new global::System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control30);
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "ConfigRowPrgShortValueOption";
            __ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_SWITCH_PRG_SHORT_VALUE_OPTION_TITLE"), global::System.Globalization.CultureInfo.CurrentCulture);
            __ctrl.Subtitle = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_SWITCH_PRG_VALUE_OPTION_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control37() {
            global::System.Web.UI.WebControls.ListItem __ctrl = new global::System.Web.UI.WebControls.ListItem();
            __ctrl.Value = "Off";
            __ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CHOICE_OFF"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control38() {
            global::System.Web.UI.WebControls.ListItem __ctrl = new global::System.Web.UI.WebControls.ListItem();
            __ctrl.Value = "On";
            __ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CHOICE_ON"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control39() {
            global::System.Web.UI.WebControls.ListItem __ctrl = new global::System.Web.UI.WebControls.ListItem();
            __ctrl.Value = "OnAndOff";
            __ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_SWITCH_BUTTON_BOTH"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        private void __BuildControl__control36(global::System.Web.UI.WebControls.ListItemCollection __ctrl) {
            global::System.Web.UI.WebControls.ListItem listItem40 = this.__BuildControl__control37();
            __ctrl.Add(listItem40);
            global::System.Web.UI.WebControls.ListItem listItem41 = this.__BuildControl__control38();
            __ctrl.Add(listItem41);
            global::System.Web.UI.WebControls.ListItem listItem42 = this.__BuildControl__control39();
            __ctrl.Add(listItem42);
        }

        /// <summary>
        /// ListBoxPrgLongValueOption control.
        /// </summary>
        private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxPrgLongValueOption() {
            global::System.Web.UI.WebControls.ListBox __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::System.Web.UI.WebControls.ListBox)(serviceProvider.GetService(typeof(global::System.Web.UI.WebControls.ListBox))));
            }
            else {
                __ctrl = new global::System.Web.UI.WebControls.ListBox();
            }
            this.ListBoxPrgLongValueOption = __ctrl;
            __ctrl.TemplateControl = this;
            __ctrl.ApplyStyleSheetSkin(this.Page);
            __ctrl.ID = "ListBoxPrgLongValueOption";
            __ctrl.Width = new global::System.Web.UI.WebControls.Unit(200D, global::System.Web.UI.WebControls.UnitType.Pixel);
            __ctrl.Rows = 1;
            __ctrl.SelectionMode = global::System.Web.UI.WebControls.ListSelectionMode.Single;
            this.__BuildControl__control36(__ctrl.Items);
            return __ctrl;
        }

        private void __BuildControl__control35(global::System.Web.UI.Control __ctrl) {
            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                <div class=\"center-block\" style=\"width: 200px\">\r\n                    "));
            global::System.Web.UI.WebControls.ListBox listBox38 = this.__BuildControlListBoxPrgLongValueOption();
            __parser.AddParsedSubObject(listBox38);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                </div>\r\n            "));
        }

        /// <summary>
        /// ConfigRowPrgLongValueOption control.
        /// </summary>
        private global::ASP.usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowPrgLongValueOption() {
            global::ASP.usercontrols_config_configrowcontrol_ascx __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(serviceProvider.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                __ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowPrgLongValueOption = __ctrl;
            __ctrl.Content = new global::System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control35);
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "ConfigRowPrgLongValueOption";
            __ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_SWITCH_PRG_LONG_VALUE_OPTION_TITLE"), global::System.Globalization.CultureInfo.CurrentCulture);
            __ctrl.Subtitle = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_SWITCH_PRG_VALUE_OPTION_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control42() {
            global::System.Web.UI.WebControls.ListItem __ctrl = new global::System.Web.UI.WebControls.ListItem();
            __ctrl.Value = "Immediately";
            __ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_SWITCH_SWITCH_MODE_IMMEDIATELY"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control43() {
            global::System.Web.UI.WebControls.ListItem __ctrl = new global::System.Web.UI.WebControls.ListItem();
            __ctrl.Value = "WhenRelease";
            __ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_SWITCH_SWITCH_MODE_WHEN_RELEASE"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        private void __BuildControl__control41(global::System.Web.UI.WebControls.ListItemCollection __ctrl) {
            global::System.Web.UI.WebControls.ListItem listItem44 = this.__BuildControl__control42();
            __ctrl.Add(listItem44);
            global::System.Web.UI.WebControls.ListItem listItem45 = this.__BuildControl__control43();
            __ctrl.Add(listItem45);
        }
        
        /// <summary>
        /// ListBoxOblerioSwitchMode control.
        /// </summary>
        private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxOblerioSwitchMode() {
            global::System.Web.UI.WebControls.ListBox __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::System.Web.UI.WebControls.ListBox)(serviceProvider.GetService(typeof(global::System.Web.UI.WebControls.ListBox))));
            }
            else {
                __ctrl = new global::System.Web.UI.WebControls.ListBox();
            }
            this.ListBoxOblerioSwitchMode = __ctrl;
            __ctrl.TemplateControl = this;
            __ctrl.ApplyStyleSheetSkin(this.Page);
            __ctrl.ID = "ListBoxOblerioSwitchMode";
            __ctrl.Width = new global::System.Web.UI.WebControls.Unit(200D, global::System.Web.UI.WebControls.UnitType.Pixel);
            __ctrl.Rows = 1;
            __ctrl.SelectionMode = global::System.Web.UI.WebControls.ListSelectionMode.Single;
            this.__BuildControl__control41(__ctrl.Items);
            return __ctrl;
        }
        
        private void __BuildControl__control40(global::System.Web.UI.Control __ctrl) {
            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                <div class=\"center-block\" style=\"width: 200px\">\r\n                    "));
            global::System.Web.UI.WebControls.ListBox listBox46 = this.__BuildControlListBoxOblerioSwitchMode();
            __parser.AddParsedSubObject(listBox46);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                </div>\r\n            "));
        }
        
        /// <summary>
        /// ConfigRowOblerioSwitchMode control.
        /// </summary>
        private global::ASP.usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowOblerioSwitchMode() {
            global::ASP.usercontrols_config_configrowcontrol_ascx __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(serviceProvider.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                __ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowOblerioSwitchMode = __ctrl;
            __ctrl.Content = new global::System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control40);
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "ConfigRowOblerioSwitchMode";
            __ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_SWITCH_OBLERIO_SWITCH_MODE_TITLE"), global::System.Globalization.CultureInfo.CurrentCulture);
            __ctrl.Subtitle = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_SWITCH_OBLERIO_SWITCH_MODE_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        /// <summary>
        /// BoolNightLightEnabled control.
        /// </summary>
        private global::ASP.usercontrols_config_boolcontrol_ascx __BuildControlBoolNightLightEnabled() {
            global::ASP.usercontrols_config_boolcontrol_ascx __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::ASP.usercontrols_config_boolcontrol_ascx)(serviceProvider.GetService(typeof(global::ASP.usercontrols_config_boolcontrol_ascx))));
            }
            else {
                __ctrl = new global::ASP.usercontrols_config_boolcontrol_ascx();
            }
            this.BoolNightLightEnabled = __ctrl;
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "BoolNightLightEnabled";
            __ctrl.OnText = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "BUTTON_YES"), global::System.Globalization.CultureInfo.CurrentCulture);
            __ctrl.OffText = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "BUTTON_NO"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        private void __BuildControl__control45(global::System.Web.UI.Control __ctrl) {
            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                        "));
            global::ASP.usercontrols_config_boolcontrol_ascx boolNightLightEnabled__BuildControlBoolNightLightEnabled = this.__BuildControlBoolNightLightEnabled();
            __parser.AddParsedSubObject(boolNightLightEnabled__BuildControlBoolNightLightEnabled);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                    "));
        }
        
        /// <summary>
        /// ConfigSubRowNightLightEnabled control.
        /// </summary>
        private global::ASP.usercontrols_config_configsubrowcontrol_ascx __BuildControlConfigSubRowNightLightEnabled() {
            global::ASP.usercontrols_config_configsubrowcontrol_ascx __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::ASP.usercontrols_config_configsubrowcontrol_ascx)(serviceProvider.GetService(typeof(global::ASP.usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                __ctrl = new global::ASP.usercontrols_config_configsubrowcontrol_ascx();
            }
            this.ConfigSubRowNightLightEnabled = __ctrl;
            __ctrl.Content = new global::System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control45);
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "ConfigSubRowNightLightEnabled";
            __ctrl.IsLastSubRow = true;
            __ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_SWITCH_NIGHTLIGHT_ENABLED"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        private global::System.Web.UI.HtmlControls.HtmlGenericControl __BuildControl__control46() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl __ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            __ctrl.Attributes.Add("class", "divline");
            __ctrl.Attributes.Add("style", "margin-top: 10px");
            return __ctrl;
        }
        
        private global::System.Web.UI.WebControls.Label __BuildControl__control47() {
            global::System.Web.UI.WebControls.Label __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::System.Web.UI.WebControls.Label)(serviceProvider.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                __ctrl = new global::System.Web.UI.WebControls.Label();
            }
            __ctrl.ApplyStyleSheetSkin(this.Page);
            __ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_SWITCH_NIGHTLIGHT_BRIGHTNESS_TEXT"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        /// <summary>
        /// SelectionNightLightBrightness control.
        /// </summary>
        private global::ASP.usercontrols_animatedlistelements_ascx __BuildControlSelectionNightLightBrightness() {
            global::ASP.usercontrols_animatedlistelements_ascx __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::ASP.usercontrols_animatedlistelements_ascx)(serviceProvider.GetService(typeof(global::ASP.usercontrols_animatedlistelements_ascx))));
            }
            else {
                __ctrl = new global::ASP.usercontrols_animatedlistelements_ascx();
            }
            this.SelectionNightLightBrightness = __ctrl;
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "SelectionNightLightBrightness";
            return __ctrl;
        }
        
        /// <summary>
        /// DivNightLightBrightness control.
        /// </summary>
        private global::System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlDivNightLightBrightness() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl __ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.DivNightLightBrightness = __ctrl;
            __ctrl.TemplateControl = this;
            __ctrl.ID = "DivNightLightBrightness";
            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                    "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl htmlGenericControl__BuildControl__control46 = this.__BuildControl__control46();
            __parser.AddParsedSubObject(htmlGenericControl__BuildControl__control46);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                    <div style=\"display:block;margin: 5px;color:#D9D9D9\">\r\n                        "));
            global::System.Web.UI.WebControls.Label label__BuildControl__control47 = this.__BuildControl__control47();
            __parser.AddParsedSubObject(label__BuildControl__control47);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                    </div>\r\n                    <div style=\"width: 90%; height:20px;display: table;margin: 0 auto;text-align: center\">\r\n                        "));
            global::ASP.usercontrols_animatedlistelements_ascx selectionNightLightBrightness__BuildControlSelectionNightLightBrightness = this.__BuildControlSelectionNightLightBrightness();
            __parser.AddParsedSubObject(selectionNightLightBrightness__BuildControlSelectionNightLightBrightness);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                    </div>\r\n                "));
            return __ctrl;
        }
        
        private global::System.Web.UI.HtmlControls.HtmlGenericControl __BuildControl__control48() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl __ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            __ctrl.Attributes.Add("class", "divline");
            __ctrl.Attributes.Add("style", "margin-top: 10px;");
            return __ctrl;
        }
        
        private global::System.Web.UI.WebControls.Label __BuildControl__control49() {
            global::System.Web.UI.WebControls.Label __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::System.Web.UI.WebControls.Label)(serviceProvider.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                __ctrl = new global::System.Web.UI.WebControls.Label();
            }
            __ctrl.ApplyStyleSheetSkin(this.Page);
            __ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_SWITCH_NIGHTLIGHT_DURATION"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        /// <summary>
        /// SelectionNightLightDuration control.
        /// </summary>
        private global::ASP.usercontrols_animatedlistelements_ascx __BuildControlSelectionNightLightDuration() {
            global::ASP.usercontrols_animatedlistelements_ascx __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::ASP.usercontrols_animatedlistelements_ascx)(serviceProvider.GetService(typeof(global::ASP.usercontrols_animatedlistelements_ascx))));
            }
            else {
                __ctrl = new global::ASP.usercontrols_animatedlistelements_ascx();
            }
            this.SelectionNightLightDuration = __ctrl;
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "SelectionNightLightDuration";
            return __ctrl;
        }
        
        private global::System.Web.UI.HtmlControls.HtmlGenericControl __BuildControl__control50() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl __ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            __ctrl.Attributes.Add("class", "divline");
            __ctrl.Attributes.Add("style", "margin-top: 10px;");
            return __ctrl;
        }
        
        /// <summary>
        /// DivNightLightDuration control.
        /// </summary>
        private global::System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlDivNightLightDuration() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl __ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.DivNightLightDuration = __ctrl;
            __ctrl.TemplateControl = this;
            __ctrl.ID = "DivNightLightDuration";
            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                    "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl htmlGenericControl__BuildControl__control48 = this.__BuildControl__control48();
            __parser.AddParsedSubObject(htmlGenericControl__BuildControl__control48);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                    <div style=\"display:block;margin: 5px;color:#D9D9D9\">\r\n                        "));
            global::System.Web.UI.WebControls.Label label__BuildControl__control49 = this.__BuildControl__control49();
            __parser.AddParsedSubObject(label__BuildControl__control49);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                    </div>\r\n                    <div style=\"width: 90%; height:20px;display: table;margin: 0 auto;text-align: center\">\r\n                        "));
            global::ASP.usercontrols_animatedlistelements_ascx selectionNightLightDuration__BuildControlSelectionNightLightDuration = this.__BuildControlSelectionNightLightDuration();
            __parser.AddParsedSubObject(selectionNightLightDuration__BuildControlSelectionNightLightDuration);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                    </div>\r\n                    "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl htmlGenericControl__BuildControl__control50 = this.__BuildControl__control50();
            __parser.AddParsedSubObject(htmlGenericControl__BuildControl__control50);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                "));
            return __ctrl;
        }
        
        private void __BuildControl__control44(global::System.Web.UI.Control __ctrl) {
            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                "));
            global::ASP.usercontrols_config_configsubrowcontrol_ascx configSubRowNightLightEnabled__BuildControlConfigSubRowNightLightEnabled = this.__BuildControlConfigSubRowNightLightEnabled();
            __parser.AddParsedSubObject(configSubRowNightLightEnabled__BuildControlConfigSubRowNightLightEnabled);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\r\n                "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl divNightLightBrightness__BuildControlDivNightLightBrightness = this.__BuildControlDivNightLightBrightness();
            __parser.AddParsedSubObject(divNightLightBrightness__BuildControlDivNightLightBrightness);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\r\n                "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl divNightLightDuration__BuildControlDivNightLightDuration = this.__BuildControlDivNightLightDuration();
            __parser.AddParsedSubObject(divNightLightDuration__BuildControlDivNightLightDuration);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            "));
        }
        
        /// <summary>
        /// ConfigRowNightLight control.
        /// </summary>
        private global::ASP.usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowNightLight() {
            global::ASP.usercontrols_config_configrowcontrol_ascx __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(serviceProvider.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                __ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowNightLight = __ctrl;
            __ctrl.Content = new global::System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control44);
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "ConfigRowNightLight";
            __ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_SWITCH_NIGHTLIGHT_TITLE"), global::System.Globalization.CultureInfo.CurrentCulture);
            __ctrl.Subtitle = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_SWITCH_NIGHTLIGHT_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        /// <summary>
        /// TextBoxMainText control.
        /// </summary>
        private global::System.Web.UI.WebControls.TextBox __BuildControlTextBoxMainText() {
            global::System.Web.UI.WebControls.TextBox __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::System.Web.UI.WebControls.TextBox)(serviceProvider.GetService(typeof(global::System.Web.UI.WebControls.TextBox))));
            }
            else {
                __ctrl = new global::System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxMainText = __ctrl;
            __ctrl.TemplateControl = this;
            __ctrl.ApplyStyleSheetSkin(this.Page);
            __ctrl.ID = "TextBoxMainText";
            __ctrl.Width = new global::System.Web.UI.WebControls.Unit(200D, global::System.Web.UI.WebControls.UnitType.Pixel);
            return __ctrl;
        }
        
        private void __BuildControl__control53(global::System.Web.UI.Control __ctrl) {
            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                        "));
            global::System.Web.UI.WebControls.TextBox textBoxMainText__BuildControlTextBoxMainText = this.__BuildControlTextBoxMainText();
            __parser.AddParsedSubObject(textBoxMainText__BuildControlTextBoxMainText);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                    "));
        }
        
        private global::ASP.usercontrols_config_configsubrowcontrol_ascx __BuildControl__control52() {
            global::ASP.usercontrols_config_configsubrowcontrol_ascx __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::ASP.usercontrols_config_configsubrowcontrol_ascx)(serviceProvider.GetService(typeof(global::ASP.usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                __ctrl = new global::ASP.usercontrols_config_configsubrowcontrol_ascx();
            }
            __ctrl.Content = new global::System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control53);
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_SWITCH_MAIN_TEXT"), global::System.Globalization.CultureInfo.CurrentCulture);
            __ctrl.Subtitle = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_SWITCH_MAIN_TEXT_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        /// <summary>
        /// TextBoxAltText control.
        /// </summary>
        private global::System.Web.UI.WebControls.TextBox __BuildControlTextBoxAltText() {
            global::System.Web.UI.WebControls.TextBox __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::System.Web.UI.WebControls.TextBox)(serviceProvider.GetService(typeof(global::System.Web.UI.WebControls.TextBox))));
            }
            else {
                __ctrl = new global::System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxAltText = __ctrl;
            __ctrl.TemplateControl = this;
            __ctrl.ApplyStyleSheetSkin(this.Page);
            __ctrl.ID = "TextBoxAltText";
            __ctrl.Width = new global::System.Web.UI.WebControls.Unit(200D, global::System.Web.UI.WebControls.UnitType.Pixel);
            return __ctrl;
        }
        
        private void __BuildControl__control55(global::System.Web.UI.Control __ctrl) {
            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                        "));
            global::System.Web.UI.WebControls.TextBox textBoxAltText__BuildControlTextBoxAltText = this.__BuildControlTextBoxAltText();
            __parser.AddParsedSubObject(textBoxAltText__BuildControlTextBoxAltText);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                    "));
        }
        
        private global::ASP.usercontrols_config_configsubrowcontrol_ascx __BuildControl__control54() {
            global::ASP.usercontrols_config_configsubrowcontrol_ascx __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::ASP.usercontrols_config_configsubrowcontrol_ascx)(serviceProvider.GetService(typeof(global::ASP.usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                __ctrl = new global::ASP.usercontrols_config_configsubrowcontrol_ascx();
            }
            __ctrl.Content = new global::System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control55);
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_SWITCH_ALTERNATE_TEXT"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control59() {
            global::System.Web.UI.WebControls.ListItem __ctrl = new global::System.Web.UI.WebControls.ListItem();
            __ctrl.Value = "";
            __ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_CHOICE_COLOR_NONE"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control60() {
            global::System.Web.UI.WebControls.ListItem __ctrl = new global::System.Web.UI.WebControls.ListItem();
            __ctrl.Value = "yellow";
            __ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_CHOICE_COLOR_YELLOW"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control61() {
            global::System.Web.UI.WebControls.ListItem __ctrl = new global::System.Web.UI.WebControls.ListItem();
            __ctrl.Value = "blue";
            __ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_CHOICE_COLOR_BLUE"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control62() {
            global::System.Web.UI.WebControls.ListItem __ctrl = new global::System.Web.UI.WebControls.ListItem();
            __ctrl.Value = "green";
            __ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_CHOICE_COLOR_GREEN"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control63() {
            global::System.Web.UI.WebControls.ListItem __ctrl = new global::System.Web.UI.WebControls.ListItem();
            __ctrl.Value = "red";
            __ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_CHOICE_COLOR_RED"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control64() {
            global::System.Web.UI.WebControls.ListItem __ctrl = new global::System.Web.UI.WebControls.ListItem();
            __ctrl.Value = "cyan";
            __ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_CHOICE_COLOR_CYAN"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control65() {
            global::System.Web.UI.WebControls.ListItem __ctrl = new global::System.Web.UI.WebControls.ListItem();
            __ctrl.Value = "magenta";
            __ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_CHOICE_COLOR_MEGENTA"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control66() {
            global::System.Web.UI.WebControls.ListItem __ctrl = new global::System.Web.UI.WebControls.ListItem();
            __ctrl.Value = "white";
            __ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_CHOICE_COLOR_WHITE"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control67() {
            global::System.Web.UI.WebControls.ListItem __ctrl = new global::System.Web.UI.WebControls.ListItem();
            __ctrl.Value = "gray";
            __ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_CHOICE_COLOR_GRAY"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        private void __BuildControl__control58(global::System.Web.UI.WebControls.ListItemCollection __ctrl) {
            global::System.Web.UI.WebControls.ListItem listItem68 = this.__BuildControl__control59();
            __ctrl.Add(listItem68);
            global::System.Web.UI.WebControls.ListItem listItem69 = this.__BuildControl__control60();
            __ctrl.Add(listItem69);
            global::System.Web.UI.WebControls.ListItem listItem70 = this.__BuildControl__control61();
            __ctrl.Add(listItem70);
            global::System.Web.UI.WebControls.ListItem listItem71 = this.__BuildControl__control62();
            __ctrl.Add(listItem71);
            global::System.Web.UI.WebControls.ListItem listItem72 = this.__BuildControl__control63();
            __ctrl.Add(listItem72);
            global::System.Web.UI.WebControls.ListItem listItem73 = this.__BuildControl__control64();
            __ctrl.Add(listItem73);
            global::System.Web.UI.WebControls.ListItem listItem74 = this.__BuildControl__control65();
            __ctrl.Add(listItem74);
            global::System.Web.UI.WebControls.ListItem listItem75 = this.__BuildControl__control66();
            __ctrl.Add(listItem75);
            global::System.Web.UI.WebControls.ListItem listItem76 = this.__BuildControl__control67();
            __ctrl.Add(listItem76);
        }
        
        /// <summary>
        /// ListBoxFunctionColor control.
        /// </summary>
        private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxFunctionColor() {
            global::System.Web.UI.WebControls.ListBox __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::System.Web.UI.WebControls.ListBox)(serviceProvider.GetService(typeof(global::System.Web.UI.WebControls.ListBox))));
            }
            else {
                __ctrl = new global::System.Web.UI.WebControls.ListBox();
            }
            this.ListBoxFunctionColor = __ctrl;
            __ctrl.TemplateControl = this;
            __ctrl.ApplyStyleSheetSkin(this.Page);
            __ctrl.ID = "ListBoxFunctionColor";
            __ctrl.Width = new global::System.Web.UI.WebControls.Unit(200D, global::System.Web.UI.WebControls.UnitType.Pixel);
            __ctrl.Rows = 1;
            __ctrl.SelectionMode = global::System.Web.UI.WebControls.ListSelectionMode.Single;
            this.__BuildControl__control58(__ctrl.Items);
            return __ctrl;
        }
        
        private void __BuildControl__control57(global::System.Web.UI.Control __ctrl) {
            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                        "));
            global::System.Web.UI.WebControls.ListBox listBoxFunctionColor__BuildControlListBoxFunctionColor = this.__BuildControlListBoxFunctionColor();
            __parser.AddParsedSubObject(listBoxFunctionColor__BuildControlListBoxFunctionColor);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                    "));
        }
        
        private global::ASP.usercontrols_config_configsubrowcontrol_ascx __BuildControl__control56() {
            global::ASP.usercontrols_config_configsubrowcontrol_ascx __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::ASP.usercontrols_config_configsubrowcontrol_ascx)(serviceProvider.GetService(typeof(global::ASP.usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                __ctrl = new global::ASP.usercontrols_config_configsubrowcontrol_ascx();
            }
            __ctrl.Content = new global::System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control57);
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.IsLastSubRow = true;
            __ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_SWITCH_FUNCTION_CLOLOR"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        private void __BuildControl__control51(global::System.Web.UI.Control __ctrl) {
            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                "));
            global::ASP.usercontrols_config_configsubrowcontrol_ascx configSubRowMainText = this.__BuildControl__control52();
            __parser.AddParsedSubObject(configSubRowMainText);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                "));
            global::ASP.usercontrols_config_configsubrowcontrol_ascx configSubRowAlternateText = this.__BuildControl__control54();
            __parser.AddParsedSubObject(configSubRowAlternateText);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                "));
            global::ASP.usercontrols_config_configsubrowcontrol_ascx configSubRowFunctionColor = this.__BuildControl__control56();
            __parser.AddParsedSubObject(configSubRowFunctionColor);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            "));
        }
        
        /// <summary>
        /// ConfigRowSwitchLabeling control.
        /// </summary>
        private global::ASP.usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowSwitchLabeling() {
            global::ASP.usercontrols_config_configrowcontrol_ascx __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(serviceProvider.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                __ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowSwitchLabeling = __ctrl;
            __ctrl.Content = new global::System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control51);
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "ConfigRowSwitchLabeling";
            __ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_SWITCH_LABEL"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        private void __BuildControl__control2(global::System.Web.UI.Control __ctrl) {
            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\r\n        "));
            global::ASP.usercontrols_config_configrowcontrol_ascx configRowSensibility = this.__BuildControlConfigRowSensibility();
            __parser.AddParsedSubObject(configRowSensibility);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        "));
            global::ASP.usercontrols_config_configrowcontrol_ascx configRowBrightness = this.__BuildControlConfigRowBrightness();
            __parser.AddParsedSubObject(configRowBrightness);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        "));
            global::ASP.usercontrols_config_configrowcontrol_ascx configRowBrightnessOrientation = this.__BuildControlConfigRowBrightnessOrientation();
            __parser.AddParsedSubObject(configRowBrightnessOrientation);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\r\n        "));
            global::ASP.usercontrols_config_configrowcontrol_ascx configRowColorOrientation = this.__BuildControlConfigRowColorOrientation();
            __parser.AddParsedSubObject(configRowColorOrientation);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\r\n        "));
            global::ASP.usercontrols_config_configrowcontrol_ascx configRowTouchMode = this.__BuildControlConfigRowTouchMode();
            __parser.AddParsedSubObject(configRowTouchMode);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\r\n        "));
            global::ASP.usercontrols_config_configrowcontrol_ascx configRowSteckdeosenModus = this.__BuildControlConfigRowSteckdeosenModus();
            __parser.AddParsedSubObject(configRowSteckdeosenModus);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\r\n        "));
            global::ASP.usercontrols_config_configrowcontrol_ascx configRowDisableGroupGestures = this.__BuildControlConfigRowDisableGroupGestures();
            __parser.AddParsedSubObject(configRowDisableGroupGestures);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        \r\n        "));
            global::ASP.usercontrols_config_configrowcontrol_ascx configRowPrgShortValueOption = this.__BuildControlConfigRowPrgShortValueOption();
            __parser.AddParsedSubObject(configRowPrgShortValueOption);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("   \r\n        \r\n        "));
            global::ASP.usercontrols_config_configrowcontrol_ascx configRowPrgLongValueOption = this.__BuildControlConfigRowPrgLongValueOption();
            __parser.AddParsedSubObject(configRowPrgLongValueOption);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("    \r\n        \r\n        "));
            global::ASP.usercontrols_config_configrowcontrol_ascx configRowOblerioSwitchMode = this.__BuildControlConfigRowOblerioSwitchMode();
            __parser.AddParsedSubObject(configRowOblerioSwitchMode);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("        \r\n        \r\n        "));
            global::ASP.usercontrols_config_configrowcontrol_ascx configRowNightLight = this.__BuildControlConfigRowNightLight();
            __parser.AddParsedSubObject(configRowNightLight);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        "));
            global::ASP.usercontrols_config_configrowcontrol_ascx configRowSwitchLabeling = this.__BuildControlConfigRowSwitchLabeling();
            __parser.AddParsedSubObject(configRowSwitchLabeling);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n    "));
        }
        
        /// <summary>
        /// ConfigTabSwitch control.
        /// </summary>
        private global::ASP.usercontrols_config_configtabcontrol_ascx __BuildControlConfigTabSwitch() {
            global::ASP.usercontrols_config_configtabcontrol_ascx __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::ASP.usercontrols_config_configtabcontrol_ascx)(serviceProvider.GetService(typeof(global::ASP.usercontrols_config_configtabcontrol_ascx))));
            }
            else {
                __ctrl = new global::ASP.usercontrols_config_configtabcontrol_ascx();
            }
            this.ConfigTabSwitch = __ctrl;
            __ctrl.Content = new global::System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control2);
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "ConfigTabSwitch";
            __ctrl.Tab = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "HOUSEBASE_TYPE_SWITCH_SHORT"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        /// <summary>
        /// BoolIndicatorOrientation control.
        /// </summary>
        private global::ASP.usercontrols_config_boolcontrol_ascx __BuildControlBoolIndicatorOrientation() {
            global::ASP.usercontrols_config_boolcontrol_ascx __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::ASP.usercontrols_config_boolcontrol_ascx)(serviceProvider.GetService(typeof(global::ASP.usercontrols_config_boolcontrol_ascx))));
            }
            else {
                __ctrl = new global::ASP.usercontrols_config_boolcontrol_ascx();
            }
            this.BoolIndicatorOrientation = __ctrl;
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "BoolIndicatorOrientation";
            __ctrl.OnText = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "BUTTON_YES"), global::System.Globalization.CultureInfo.CurrentCulture);
            __ctrl.OffText = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "BUTTON_NO"), global::System.Globalization.CultureInfo.CurrentCulture);
            __ctrl.Click += new global::System.EventHandler(this.BoolIndicatorOrientation_OnClick);
            return __ctrl;
        }
        
        private void __BuildControl__control70(global::System.Web.UI.Control __ctrl) {
            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                        "));
            global::ASP.usercontrols_config_boolcontrol_ascx boolIndicatorOrientation__BuildControlBoolIndicatorOrientation = this.__BuildControlBoolIndicatorOrientation();
            __parser.AddParsedSubObject(boolIndicatorOrientation__BuildControlBoolIndicatorOrientation);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                    "));
        }
        
        /// <summary>
        /// ConfigSubRowIndicatorOrientation control.
        /// </summary>
        private global::ASP.usercontrols_config_configsubrowcontrol_ascx __BuildControlConfigSubRowIndicatorOrientation() {
            global::ASP.usercontrols_config_configsubrowcontrol_ascx __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::ASP.usercontrols_config_configsubrowcontrol_ascx)(serviceProvider.GetService(typeof(global::ASP.usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                __ctrl = new global::ASP.usercontrols_config_configsubrowcontrol_ascx();
            }
            this.ConfigSubRowIndicatorOrientation = __ctrl;
            __ctrl.Content = new global::System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control70);
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "ConfigSubRowIndicatorOrientation";
            __ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_INDICATOR_ORIENTATION_BOOL"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        /// <summary>
        /// ColorIndicatorOrientation control.
        /// </summary>
        private global::ASP.usercontrols_config_colorcontrol_ascx __BuildControlColorIndicatorOrientation() {
            global::ASP.usercontrols_config_colorcontrol_ascx __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::ASP.usercontrols_config_colorcontrol_ascx)(serviceProvider.GetService(typeof(global::ASP.usercontrols_config_colorcontrol_ascx))));
            }
            else {
                __ctrl = new global::ASP.usercontrols_config_colorcontrol_ascx();
            }
            this.ColorIndicatorOrientation = __ctrl;
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "ColorIndicatorOrientation";
            return __ctrl;
        }
        
        private void __BuildControl__control71(global::System.Web.UI.Control __ctrl) {
            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                        "));
            global::ASP.usercontrols_config_colorcontrol_ascx colorIndicatorOrientation__BuildControlColorIndicatorOrientation = this.__BuildControlColorIndicatorOrientation();
            __parser.AddParsedSubObject(colorIndicatorOrientation__BuildControlColorIndicatorOrientation);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                    "));
        }
        
        /// <summary>
        /// ConfigSubRowIndicatorOrientationColor control.
        /// </summary>
        private global::ASP.usercontrols_config_configsubrowcontrol_ascx __BuildControlConfigSubRowIndicatorOrientationColor() {
            global::ASP.usercontrols_config_configsubrowcontrol_ascx __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::ASP.usercontrols_config_configsubrowcontrol_ascx)(serviceProvider.GetService(typeof(global::ASP.usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                __ctrl = new global::ASP.usercontrols_config_configsubrowcontrol_ascx();
            }
            this.ConfigSubRowIndicatorOrientationColor = __ctrl;
            __ctrl.Content = new global::System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control71);
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "ConfigSubRowIndicatorOrientationColor";
            __ctrl.IsLastSubRow = true;
            __ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "COLOR"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        private void __BuildControl__control69(global::System.Web.UI.Control __ctrl) {
            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                "));
            global::ASP.usercontrols_config_configsubrowcontrol_ascx configSubRowIndicatorOrientation = this.__BuildControlConfigSubRowIndicatorOrientation();
            __parser.AddParsedSubObject(configSubRowIndicatorOrientation);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                "));
            global::ASP.usercontrols_config_configsubrowcontrol_ascx configSubRowIndicatorOrientationColor = this.__BuildControlConfigSubRowIndicatorOrientationColor();
            __parser.AddParsedSubObject(configSubRowIndicatorOrientationColor);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            "));
        }
        
        /// <summary>
        /// ConfigRowIndicatorOrientation control.
        /// </summary>
        private global::ASP.usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowIndicatorOrientation() {
            global::ASP.usercontrols_config_configrowcontrol_ascx __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(serviceProvider.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                __ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowIndicatorOrientation = __ctrl;
            __ctrl.Content = new global::System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control69);
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "ConfigRowIndicatorOrientation";
            __ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_INDICATOR_ORIENTATION"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        /// <summary>
        /// BoolIndicatorIcon control.
        /// </summary>
        private global::ASP.usercontrols_config_boolcontrol_ascx __BuildControlBoolIndicatorIcon() {
            global::ASP.usercontrols_config_boolcontrol_ascx __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::ASP.usercontrols_config_boolcontrol_ascx)(serviceProvider.GetService(typeof(global::ASP.usercontrols_config_boolcontrol_ascx))));
            }
            else {
                __ctrl = new global::ASP.usercontrols_config_boolcontrol_ascx();
            }
            this.BoolIndicatorIcon = __ctrl;
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "BoolIndicatorIcon";
            __ctrl.OnText = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "BUTTON_YES"), global::System.Globalization.CultureInfo.CurrentCulture);
            __ctrl.OffText = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "BUTTON_NO"), global::System.Globalization.CultureInfo.CurrentCulture);
            __ctrl.Click += new global::System.EventHandler(this.BoolIndicatorIcon_OnClick);
            return __ctrl;
        }
        
        private void __BuildControl__control73(global::System.Web.UI.Control __ctrl) {
            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                        "));
            global::ASP.usercontrols_config_boolcontrol_ascx boolIndicatorIcon__BuildControlBoolIndicatorIcon = this.__BuildControlBoolIndicatorIcon();
            __parser.AddParsedSubObject(boolIndicatorIcon__BuildControlBoolIndicatorIcon);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                    "));
        }
        
        /// <summary>
        /// ConfigSubRowIndicatorIcon control.
        /// </summary>
        private global::ASP.usercontrols_config_configsubrowcontrol_ascx __BuildControlConfigSubRowIndicatorIcon() {
            global::ASP.usercontrols_config_configsubrowcontrol_ascx __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::ASP.usercontrols_config_configsubrowcontrol_ascx)(serviceProvider.GetService(typeof(global::ASP.usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                __ctrl = new global::ASP.usercontrols_config_configsubrowcontrol_ascx();
            }
            this.ConfigSubRowIndicatorIcon = __ctrl;
            __ctrl.Content = new global::System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control73);
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "ConfigSubRowIndicatorIcon";
            __ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_INDICATOR_ICON_BOOL"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        /// <summary>
        /// ListBoxIndicatorIcon control.
        /// </summary>
        private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxIndicatorIcon() {
            global::System.Web.UI.WebControls.ListBox __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::System.Web.UI.WebControls.ListBox)(serviceProvider.GetService(typeof(global::System.Web.UI.WebControls.ListBox))));
            }
            else {
                __ctrl = new global::System.Web.UI.WebControls.ListBox();
            }
            this.ListBoxIndicatorIcon = __ctrl;
            __ctrl.TemplateControl = this;
            __ctrl.ApplyStyleSheetSkin(this.Page);
            __ctrl.ID = "ListBoxIndicatorIcon";
            __ctrl.Width = new global::System.Web.UI.WebControls.Unit(250D, global::System.Web.UI.WebControls.UnitType.Pixel);
            __ctrl.Rows = 1;
            __ctrl.SelectionMode = global::System.Web.UI.WebControls.ListSelectionMode.Single;
            __ctrl.AutoPostBack = true;
            __ctrl.SelectedIndexChanged += new global::System.EventHandler(this.ListBoxIndicatorIcon_OnSelectedIndexChanged);
            return __ctrl;
        }
        
        private void __BuildControl__control74(global::System.Web.UI.Control __ctrl) {
            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                        "));
            global::System.Web.UI.WebControls.ListBox listBoxIndicatorIcon__BuildControlListBoxIndicatorIcon = this.__BuildControlListBoxIndicatorIcon();
            __parser.AddParsedSubObject(listBoxIndicatorIcon__BuildControlListBoxIndicatorIcon);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                    "));
        }
        
        /// <summary>
        /// ConfigSubRowIndicatorIconList control.
        /// </summary>
        private global::ASP.usercontrols_config_configsubrowcontrol_ascx __BuildControlConfigSubRowIndicatorIconList() {
            global::ASP.usercontrols_config_configsubrowcontrol_ascx __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::ASP.usercontrols_config_configsubrowcontrol_ascx)(serviceProvider.GetService(typeof(global::ASP.usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                __ctrl = new global::ASP.usercontrols_config_configsubrowcontrol_ascx();
            }
            this.ConfigSubRowIndicatorIconList = __ctrl;
            __ctrl.Content = new global::System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control74);
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "ConfigSubRowIndicatorIconList";
            __ctrl.IsLastSubRow = true;
            __ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("RESOURCE", "CONFIG_INDICATOR_ICON_LISTBOX"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        private void __BuildControl__control72(global::System.Web.UI.Control __ctrl) {
            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                "));
            global::ASP.usercontrols_config_configsubrowcontrol_ascx configSubRowIndicatorIcon = this.__BuildControlConfigSubRowIndicatorIcon();
            __parser.AddParsedSubObject(configSubRowIndicatorIcon);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                "));
            global::ASP.usercontrols_config_configsubrowcontrol_ascx configSubRowIndicatorIconList = this.__BuildControlConfigSubRowIndicatorIconList();
            __parser.AddParsedSubObject(configSubRowIndicatorIconList);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            "));
        }
        
        /// <summary>
        /// ConfigRowIndicatorIcon control.
        /// </summary>
        private global::ASP.usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowIndicatorIcon() {
            global::ASP.usercontrols_config_configrowcontrol_ascx __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(serviceProvider.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                __ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowIndicatorIcon = __ctrl;
            __ctrl.Content = new global::System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control72);
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "ConfigRowIndicatorIcon";
            __ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("RESOURCE", "CONFIG_INDICATOR_ICON"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        /// <summary>
        /// BoolIndicatorStatus control.
        /// </summary>
        private global::ASP.usercontrols_config_boolcontrol_ascx __BuildControlBoolIndicatorStatus() {
            global::ASP.usercontrols_config_boolcontrol_ascx __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::ASP.usercontrols_config_boolcontrol_ascx)(serviceProvider.GetService(typeof(global::ASP.usercontrols_config_boolcontrol_ascx))));
            }
            else {
                __ctrl = new global::ASP.usercontrols_config_boolcontrol_ascx();
            }
            this.BoolIndicatorStatus = __ctrl;
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "BoolIndicatorStatus";
            __ctrl.OnText = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "BUTTON_YES"), global::System.Globalization.CultureInfo.CurrentCulture);
            __ctrl.OffText = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "BUTTON_NO"), global::System.Globalization.CultureInfo.CurrentCulture);
            __ctrl.Click += new global::System.EventHandler(this.BoolIndicatorStatus_OnClick);
            return __ctrl;
        }
        
        private void __BuildControl__control76(global::System.Web.UI.Control __ctrl) {
            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                        "));
            global::ASP.usercontrols_config_boolcontrol_ascx boolIndicatorStatus__BuildControlBoolIndicatorStatus = this.__BuildControlBoolIndicatorStatus();
            __parser.AddParsedSubObject(boolIndicatorStatus__BuildControlBoolIndicatorStatus);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                    "));
        }
        
        /// <summary>
        /// ConfigSubRowIndicatorStatus control.
        /// </summary>
        private global::ASP.usercontrols_config_configsubrowcontrol_ascx __BuildControlConfigSubRowIndicatorStatus() {
            global::ASP.usercontrols_config_configsubrowcontrol_ascx __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::ASP.usercontrols_config_configsubrowcontrol_ascx)(serviceProvider.GetService(typeof(global::ASP.usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                __ctrl = new global::ASP.usercontrols_config_configsubrowcontrol_ascx();
            }
            this.ConfigSubRowIndicatorStatus = __ctrl;
            __ctrl.Content = new global::System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control76);
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "ConfigSubRowIndicatorStatus";
            __ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_INDICATOR_STATUS_BOOL"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        /// <summary>
        /// ListBoxIndicatorStatusRelaisDimmer control.
        /// </summary>
        private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxIndicatorStatusRelaisDimmer() {
            global::System.Web.UI.WebControls.ListBox __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::System.Web.UI.WebControls.ListBox)(serviceProvider.GetService(typeof(global::System.Web.UI.WebControls.ListBox))));
            }
            else {
                __ctrl = new global::System.Web.UI.WebControls.ListBox();
            }
            this.ListBoxIndicatorStatusRelaisDimmer = __ctrl;
            __ctrl.TemplateControl = this;
            __ctrl.ApplyStyleSheetSkin(this.Page);
            __ctrl.ID = "ListBoxIndicatorStatusRelaisDimmer";
            __ctrl.Width = new global::System.Web.UI.WebControls.Unit(250D, global::System.Web.UI.WebControls.UnitType.Pixel);
            __ctrl.Rows = 1;
            __ctrl.SelectionMode = global::System.Web.UI.WebControls.ListSelectionMode.Single;
            __ctrl.AutoPostBack = true;
            __ctrl.SelectedIndexChanged += new global::System.EventHandler(this.ListBoxIndicatorStatusRelaisDimmer_OnSelectedIndexChanged);
            return __ctrl;
        }
        
        private void __BuildControl__control77(global::System.Web.UI.Control __ctrl) {
            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                        "));
            global::System.Web.UI.WebControls.ListBox listBoxIndicatorStatusRelaisDimmer__BuildControlListBoxIndicatorStatusRelaisDimmer = this.__BuildControlListBoxIndicatorStatusRelaisDimmer();
            __parser.AddParsedSubObject(listBoxIndicatorStatusRelaisDimmer__BuildControlListBoxIndicatorStatusRelaisDimmer);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                    "));
        }
        
        /// <summary>
        /// ConfigSubRowIndicatorStatusList control.
        /// </summary>
        private global::ASP.usercontrols_config_configsubrowcontrol_ascx __BuildControlConfigSubRowIndicatorStatusList() {
            global::ASP.usercontrols_config_configsubrowcontrol_ascx __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::ASP.usercontrols_config_configsubrowcontrol_ascx)(serviceProvider.GetService(typeof(global::ASP.usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                __ctrl = new global::ASP.usercontrols_config_configsubrowcontrol_ascx();
            }
            this.ConfigSubRowIndicatorStatusList = __ctrl;
            __ctrl.Content = new global::System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control77);
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "ConfigSubRowIndicatorStatusList";
            __ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_INDICATOR_STATUS_LISTBOX"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        /// <summary>
        /// ListBoxIndicatorStatusIcon control.
        /// </summary>
        private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxIndicatorStatusIcon() {
            global::System.Web.UI.WebControls.ListBox __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::System.Web.UI.WebControls.ListBox)(serviceProvider.GetService(typeof(global::System.Web.UI.WebControls.ListBox))));
            }
            else {
                __ctrl = new global::System.Web.UI.WebControls.ListBox();
            }
            this.ListBoxIndicatorStatusIcon = __ctrl;
            __ctrl.TemplateControl = this;
            __ctrl.ApplyStyleSheetSkin(this.Page);
            __ctrl.ID = "ListBoxIndicatorStatusIcon";
            __ctrl.Width = new global::System.Web.UI.WebControls.Unit(250D, global::System.Web.UI.WebControls.UnitType.Pixel);
            __ctrl.Rows = 1;
            __ctrl.SelectionMode = global::System.Web.UI.WebControls.ListSelectionMode.Single;
            __ctrl.AutoPostBack = true;
            __ctrl.SelectedIndexChanged += new global::System.EventHandler(this.ListBoxIndicatorStatusIcon_OnSelectedIndexChanged);
            return __ctrl;
        }
        
        private void __BuildControl__control78(global::System.Web.UI.Control __ctrl) {
            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                        "));
            global::System.Web.UI.WebControls.ListBox listBoxIndicatorStatusIcon__BuildControlListBoxIndicatorStatusIcon = this.__BuildControlListBoxIndicatorStatusIcon();
            __parser.AddParsedSubObject(listBoxIndicatorStatusIcon__BuildControlListBoxIndicatorStatusIcon);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                    "));
        }
        
        /// <summary>
        /// ConfigSubRowIndicatorStatusIconList control.
        /// </summary>
        private global::ASP.usercontrols_config_configsubrowcontrol_ascx __BuildControlConfigSubRowIndicatorStatusIconList() {
            global::ASP.usercontrols_config_configsubrowcontrol_ascx __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::ASP.usercontrols_config_configsubrowcontrol_ascx)(serviceProvider.GetService(typeof(global::ASP.usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                __ctrl = new global::ASP.usercontrols_config_configsubrowcontrol_ascx();
            }
            this.ConfigSubRowIndicatorStatusIconList = __ctrl;
            __ctrl.Content = new global::System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control78);
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "ConfigSubRowIndicatorStatusIconList";
            __ctrl.IsLastSubRow = true;
            __ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("RESOURCE", "CONFIG_INDICATOR_ICON_LISTBOX"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        /// <summary>
        /// ColorIndicatorStatus control.
        /// </summary>
        private global::ASP.usercontrols_config_colorcontrol_ascx __BuildControlColorIndicatorStatus() {
            global::ASP.usercontrols_config_colorcontrol_ascx __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::ASP.usercontrols_config_colorcontrol_ascx)(serviceProvider.GetService(typeof(global::ASP.usercontrols_config_colorcontrol_ascx))));
            }
            else {
                __ctrl = new global::ASP.usercontrols_config_colorcontrol_ascx();
            }
            this.ColorIndicatorStatus = __ctrl;
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "ColorIndicatorStatus";
            return __ctrl;
        }
        
        private void __BuildControl__control79(global::System.Web.UI.Control __ctrl) {
            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                        "));
            global::ASP.usercontrols_config_colorcontrol_ascx colorIndicatorStatus__BuildControlColorIndicatorStatus = this.__BuildControlColorIndicatorStatus();
            __parser.AddParsedSubObject(colorIndicatorStatus__BuildControlColorIndicatorStatus);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                    "));
        }
        
        /// <summary>
        /// ConfigSubRowIndicatorStatusColor control.
        /// </summary>
        private global::ASP.usercontrols_config_configsubrowcontrol_ascx __BuildControlConfigSubRowIndicatorStatusColor() {
            global::ASP.usercontrols_config_configsubrowcontrol_ascx __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::ASP.usercontrols_config_configsubrowcontrol_ascx)(serviceProvider.GetService(typeof(global::ASP.usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                __ctrl = new global::ASP.usercontrols_config_configsubrowcontrol_ascx();
            }
            this.ConfigSubRowIndicatorStatusColor = __ctrl;
            __ctrl.Content = new global::System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control79);
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "ConfigSubRowIndicatorStatusColor";
            __ctrl.IsLastSubRow = true;
            __ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "COLOR"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        private void __BuildControl__control75(global::System.Web.UI.Control __ctrl) {
            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                "));
            global::ASP.usercontrols_config_configsubrowcontrol_ascx configSubRowIndicatorStatus = this.__BuildControlConfigSubRowIndicatorStatus();
            __parser.AddParsedSubObject(configSubRowIndicatorStatus);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                "));
            global::ASP.usercontrols_config_configsubrowcontrol_ascx configSubRowIndicatorStatusList = this.__BuildControlConfigSubRowIndicatorStatusList();
            __parser.AddParsedSubObject(configSubRowIndicatorStatusList);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                "));
            global::ASP.usercontrols_config_configsubrowcontrol_ascx configSubRowIndicatorStatusIconList = this.__BuildControlConfigSubRowIndicatorStatusIconList();
            __parser.AddParsedSubObject(configSubRowIndicatorStatusIconList);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                "));
            global::ASP.usercontrols_config_configsubrowcontrol_ascx configSubRowIndicatorStatusColor = this.__BuildControlConfigSubRowIndicatorStatusColor();
            __parser.AddParsedSubObject(configSubRowIndicatorStatusColor);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            "));
        }
        
        /// <summary>
        /// ConfigRowIndicatorStatus control.
        /// </summary>
        private global::ASP.usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowIndicatorStatus() {
            global::ASP.usercontrols_config_configrowcontrol_ascx __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(serviceProvider.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                __ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowIndicatorStatus = __ctrl;
            __ctrl.Content = new global::System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control75);
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "ConfigRowIndicatorStatus";
            __ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_INDICATOR_STATUS"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        /// <summary>
        /// BoolIndicatorAlarm control.
        /// </summary>
        private global::ASP.usercontrols_config_boolcontrol_ascx __BuildControlBoolIndicatorAlarm() {
            global::ASP.usercontrols_config_boolcontrol_ascx __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::ASP.usercontrols_config_boolcontrol_ascx)(serviceProvider.GetService(typeof(global::ASP.usercontrols_config_boolcontrol_ascx))));
            }
            else {
                __ctrl = new global::ASP.usercontrols_config_boolcontrol_ascx();
            }
            this.BoolIndicatorAlarm = __ctrl;
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "BoolIndicatorAlarm";
            __ctrl.OnText = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "BUTTON_YES"), global::System.Globalization.CultureInfo.CurrentCulture);
            __ctrl.OffText = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "BUTTON_NO"), global::System.Globalization.CultureInfo.CurrentCulture);
            __ctrl.Click += new global::System.EventHandler(this.BoolIndicatorAlarm_OnClick);
            return __ctrl;
        }
        
        private void __BuildControl__control81(global::System.Web.UI.Control __ctrl) {
            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                        "));
            global::ASP.usercontrols_config_boolcontrol_ascx boolIndicatorAlarm__BuildControlBoolIndicatorAlarm = this.__BuildControlBoolIndicatorAlarm();
            __parser.AddParsedSubObject(boolIndicatorAlarm__BuildControlBoolIndicatorAlarm);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                    "));
        }
        
        /// <summary>
        /// ConfigSubRowIndicatorAlarm control.
        /// </summary>
        private global::ASP.usercontrols_config_configsubrowcontrol_ascx __BuildControlConfigSubRowIndicatorAlarm() {
            global::ASP.usercontrols_config_configsubrowcontrol_ascx __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::ASP.usercontrols_config_configsubrowcontrol_ascx)(serviceProvider.GetService(typeof(global::ASP.usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                __ctrl = new global::ASP.usercontrols_config_configsubrowcontrol_ascx();
            }
            this.ConfigSubRowIndicatorAlarm = __ctrl;
            __ctrl.Content = new global::System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control81);
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "ConfigSubRowIndicatorAlarm";
            __ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_INDICATOR_ALARM_BOOL"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        /// <summary>
        /// ListBoxIndicatorAlarm control.
        /// </summary>
        private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxIndicatorAlarm() {
            global::System.Web.UI.WebControls.ListBox __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::System.Web.UI.WebControls.ListBox)(serviceProvider.GetService(typeof(global::System.Web.UI.WebControls.ListBox))));
            }
            else {
                __ctrl = new global::System.Web.UI.WebControls.ListBox();
            }
            this.ListBoxIndicatorAlarm = __ctrl;
            __ctrl.TemplateControl = this;
            __ctrl.ApplyStyleSheetSkin(this.Page);
            __ctrl.ID = "ListBoxIndicatorAlarm";
            __ctrl.Width = new global::System.Web.UI.WebControls.Unit(250D, global::System.Web.UI.WebControls.UnitType.Pixel);
            __ctrl.Rows = 1;
            __ctrl.SelectionMode = global::System.Web.UI.WebControls.ListSelectionMode.Single;
            __ctrl.AutoPostBack = true;
            __ctrl.SelectedIndexChanged += new global::System.EventHandler(this.ListBoxIndicatorAlarm_OnSelectedIndexChanged);
            return __ctrl;
        }
        
        private void __BuildControl__control82(global::System.Web.UI.Control __ctrl) {
            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                        "));
            global::System.Web.UI.WebControls.ListBox listBoxIndicatorAlarm__BuildControlListBoxIndicatorAlarm = this.__BuildControlListBoxIndicatorAlarm();
            __parser.AddParsedSubObject(listBoxIndicatorAlarm__BuildControlListBoxIndicatorAlarm);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                    "));
        }
        
        /// <summary>
        /// ConfigSubRowIndicatorAlarmList control.
        /// </summary>
        private global::ASP.usercontrols_config_configsubrowcontrol_ascx __BuildControlConfigSubRowIndicatorAlarmList() {
            global::ASP.usercontrols_config_configsubrowcontrol_ascx __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::ASP.usercontrols_config_configsubrowcontrol_ascx)(serviceProvider.GetService(typeof(global::ASP.usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                __ctrl = new global::ASP.usercontrols_config_configsubrowcontrol_ascx();
            }
            this.ConfigSubRowIndicatorAlarmList = __ctrl;
            __ctrl.Content = new global::System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control82);
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "ConfigSubRowIndicatorAlarmList";
            __ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_INDICATOR_ALARM_LISTBOX"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        /// <summary>
        /// ListBoxIndicatorAlarmIcon control.
        /// </summary>
        private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxIndicatorAlarmIcon() {
            global::System.Web.UI.WebControls.ListBox __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::System.Web.UI.WebControls.ListBox)(serviceProvider.GetService(typeof(global::System.Web.UI.WebControls.ListBox))));
            }
            else {
                __ctrl = new global::System.Web.UI.WebControls.ListBox();
            }
            this.ListBoxIndicatorAlarmIcon = __ctrl;
            __ctrl.TemplateControl = this;
            __ctrl.ApplyStyleSheetSkin(this.Page);
            __ctrl.ID = "ListBoxIndicatorAlarmIcon";
            __ctrl.Width = new global::System.Web.UI.WebControls.Unit(250D, global::System.Web.UI.WebControls.UnitType.Pixel);
            __ctrl.Rows = 1;
            __ctrl.SelectionMode = global::System.Web.UI.WebControls.ListSelectionMode.Single;
            __ctrl.AutoPostBack = true;
            __ctrl.SelectedIndexChanged += new global::System.EventHandler(this.ListBoxIndicatorAlarmIcon_OnSelectedIndexChanged);
            return __ctrl;
        }
        
        private void __BuildControl__control83(global::System.Web.UI.Control __ctrl) {
            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                        "));
            global::System.Web.UI.WebControls.ListBox listBoxIndicatorAlarmIcon__BuildControlListBoxIndicatorAlarmIcon = this.__BuildControlListBoxIndicatorAlarmIcon();
            __parser.AddParsedSubObject(listBoxIndicatorAlarmIcon__BuildControlListBoxIndicatorAlarmIcon);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                    "));
        }
        
        /// <summary>
        /// ConfigSubRowIndicatorAlarmIconList control.
        /// </summary>
        private global::ASP.usercontrols_config_configsubrowcontrol_ascx __BuildControlConfigSubRowIndicatorAlarmIconList() {
            global::ASP.usercontrols_config_configsubrowcontrol_ascx __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::ASP.usercontrols_config_configsubrowcontrol_ascx)(serviceProvider.GetService(typeof(global::ASP.usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                __ctrl = new global::ASP.usercontrols_config_configsubrowcontrol_ascx();
            }
            this.ConfigSubRowIndicatorAlarmIconList = __ctrl;
            __ctrl.Content = new global::System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control83);
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "ConfigSubRowIndicatorAlarmIconList";
            __ctrl.IsLastSubRow = true;
            __ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_INDICATOR_ICON_LISTBOX"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        /// <summary>
        /// ColorIndicatorAlarm control.
        /// </summary>
        private global::ASP.usercontrols_config_colorcontrol_ascx __BuildControlColorIndicatorAlarm() {
            global::ASP.usercontrols_config_colorcontrol_ascx __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::ASP.usercontrols_config_colorcontrol_ascx)(serviceProvider.GetService(typeof(global::ASP.usercontrols_config_colorcontrol_ascx))));
            }
            else {
                __ctrl = new global::ASP.usercontrols_config_colorcontrol_ascx();
            }
            this.ColorIndicatorAlarm = __ctrl;
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "ColorIndicatorAlarm";
            return __ctrl;
        }
        
        private void __BuildControl__control84(global::System.Web.UI.Control __ctrl) {
            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                        "));
            global::ASP.usercontrols_config_colorcontrol_ascx colorIndicatorAlarm__BuildControlColorIndicatorAlarm = this.__BuildControlColorIndicatorAlarm();
            __parser.AddParsedSubObject(colorIndicatorAlarm__BuildControlColorIndicatorAlarm);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                    "));
        }
        
        /// <summary>
        /// ConfigSubRowIndicatorAlarmColor control.
        /// </summary>
        private global::ASP.usercontrols_config_configsubrowcontrol_ascx __BuildControlConfigSubRowIndicatorAlarmColor() {
            global::ASP.usercontrols_config_configsubrowcontrol_ascx __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::ASP.usercontrols_config_configsubrowcontrol_ascx)(serviceProvider.GetService(typeof(global::ASP.usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                __ctrl = new global::ASP.usercontrols_config_configsubrowcontrol_ascx();
            }
            this.ConfigSubRowIndicatorAlarmColor = __ctrl;
            __ctrl.Content = new global::System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control84);
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "ConfigSubRowIndicatorAlarmColor";
            __ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "COLOR"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        /// <summary>
        /// IntegerBlinkTimeInSec control.
        /// </summary>
        private global::ASP.usercontrols_config_integercontrol_ascx __BuildControlIntegerBlinkTimeInSec() {
            global::ASP.usercontrols_config_integercontrol_ascx __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::ASP.usercontrols_config_integercontrol_ascx)(serviceProvider.GetService(typeof(global::ASP.usercontrols_config_integercontrol_ascx))));
            }
            else {
                __ctrl = new global::ASP.usercontrols_config_integercontrol_ascx();
            }
            this.IntegerBlinkTimeInSec = __ctrl;
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "IntegerBlinkTimeInSec";
            __ctrl.DefaultValue = 0;
            __ctrl.Unit = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_UNIT_SECONDS"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        private void __BuildControl__control85(global::System.Web.UI.Control __ctrl) {
            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                        "));
            global::ASP.usercontrols_config_integercontrol_ascx integerBlinkTimeInSec__BuildControlIntegerBlinkTimeInSec = this.__BuildControlIntegerBlinkTimeInSec();
            __parser.AddParsedSubObject(integerBlinkTimeInSec__BuildControlIntegerBlinkTimeInSec);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                    "));
        }
        
        /// <summary>
        /// ConfigSubRowIndicatorAlarmBlinkSpeed control.
        /// </summary>
        private global::ASP.usercontrols_config_configsubrowcontrol_ascx __BuildControlConfigSubRowIndicatorAlarmBlinkSpeed() {
            global::ASP.usercontrols_config_configsubrowcontrol_ascx __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::ASP.usercontrols_config_configsubrowcontrol_ascx)(serviceProvider.GetService(typeof(global::ASP.usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                __ctrl = new global::ASP.usercontrols_config_configsubrowcontrol_ascx();
            }
            this.ConfigSubRowIndicatorAlarmBlinkSpeed = __ctrl;
            __ctrl.Content = new global::System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control85);
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "ConfigSubRowIndicatorAlarmBlinkSpeed";
            __ctrl.IsLastSubRow = true;
            __ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_INDICATOR_BLINK_SPEED"), global::System.Globalization.CultureInfo.CurrentCulture);
            __ctrl.Subtitle = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_INDICATOR_BLINK_SPEED_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        private void __BuildControl__control80(global::System.Web.UI.Control __ctrl) {
            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                "));
            global::ASP.usercontrols_config_configsubrowcontrol_ascx configSubRowIndicatorAlarm = this.__BuildControlConfigSubRowIndicatorAlarm();
            __parser.AddParsedSubObject(configSubRowIndicatorAlarm);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                "));
            global::ASP.usercontrols_config_configsubrowcontrol_ascx configSubRowIndicatorAlarmList = this.__BuildControlConfigSubRowIndicatorAlarmList();
            __parser.AddParsedSubObject(configSubRowIndicatorAlarmList);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                "));
            global::ASP.usercontrols_config_configsubrowcontrol_ascx configSubRowIndicatorAlarmIconList = this.__BuildControlConfigSubRowIndicatorAlarmIconList();
            __parser.AddParsedSubObject(configSubRowIndicatorAlarmIconList);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                "));
            global::ASP.usercontrols_config_configsubrowcontrol_ascx configSubRowIndicatorAlarmColor = this.__BuildControlConfigSubRowIndicatorAlarmColor();
            __parser.AddParsedSubObject(configSubRowIndicatorAlarmColor);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                "));
            global::ASP.usercontrols_config_configsubrowcontrol_ascx configSubRowIndicatorAlarmBlinkSpeed = this.__BuildControlConfigSubRowIndicatorAlarmBlinkSpeed();
            __parser.AddParsedSubObject(configSubRowIndicatorAlarmBlinkSpeed);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            "));
        }
        
        /// <summary>
        /// ConfigRowIndicatorAlarm control.
        /// </summary>
        private global::ASP.usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowIndicatorAlarm() {
            global::ASP.usercontrols_config_configrowcontrol_ascx __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(serviceProvider.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                __ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowIndicatorAlarm = __ctrl;
            __ctrl.Content = new global::System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control80);
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "ConfigRowIndicatorAlarm";
            __ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_INDICATOR_ALARM"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        /// <summary>
        /// BoolIndicatorAdvancedSettings control.
        /// </summary>
        private global::ASP.usercontrols_config_boolcontrol_ascx __BuildControlBoolIndicatorAdvancedSettings() {
            global::ASP.usercontrols_config_boolcontrol_ascx __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::ASP.usercontrols_config_boolcontrol_ascx)(serviceProvider.GetService(typeof(global::ASP.usercontrols_config_boolcontrol_ascx))));
            }
            else {
                __ctrl = new global::ASP.usercontrols_config_boolcontrol_ascx();
            }
            this.BoolIndicatorAdvancedSettings = __ctrl;
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "BoolIndicatorAdvancedSettings";
            __ctrl.OnText = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "BUTTON_YES"), global::System.Globalization.CultureInfo.CurrentCulture);
            __ctrl.OffText = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "BUTTON_NO"), global::System.Globalization.CultureInfo.CurrentCulture);
            __ctrl.Click += new global::System.EventHandler(this.BoolIndicatorAdvancedSettings_OnClick);
            return __ctrl;
        }
        
        private void __BuildControl__control87(global::System.Web.UI.Control __ctrl) {
            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                        "));
            global::ASP.usercontrols_config_boolcontrol_ascx boolIndicatorAdvancedSettings__BuildControlBoolIndicatorAdvancedSettings = this.__BuildControlBoolIndicatorAdvancedSettings();
            __parser.AddParsedSubObject(boolIndicatorAdvancedSettings__BuildControlBoolIndicatorAdvancedSettings);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                    "));
        }
        
        /// <summary>
        /// ConfigSubRowIndicatorAdvSettings control.
        /// </summary>
        private global::ASP.usercontrols_config_configsubrowcontrol_ascx __BuildControlConfigSubRowIndicatorAdvSettings() {
            global::ASP.usercontrols_config_configsubrowcontrol_ascx __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::ASP.usercontrols_config_configsubrowcontrol_ascx)(serviceProvider.GetService(typeof(global::ASP.usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                __ctrl = new global::ASP.usercontrols_config_configsubrowcontrol_ascx();
            }
            this.ConfigSubRowIndicatorAdvSettings = __ctrl;
            __ctrl.Content = new global::System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control87);
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "ConfigSubRowIndicatorAdvSettings";
            __ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_ADVANCED_SETTINGS_BOOL"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        /// <summary>
        /// ButtonConfigIndicator control.
        /// </summary>
        private global::ASP.usercontrols_button_ascx __BuildControlButtonConfigIndicator() {
            global::ASP.usercontrols_button_ascx __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::ASP.usercontrols_button_ascx)(serviceProvider.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                __ctrl = new global::ASP.usercontrols_button_ascx();
            }
            this.ButtonConfigIndicator = __ctrl;
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "ButtonConfigIndicator";
            __ctrl.Width = 150;
            __ctrl.Height = 40;
            __ctrl.Color = "000088";
            __ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "BUTTON_SHOW"), global::System.Globalization.CultureInfo.CurrentCulture);
            __ctrl.Click += new global::System.EventHandler(this.ButtonConfigIndicatorClicked);
            return __ctrl;
        }
        
        private void __BuildControl__control88(global::System.Web.UI.Control __ctrl) {
            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                        "));
            global::ASP.usercontrols_button_ascx buttonConfigIndicator__BuildControlButtonConfigIndicator = this.__BuildControlButtonConfigIndicator();
            __parser.AddParsedSubObject(buttonConfigIndicator__BuildControlButtonConfigIndicator);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                    "));
        }
        
        /// <summary>
        /// ConfigSubRowIndicatorGotoAdvancedSettings control.
        /// </summary>
        private global::ASP.usercontrols_config_configsubrowcontrol_ascx __BuildControlConfigSubRowIndicatorGotoAdvancedSettings() {
            global::ASP.usercontrols_config_configsubrowcontrol_ascx __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::ASP.usercontrols_config_configsubrowcontrol_ascx)(serviceProvider.GetService(typeof(global::ASP.usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                __ctrl = new global::ASP.usercontrols_config_configsubrowcontrol_ascx();
            }
            this.ConfigSubRowIndicatorGotoAdvancedSettings = __ctrl;
            __ctrl.Content = new global::System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control88);
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "ConfigSubRowIndicatorGotoAdvancedSettings";
            __ctrl.IsLastSubRow = true;
            __ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_GOTO_ADVANCED_SETTINGS_BOOL"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        private void __BuildControl__control86(global::System.Web.UI.Control __ctrl) {
            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                "));
            global::ASP.usercontrols_config_configsubrowcontrol_ascx configSubRowIndicatorAdvSettings = this.__BuildControlConfigSubRowIndicatorAdvSettings();
            __parser.AddParsedSubObject(configSubRowIndicatorAdvSettings);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                "));
            global::ASP.usercontrols_config_configsubrowcontrol_ascx configSubRowIndicatorGotoAdvancedSettings = this.__BuildControlConfigSubRowIndicatorGotoAdvancedSettings();
            __parser.AddParsedSubObject(configSubRowIndicatorGotoAdvancedSettings);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            "));
        }
        
        /// <summary>
        /// ConfigRowAdvancedSettings control.
        /// </summary>
        private global::ASP.usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowAdvancedSettings() {
            global::ASP.usercontrols_config_configrowcontrol_ascx __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(serviceProvider.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                __ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowAdvancedSettings = __ctrl;
            __ctrl.Content = new global::System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control86);
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "ConfigRowAdvancedSettings";
            __ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_ADVANCED_SETTINGS"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        private void __BuildControl__control68(global::System.Web.UI.Control __ctrl) {
            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        "));
            global::ASP.usercontrols_config_configrowcontrol_ascx configRowIndicatorOrientation = this.__BuildControlConfigRowIndicatorOrientation();
            __parser.AddParsedSubObject(configRowIndicatorOrientation);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        "));
            global::ASP.usercontrols_config_configrowcontrol_ascx configRowIndicatorIcon = this.__BuildControlConfigRowIndicatorIcon();
            __parser.AddParsedSubObject(configRowIndicatorIcon);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        "));
            global::ASP.usercontrols_config_configrowcontrol_ascx configRowIndicatorStatus = this.__BuildControlConfigRowIndicatorStatus();
            __parser.AddParsedSubObject(configRowIndicatorStatus);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        "));
            global::ASP.usercontrols_config_configrowcontrol_ascx configRowIndicatorAlarm = this.__BuildControlConfigRowIndicatorAlarm();
            __parser.AddParsedSubObject(configRowIndicatorAlarm);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        "));
            global::ASP.usercontrols_config_configrowcontrol_ascx configRowAdvancedSettings = this.__BuildControlConfigRowAdvancedSettings();
            __parser.AddParsedSubObject(configRowAdvancedSettings);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n    "));
        }
        
        /// <summary>
        /// ConfigTabIndicator control.
        /// </summary>
        private global::ASP.usercontrols_config_configtabcontrol_ascx __BuildControlConfigTabIndicator() {
            global::ASP.usercontrols_config_configtabcontrol_ascx __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::ASP.usercontrols_config_configtabcontrol_ascx)(serviceProvider.GetService(typeof(global::ASP.usercontrols_config_configtabcontrol_ascx))));
            }
            else {
                __ctrl = new global::ASP.usercontrols_config_configtabcontrol_ascx();
            }
            this.ConfigTabIndicator = __ctrl;
            __ctrl.Content = new global::System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control68);
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "ConfigTabIndicator";
            __ctrl.Tab = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_INDICATOR_SIGNALING_TAB"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        /// <summary>
        /// ListBoxTopLeft control.
        /// </summary>
        private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxTopLeft() {
            global::System.Web.UI.WebControls.ListBox __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::System.Web.UI.WebControls.ListBox)(serviceProvider.GetService(typeof(global::System.Web.UI.WebControls.ListBox))));
            }
            else {
                __ctrl = new global::System.Web.UI.WebControls.ListBox();
            }
            this.ListBoxTopLeft = __ctrl;
            __ctrl.TemplateControl = this;
            __ctrl.ApplyStyleSheetSkin(this.Page);
            __ctrl.ID = "ListBoxTopLeft";
            __ctrl.Rows = 1;
            __ctrl.SelectionMode = global::System.Web.UI.WebControls.ListSelectionMode.Single;
            __ctrl.Width = new global::System.Web.UI.WebControls.Unit(280D, global::System.Web.UI.WebControls.UnitType.Pixel);
            return __ctrl;
        }
        
        private void __BuildControl__control90(global::System.Web.UI.Control __ctrl) {
            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                "));
            global::System.Web.UI.WebControls.ListBox listBoxTopLeft__BuildControlListBoxTopLeft = this.__BuildControlListBoxTopLeft();
            __parser.AddParsedSubObject(listBoxTopLeft__BuildControlListBoxTopLeft);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            "));
        }
        
        /// <summary>
        /// ConfigRowSceneTopLeft control.
        /// </summary>
        private global::ASP.usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowSceneTopLeft() {
            global::ASP.usercontrols_config_configrowcontrol_ascx __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(serviceProvider.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                __ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowSceneTopLeft = __ctrl;
            __ctrl.Content = new global::System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control90);
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "ConfigRowSceneTopLeft";
            __ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "SCENES_TOPLEFT"), global::System.Globalization.CultureInfo.CurrentCulture);
            __ctrl.Subtitle = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "SCENES_CONFIG_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        /// <summary>
        /// ListBoxTopRight control.
        /// </summary>
        private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxTopRight() {
            global::System.Web.UI.WebControls.ListBox __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::System.Web.UI.WebControls.ListBox)(serviceProvider.GetService(typeof(global::System.Web.UI.WebControls.ListBox))));
            }
            else {
                __ctrl = new global::System.Web.UI.WebControls.ListBox();
            }
            this.ListBoxTopRight = __ctrl;
            __ctrl.TemplateControl = this;
            __ctrl.ApplyStyleSheetSkin(this.Page);
            __ctrl.ID = "ListBoxTopRight";
            __ctrl.Rows = 1;
            __ctrl.SelectionMode = global::System.Web.UI.WebControls.ListSelectionMode.Single;
            __ctrl.Width = new global::System.Web.UI.WebControls.Unit(280D, global::System.Web.UI.WebControls.UnitType.Pixel);
            return __ctrl;
        }
        
        private void __BuildControl__control91(global::System.Web.UI.Control __ctrl) {
            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                "));
            global::System.Web.UI.WebControls.ListBox listBoxTopRight__BuildControlListBoxTopRight = this.__BuildControlListBoxTopRight();
            __parser.AddParsedSubObject(listBoxTopRight__BuildControlListBoxTopRight);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            "));
        }
        
        /// <summary>
        /// ConfigRowSceneTopRight control.
        /// </summary>
        private global::ASP.usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowSceneTopRight() {
            global::ASP.usercontrols_config_configrowcontrol_ascx __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(serviceProvider.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                __ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowSceneTopRight = __ctrl;
            __ctrl.Content = new global::System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control91);
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "ConfigRowSceneTopRight";
            __ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "SCENES_TOPRIGHT"), global::System.Globalization.CultureInfo.CurrentCulture);
            __ctrl.Subtitle = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "SCENES_CONFIG_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        /// <summary>
        /// ListBoxBottomLeft control.
        /// </summary>
        private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxBottomLeft() {
            global::System.Web.UI.WebControls.ListBox __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::System.Web.UI.WebControls.ListBox)(serviceProvider.GetService(typeof(global::System.Web.UI.WebControls.ListBox))));
            }
            else {
                __ctrl = new global::System.Web.UI.WebControls.ListBox();
            }
            this.ListBoxBottomLeft = __ctrl;
            __ctrl.TemplateControl = this;
            __ctrl.ApplyStyleSheetSkin(this.Page);
            __ctrl.ID = "ListBoxBottomLeft";
            __ctrl.Rows = 1;
            __ctrl.SelectionMode = global::System.Web.UI.WebControls.ListSelectionMode.Single;
            __ctrl.Width = new global::System.Web.UI.WebControls.Unit(280D, global::System.Web.UI.WebControls.UnitType.Pixel);
            return __ctrl;
        }
        
        private void __BuildControl__control92(global::System.Web.UI.Control __ctrl) {
            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                "));
            global::System.Web.UI.WebControls.ListBox listBoxBottomLeft__BuildControlListBoxBottomLeft = this.__BuildControlListBoxBottomLeft();
            __parser.AddParsedSubObject(listBoxBottomLeft__BuildControlListBoxBottomLeft);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            "));
        }
        
        /// <summary>
        /// ConfigRowSceneBottomLeft control.
        /// </summary>
        private global::ASP.usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowSceneBottomLeft() {
            global::ASP.usercontrols_config_configrowcontrol_ascx __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(serviceProvider.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                __ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowSceneBottomLeft = __ctrl;
            __ctrl.Content = new global::System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control92);
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "ConfigRowSceneBottomLeft";
            __ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "SCENES_BOTTOMLEFT"), global::System.Globalization.CultureInfo.CurrentCulture);
            __ctrl.Subtitle = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "SCENES_CONFIG_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        /// <summary>
        /// ListBoxBottomRight control.
        /// </summary>
        private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxBottomRight() {
            global::System.Web.UI.WebControls.ListBox __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::System.Web.UI.WebControls.ListBox)(serviceProvider.GetService(typeof(global::System.Web.UI.WebControls.ListBox))));
            }
            else {
                __ctrl = new global::System.Web.UI.WebControls.ListBox();
            }
            this.ListBoxBottomRight = __ctrl;
            __ctrl.TemplateControl = this;
            __ctrl.ApplyStyleSheetSkin(this.Page);
            __ctrl.ID = "ListBoxBottomRight";
            __ctrl.Rows = 1;
            __ctrl.SelectionMode = global::System.Web.UI.WebControls.ListSelectionMode.Single;
            __ctrl.Width = new global::System.Web.UI.WebControls.Unit(280D, global::System.Web.UI.WebControls.UnitType.Pixel);
            return __ctrl;
        }
        
        private void __BuildControl__control93(global::System.Web.UI.Control __ctrl) {
            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                "));
            global::System.Web.UI.WebControls.ListBox listBoxBottomRight__BuildControlListBoxBottomRight = this.__BuildControlListBoxBottomRight();
            __parser.AddParsedSubObject(listBoxBottomRight__BuildControlListBoxBottomRight);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            "));
        }
        
        /// <summary>
        /// ConfigRowSceneBottomRight control.
        /// </summary>
        private global::ASP.usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowSceneBottomRight() {
            global::ASP.usercontrols_config_configrowcontrol_ascx __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(serviceProvider.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                __ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowSceneBottomRight = __ctrl;
            __ctrl.Content = new global::System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control93);
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "ConfigRowSceneBottomRight";
            __ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "SCENES_BOTTOMRIGHT"), global::System.Globalization.CultureInfo.CurrentCulture);
            __ctrl.Subtitle = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "SCENES_CONFIG_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        /// <summary>
        /// ButtonEditScenes control.
        /// </summary>
        private global::ASP.usercontrols_button_ascx __BuildControlButtonEditScenes() {
            global::ASP.usercontrols_button_ascx __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::ASP.usercontrols_button_ascx)(serviceProvider.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                __ctrl = new global::ASP.usercontrols_button_ascx();
            }
            this.ButtonEditScenes = __ctrl;
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "ButtonEditScenes";
            __ctrl.Width = 150;
            __ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "SCENES_BUTTON_EDIT"), global::System.Globalization.CultureInfo.CurrentCulture);
            __ctrl.Click += new global::System.EventHandler(this.ButtonEditScenes_OnClick);
            return __ctrl;
        }
        
        private void __BuildControl__control94(global::System.Web.UI.Control __ctrl) {
            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                <div style=\"float:left\"></div>\r\n                <div style=\"float:right\">\r\n                    "));
            global::ASP.usercontrols_button_ascx buttonEditScenes__BuildControlButtonEditScenes = this.__BuildControlButtonEditScenes();
            __parser.AddParsedSubObject(buttonEditScenes__BuildControlButtonEditScenes);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                </div>\r\n            "));
        }
        
        /// <summary>
        /// ConfigRowEditScenes control.
        /// </summary>
        private global::ASP.usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowEditScenes() {
            global::ASP.usercontrols_config_configrowcontrol_ascx __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(serviceProvider.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                __ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowEditScenes = __ctrl;
            __ctrl.Content = new global::System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control94);
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "ConfigRowEditScenes";
            __ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "SCENES"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        private void __BuildControl__control89(global::System.Web.UI.Control __ctrl) {
            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        "));
            global::ASP.usercontrols_config_configrowcontrol_ascx configRowSceneTopLeft = this.__BuildControlConfigRowSceneTopLeft();
            __parser.AddParsedSubObject(configRowSceneTopLeft);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        "));
            global::ASP.usercontrols_config_configrowcontrol_ascx configRowSceneTopRight = this.__BuildControlConfigRowSceneTopRight();
            __parser.AddParsedSubObject(configRowSceneTopRight);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        "));
            global::ASP.usercontrols_config_configrowcontrol_ascx configRowSceneBottomLeft = this.__BuildControlConfigRowSceneBottomLeft();
            __parser.AddParsedSubObject(configRowSceneBottomLeft);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        "));
            global::ASP.usercontrols_config_configrowcontrol_ascx configRowSceneBottomRight = this.__BuildControlConfigRowSceneBottomRight();
            __parser.AddParsedSubObject(configRowSceneBottomRight);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        "));
            global::ASP.usercontrols_config_configrowcontrol_ascx configRowEditScenes = this.__BuildControlConfigRowEditScenes();
            __parser.AddParsedSubObject(configRowEditScenes);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n    "));
        }
        
        /// <summary>
        /// ConfigTabScenes control.
        /// </summary>
        private global::ASP.usercontrols_config_configtabcontrol_ascx __BuildControlConfigTabScenes() {
            global::ASP.usercontrols_config_configtabcontrol_ascx __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::ASP.usercontrols_config_configtabcontrol_ascx)(serviceProvider.GetService(typeof(global::ASP.usercontrols_config_configtabcontrol_ascx))));
            }
            else {
                __ctrl = new global::ASP.usercontrols_config_configtabcontrol_ascx();
            }
            this.ConfigTabScenes = __ctrl;
            __ctrl.Content = new global::System.Web.UI.CompiledTemplateBuilder(this.__BuildControl__control89);
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "ConfigTabScenes";
            __ctrl.Tab = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "SCENES"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        /// <summary>
        /// ConfigTabVisu control.
        /// </summary>
        private global::ASP.usercontrols_config_configtabvisualisationcontrol_ascx __BuildControlConfigTabVisu() {
            global::ASP.usercontrols_config_configtabvisualisationcontrol_ascx __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::ASP.usercontrols_config_configtabvisualisationcontrol_ascx)(serviceProvider.GetService(typeof(global::ASP.usercontrols_config_configtabvisualisationcontrol_ascx))));
            }
            else {
                __ctrl = new global::ASP.usercontrols_config_configtabvisualisationcontrol_ascx();
            }
            this.ConfigTabVisu = __ctrl;
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "ConfigTabVisu";
            return __ctrl;
        }
        
        /// <summary>
        /// ConfigTabPrg control.
        /// </summary>
        private global::UserControls_Config_ConfigTabPrg __BuildControlConfigTabPrg() {
            global::UserControls_Config_ConfigTabPrg __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::UserControls_Config_ConfigTabPrg)(serviceProvider.GetService(typeof(global::UserControls_Config_ConfigTabPrg))));
            }
            else {
                __ctrl = (global::UserControls_Config_ConfigTabPrg)this.LoadControl("~/UserControls/Config/ConfigTabPrgControl.ascx");
            }
            this.ConfigTabPrg = __ctrl;
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "ConfigTabPrg";
            return __ctrl;
        }
        
        /// <summary>
        /// ConfigTabInterface control.
        /// </summary>
        private global::UserControls_Config_ConfigTabInterface __BuildControlConfigTabInterface() {
            global::UserControls_Config_ConfigTabInterface __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::UserControls_Config_ConfigTabInterface)(serviceProvider.GetService(typeof(global::UserControls_Config_ConfigTabInterface))));
            }
            else {
                __ctrl = (global::UserControls_Config_ConfigTabInterface)this.LoadControl("~/UserControls/Config/ConfigTabInterfaceControl.ascx");
            }
            this.ConfigTabInterface = __ctrl;
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "ConfigTabInterface";
            return __ctrl;
        }
        
        /// <summary>
        /// ConfigTabFunctionDesc control.
        /// </summary>
        private global::ASP.usercontrols_config_configtabfunctiondescriptioncontrol_ascx __BuildControlConfigTabFunctionDesc() {
            global::ASP.usercontrols_config_configtabfunctiondescriptioncontrol_ascx __ctrl;
            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((serviceProvider != null)) {
                __ctrl = ((global::ASP.usercontrols_config_configtabfunctiondescriptioncontrol_ascx)(serviceProvider.GetService(typeof(global::ASP.usercontrols_config_configtabfunctiondescriptioncontrol_ascx))));
            }
            else {
                __ctrl = new global::ASP.usercontrols_config_configtabfunctiondescriptioncontrol_ascx();
            }
            this.ConfigTabFunctionDesc = __ctrl;
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "ConfigTabFunctionDesc";
            return __ctrl;
        }
        
        private void __BuildControlMainContent2(global::System.Web.UI.Control __ctrl) {
            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n"));
            global::ASP.usercontrols_config_configtabcommoncontrol_ascx configTabCommon = this.__BuildControlConfigTabCommon();
            __parser.AddParsedSubObject(configTabCommon);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\r\n<script type=\"text/javascript\">\r\n        $(document).ready(function() {\r\n            $(\'.ui-tabs-anchor\').click(function () {\r\n                    InitAnimatedList(this.id,true,true);\r\n            });\r\n        });\r\n    </script>\r\n\r\n"));
            global::ASP.usercontrols_config_configtabcontrol_ascx configTabSwitch = this.__BuildControlConfigTabSwitch();
            __parser.AddParsedSubObject(configTabSwitch);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n"));
            global::ASP.usercontrols_config_configtabcontrol_ascx configTabIndicator = this.__BuildControlConfigTabIndicator();
            __parser.AddParsedSubObject(configTabIndicator);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n"));
            global::ASP.usercontrols_config_configtabcontrol_ascx configTabScenes = this.__BuildControlConfigTabScenes();
            __parser.AddParsedSubObject(configTabScenes);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n"));
            global::ASP.usercontrols_config_configtabvisualisationcontrol_ascx configTabVisu = this.__BuildControlConfigTabVisu();
            __parser.AddParsedSubObject(configTabVisu);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n"));
            global::UserControls_Config_ConfigTabPrg configTabPrg = this.__BuildControlConfigTabPrg();
            __parser.AddParsedSubObject(configTabPrg);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n"));
            global::UserControls_Config_ConfigTabInterface configTabInterface = this.__BuildControlConfigTabInterface();
            __parser.AddParsedSubObject(configTabInterface);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n"));
            global::ASP.usercontrols_config_configtabfunctiondescriptioncontrol_ascx configTabFunctionDesc = this.__BuildControlConfigTabFunctionDesc();
            __parser.AddParsedSubObject(configTabFunctionDesc);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n"));
        }
        
        private void __BuildControlTree(global::ASP.panels_computer_assistants_settaster_configtaster_aspx __ctrl) {
            __ctrl.MasterPageFile = "~/MasterPages/Config.master";
            this.InitializeCulture();
            this.AddContentTemplate("ContentPlaceHolder", new global::System.Web.UI.CompiledTemplateBuilder(this.__BuildControlMainContent2));
        }
        
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            this.__BuildControlTree(this);
            this.AddWrappedFileDependencies(__fileDependencies);
            this.Request.ValidateInput();
        }
        
        public override int GetTypeHashCode() {
            return 400574100;
        }
        
        public override void ProcessRequest(global::System.Web.HttpContext context) {
            base.ProcessRequest(context);
        }
    }
}
