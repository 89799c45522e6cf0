/*
 * Builds the control tree for the detector configuration page at
 * ~/Panels/Computer/Assistants/SetDetector/ConfigDetector.aspx, on top of the code-behind class it
 * derives from. FrameworkInitialize calls __BuildControlTree, which selects the Config master page
 * and registers __BuildControlMainContent2 as the template for the master's ContentPlaceHolder
 * region. That template creates six configuration tabs. The detector tab's own template creates
 * three rows, and each row's template creates one input control: an invert switch, an alarm-zone
 * picker or an input-mode list. Each builder stores its control in the matching inherited field,
 * so base-class code can reach a control by name once its template has run.
 */
namespace ASP {
    /// <summary>
    /// The two static fields are shared by every instance in the application domain, so the
    /// dependency list below is built on an early construction and reused by later requests.
    /// </summary>
    [global::System.Runtime.CompilerServices.CompilerGlobalScopeAttribute()]
    [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
    [global::System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
    [global::System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Naming", "CA1707")]
    public class panels_computer_assistants_setdetector_configdetector_aspx : global::Panels.Computer.Assistants.SetDetector.Panels_Computer_Assistants_SetDetector_ConfigDetector, System.Web.IHttpHandler {
        /// <summary>
        /// Set only after the dependency list is stored; a construction that sees true skips
        /// rebuilding it.
        /// </summary>
        private static bool @__initialized;
        
        /// <summary>
        /// Holds the wrapped form of the 72 virtual paths as returned by
        /// GetWrappedFileDependencies; FrameworkInitialize hands this same object to every request.
        /// </summary>
        private static object @__fileDependencies;
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public panels_computer_assistants_setdetector_configdetector_aspx() {
            // Assigned on every construction, outside the static check, so each instance carries
            // the page's virtual path even when the dependency list already exists.
            this.AppRelativeVirtualPath = "~/Panels/Computer/Assistants/SetDetector/ConfigDetector.aspx";
            if ((global::ASP.panels_computer_assistants_setdetector_configdetector_aspx.@__initialized == false)) {
                string[] dependencies;
                // Lists the page, the Config master and the user controls shown, each in both
                // markup and .cs form; indexes run 0 to 71, so adding an entry means raising the
                // size, since writing index 72 into this array throws IndexOutOfRangeException.
                dependencies = new string [72];
                dependencies[0] = "~/UserControls/Config/ConfigRowControl.ascx.cs";
                dependencies[1] = "~/MasterPages/Config.master.cs";
                dependencies[2] = "~/UserControls/Map/MapSwitchControl.ascx";
                dependencies[3] = "~/UserControls/Config/ApplicationStartStopControl.ascx";
                dependencies[4] = "~/Panels/Computer/Assistants/SetDetector/ConfigDetector.aspx.cs";
                dependencies[5] = "~/UserControls/Config/ColorControl.ascx.cs";
                dependencies[6] = "~/UserControls/Map/MapDirectorControl.ascx.cs";
                dependencies[7] = "~/UserControls/Config/ConfigTabsControl.ascx.cs";
                dependencies[8] = "~/UserControls/Map/MapControl.ascx";
                dependencies[9] = "~/UserControls/IconSelecterPopUp.ascx.cs";
                dependencies[10] = "~/UserControls/Config/DateTimeControl.ascx.cs";
                dependencies[11] = "~/UserControls/Config/ConfigRowCustomParameterControl.ascx";
                dependencies[12] = "~/UserControls/Config/ConfigRowCustomPrgsControl.ascx.cs";
                dependencies[13] = "~/UserControls/Config/ConfigRowAddressControl.ascx";
                dependencies[14] = "~/UserControls/Config/ConfigTabCommonControl.ascx";
                dependencies[15] = "~/UserControls/Config/DateTimeControl.ascx";
                dependencies[16] = "~/UserControls/Config/ConfigTabControl.ascx.cs";
                dependencies[17] = "~/UserControls/Config/ConfigSubRowControl.ascx";
                dependencies[18] = "~/UserControls/Config/ConfigTabFunctionDescriptionControl.ascx.cs";
                dependencies[19] = "~/UserControls/Config/ConfigTabControl.ascx";
                dependencies[20] = "~/UserControls/Config/ConfigTabPrgControl.ascx.cs";
                dependencies[21] = "~/UserControls/Config/ConfigTabInterfaceControl.ascx.cs";
                dependencies[22] = "~/UserControls/Config/ConfigTabPrgControl.ascx";
                dependencies[23] = "~/UserControls/Config/ConfigTabFunctionDescriptionControl.ascx";
                dependencies[24] = "~/UserControls/Config/IconChooserControl.ascx.cs";
                dependencies[25] = "~/UserControls/Map/MapControl.ascx.cs";
                dependencies[26] = "~/UserControls/IconSelecter.ascx";
                dependencies[27] = "~/UserControls/Config/ConnectToAlarmZoneControl.ascx";
                dependencies[28] = "~/UserControls/Map/MapSmallControl.ascx.cs";
                dependencies[29] = "~/UserControls/Button.ascx.cs";
                dependencies[30] = "~/UserControls/Config/ConfigRowCustomPrgControl.ascx";
                dependencies[31] = "~/UserControls/BootstrapButton.ascx.cs";
                dependencies[32] = "~/UserControls/Config/IntegerControl.ascx.cs";
                dependencies[33] = "~/UserControls/Map/MapCelloControl.ascx.cs";
                dependencies[34] = "~/UserControls/Map/MapSwitchControl.ascx.cs";
                dependencies[35] = "~/UserControls/Map/MapStandardControl.ascx";
                dependencies[36] = "~/Panels/Computer/Assistants/SetDetector/ConfigDetector.aspx";
                dependencies[37] = "~/UserControls/Config/ConfigTabsControl.ascx";
                dependencies[38] = "~/UserControls/Map/MapMeteoControl.ascx";
                dependencies[39] = "~/UserControls/Config/BoolControl.ascx";
                dependencies[40] = "~/UserControls/Config/ConfigRowCustomPrgsControl.ascx";
                dependencies[41] = "~/UserControls/Config/ConfigRowAddressControl.ascx.cs";
                dependencies[42] = "~/UserControls/Config/ApplicationStartStopControl.ascx.cs";
                dependencies[43] = "~/UserControls/Config/ConfigRowControl.ascx";
                dependencies[44] = "~/UserControls/Config/ConfigSubRowControl.ascx.cs";
                dependencies[45] = "~/UserControls/Config/PrgEditControl.ascx.cs";
                dependencies[46] = "~/UserControls/Config/BoolControl.ascx.cs";
                dependencies[47] = "~/Panels/Computer/PopUps/PopUpDisplayReferences.ascx.cs";
                dependencies[48] = "~/UserControls/BootstrapButton.ascx";
                dependencies[49] = "~/UserControls/Map/MapSmallControl.ascx";
                dependencies[50] = "~/UserControls/Config/ConfigTabCommonControl.ascx.cs";
                dependencies[51] = "~/UserControls/Button.ascx";
                dependencies[52] = "~/UserControls/Config/ColorControl.ascx";
                dependencies[53] = "~/UserControls/Map/MapMeteoControl.ascx.cs";
                dependencies[54] = "~/UserControls/Config/PrgEditControl.ascx";
                dependencies[55] = "~/UserControls/RoomAssign.ascx.cs";
                dependencies[56] = "~/Panels/Computer/PopUps/PopUpDisplayReferences.ascx";
                dependencies[57] = "~/UserControls/Config/IntegerControl.ascx";
                dependencies[58] = "~/UserControls/Config/ConfigTabVisualisationControl.ascx.cs";
                dependencies[59] = "~/UserControls/Config/ConfigRowCustomPrgControl.ascx.cs";
                dependencies[60] = "~/UserControls/Map/MapCelloControl.ascx";
                dependencies[61] = "~/UserControls/Config/ConfigRowCustomParameterControl.ascx.cs";
                dependencies[62] = "~/UserControls/Config/IconChooserControl.ascx";
                dependencies[63] = "~/UserControls/Config/ConfigTabInterfaceControl.ascx";
                dependencies[64] = "~/UserControls/RoomAssign.ascx";
                dependencies[65] = "~/UserControls/Config/ConnectToAlarmZoneControl.ascx.cs";
                dependencies[66] = "~/UserControls/Config/ConfigTabVisualisationControl.ascx";
                dependencies[67] = "~/UserControls/IconSelecter.ascx.cs";
                dependencies[68] = "~/MasterPages/Config.master";
                dependencies[69] = "~/UserControls/Map/MapDirectorControl.ascx";
                dependencies[70] = "~/UserControls/IconSelecterPopUp.ascx";
                dependencies[71] = "~/UserControls/Map/MapStandardControl.ascx.cs";
                // The flag is set only after this call returns, so if wrapping throws,
                // __initialized stays false and the next construction builds the list again.
                global::ASP.panels_computer_assistants_setdetector_configdetector_aspx.@__fileDependencies = this.GetWrappedFileDependencies(dependencies);
                global::ASP.panels_computer_assistants_setdetector_configdetector_aspx.@__initialized = true;
            }
        }
        
        /// <summary>
        /// Creates the common settings tab. It asks the WebObjectActivator service provider for an
        /// instance when one is set, and constructs one directly otherwise. It then stores the
        /// control in ConfigTabCommon, initializes it as a user control of this page and sets its
        /// ID. Every builder below follows this same create, assign, initialize sequence.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configtabcommoncontrol_ascx @__BuildControlConfigTabCommon() {
            global::ASP.usercontrols_config_configtabcommoncontrol_ascx @__ctrl;
            // svcp is used only for the null test; the lookup itself calls GetService on
            // WebObjectActivator again.
            System.IServiceProvider svcp = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((svcp != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configtabcommoncontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configtabcommoncontrol_ascx))));
            }
            else {
                // With no service provider configured, the control is created with its
                // parameterless constructor, so this path needs no registration at all.
                @__ctrl = new global::ASP.usercontrols_config_configtabcommoncontrol_ascx();
            }
            // This assignment is what makes the tab reachable as ConfigTabCommon from the base
            // class; if the builder never runs, the field keeps its default.
            this.ConfigTabCommon = @__ctrl;
            // The tab is tied to this page before its ID is set and gets no further properties
            // here, so anything else it shows comes from the control itself.
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigTabCommon";
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the Normal/Inverted switch that sits inside the invert row. Both states get a
        /// width of 100, and both captions are read from the Resource global resource file in the
        /// current culture.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_boolcontrol_ascx @__BuildControlBoolInvert() {
            global::ASP.usercontrols_config_boolcontrol_ascx @__ctrl;
            System.IServiceProvider svcp = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((svcp != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_boolcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_boolcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_boolcontrol_ascx();
            }
            this.BoolInvert = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "BoolInvert";
            @__ctrl.OnWidth = 100;
            @__ctrl.OffWidth = 100;
            // Convert.ToString turns a null resource value into an empty string, so a missing key
            // yields a blank caption rather than an exception.
            @__ctrl.OnText = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_DETECTOR_BUTTON_NORMAL"), global::System.Globalization.CultureInfo.CurrentCulture);
            // The inverted caption goes on the Off side, so the switch's On state corresponds to
            // the normal setting.
            @__ctrl.OffText = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_DETECTOR_BUTTON_INVERTED"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Template body for the invert row. It adds a whitespace literal, the BoolInvert switch
        /// and a second literal to whatever container it receives, and it runs each time that
        /// template is instantiated.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control3(System.Web.UI.Control @__ctrl) {
            // The container is used through IParserAccessor so children are added with
            // AddParsedSubObject, the same entry point the page parser uses for markup children.
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            
        #line 49 "..\..\..\..\Panels\Computer\Assistants\SetDetector\ConfigDetector.aspx"

            // The literal reproduces the whitespace between tags in the markup, so the rendered
            // HTML keeps the same spacing.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            
        #line default
            
        #line hidden
            
        #line 50 "..\..\..\..\Panels\Computer\Assistants\SetDetector\ConfigDetector.aspx"
            
            // Each run calls the builder anew, creating a fresh switch and overwriting the
            // BoolInvert field; if the template were instantiated twice, the field would point at
            // the last switch built.
            global::ASP.usercontrols_config_boolcontrol_ascx @__ctrl1 = this.@__BuildControlBoolInvert();
            
            #line default
            #line hidden
            // The switch is the second of the three children this method adds, between the two
            // literals.
            @__parser.AddParsedSubObject(@__ctrl1);
            
        #line 50 "..\..\..\..\Panels\Computer\Assistants\SetDetector\ConfigDetector.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            
        #line default
            
        #line hidden
        }
        
        /// <summary>
        /// Builds the invert row. The row receives a Content template wrapping
        /// __BuildControl__control3, so the switch itself is not created here but whenever that
        /// template is instantiated into a container.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx @__BuildControlConfigRowInvert() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider svcp = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((svcp != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowInvert = @__ctrl;
            // The template delegate is bound to this page instance, so whenever it runs, the
            // switch it builds is stored in this page's BoolInvert field.
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control3));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowInvert";
            // Unlike the alarm-system and input-mode rows, this one gets an empty subtitle and
            // only a resource-based title.
            @__ctrl.Subtitle = "";
            @__ctrl.Title = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_DETECTOR_INVERT_ENTRY"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the alarm-zone connection control; apart from its ID, no properties are set on it
        /// here.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_connecttoalarmzonecontrol_ascx @__BuildControlConnectToAlarmZone() {
            global::ASP.usercontrols_config_connecttoalarmzonecontrol_ascx @__ctrl;
            System.IServiceProvider svcp = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((svcp != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_connecttoalarmzonecontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_connecttoalarmzonecontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_connecttoalarmzonecontrol_ascx();
            }
            this.ConnectToAlarmZone = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConnectToAlarmZone";
            return @__ctrl;
        }
        
        /// <summary>
        /// Template body for the alarm-zone row, using the same literal, control, literal pattern
        /// as __BuildControl__control3 around ConnectToAlarmZone.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control4(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            
        #line 54 "..\..\..\..\Panels\Computer\Assistants\SetDetector\ConfigDetector.aspx"

            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            
        #line default
            
        #line hidden
            
        #line 55 "..\..\..\..\Panels\Computer\Assistants\SetDetector\ConfigDetector.aspx"
            
            // As with the switch, every run of this template creates a new alarm-zone control and
            // reassigns the ConnectToAlarmZone field.
            global::ASP.usercontrols_config_connecttoalarmzonecontrol_ascx @__ctrl1 = this.@__BuildControlConnectToAlarmZone();
            
            #line default
            #line hidden
            @__parser.AddParsedSubObject(@__ctrl1);
            
        #line 55 "..\..\..\..\Panels\Computer\Assistants\SetDetector\ConfigDetector.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            
        #line default
            
        #line hidden
        }
        
        /// <summary>
        /// Builds the alarm-system row with __BuildControl__control4 as its Content template; its
        /// title and subtitle both come from resources, and a missing value becomes an empty
        /// string.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx @__BuildControlConfigRowAlarmZones() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider svcp = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((svcp != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowAlarmZones = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control4));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowAlarmZones";
            @__ctrl.Title = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_DETECTOR_ALARM_SYSTEM"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_DETECTOR_ALARM_SYSTEM_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the input-mode ListBox. As a plain web control, it does not go through
        /// InitializeAsUserControl; instead TemplateControl is pointed at this page and the page's
        /// stylesheet skin is applied.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListBox @__BuildControlListBoxInputMode() {
            global::System.Web.UI.WebControls.ListBox @__ctrl;
            System.IServiceProvider svcp = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((svcp != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.ListBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.ListBox))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            }
            this.ListBoxInputMode = @__ctrl;
            @__ctrl.TemplateControl = this;
            // The skin is applied before the properties below, so the explicit Width, Rows and
            // SelectionMode overwrite whatever the stylesheet theme sets for them.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "ListBoxInputMode";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(200, global::System.Web.UI.WebControls.UnitType.Pixel);
            // One visible row with single selection renders as a one-line select element, which
            // browsers show as a drop-down; this method adds no items to it.
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = global::System.Web.UI.WebControls.ListSelectionMode.Single;
            return @__ctrl;
        }
        
        /// <summary>
        /// Template body for the input-mode row, placing ListBoxInputMode between two whitespace
        /// literals.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control5(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            
        #line 62 "..\..\..\..\Panels\Computer\Assistants\SetDetector\ConfigDetector.aspx"

            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            
        #line default
            
        #line hidden
            
        #line 63 "..\..\..\..\Panels\Computer\Assistants\SetDetector\ConfigDetector.aspx"
            
            global::System.Web.UI.WebControls.ListBox @__ctrl1 = this.@__BuildControlListBoxInputMode();
            
            #line default
            #line hidden
            @__parser.AddParsedSubObject(@__ctrl1);
            
        #line 63 "..\..\..\..\Panels\Computer\Assistants\SetDetector\ConfigDetector.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            
        #line default
            
        #line hidden
        }
        
        /// <summary>
        /// Builds the input-mode row with __BuildControl__control5 as its Content template, taking
        /// its title and subtitle from the CONFIG_DETECTOR_INPUTMODE resource keys.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx @__BuildControlConfigRowInputMode() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider svcp = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((svcp != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowInputMode = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control5));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowInputMode";
            @__ctrl.Title = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_DETECTOR_INPUTMODE"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_DETECTOR_INPUTMODE_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Template body for the detector tab. It adds the invert, alarm-system and input-mode rows
        /// in that order, each followed by a literal, so they become the container's children in
        /// that order and reordering these calls reorders them.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control2(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            
        #line 47 "..\..\..\..\Panels\Computer\Assistants\SetDetector\ConfigDetector.aspx"

            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            
        #line default
            
        #line hidden
            
        #line 48 "..\..\..\..\Panels\Computer\Assistants\SetDetector\ConfigDetector.aspx"
            
            // Building a row here does not yet build its inner control; that waits until the row's
            // own Content template is instantiated.
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl1 = this.@__BuildControlConfigRowInvert();
            
            #line default
            #line hidden
            @__parser.AddParsedSubObject(@__ctrl1);
            
        #line 48 "..\..\..\..\Panels\Computer\Assistants\SetDetector\ConfigDetector.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            
        #line default
            
        #line hidden
            
        #line 53 "..\..\..\..\Panels\Computer\Assistants\SetDetector\ConfigDetector.aspx"
            
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl2 = this.@__BuildControlConfigRowAlarmZones();
            
            #line default
            #line hidden
            @__parser.AddParsedSubObject(@__ctrl2);
            
        #line 53 "..\..\..\..\Panels\Computer\Assistants\SetDetector\ConfigDetector.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            
        #line default
            
        #line hidden
            
        #line 61 "..\..\..\..\Panels\Computer\Assistants\SetDetector\ConfigDetector.aspx"
            
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl3 = this.@__BuildControlConfigRowInputMode();
            
            #line default
            #line hidden
            @__parser.AddParsedSubObject(@__ctrl3);
            
        #line 61 "..\..\..\..\Panels\Computer\Assistants\SetDetector\ConfigDetector.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            
        #line default
            
        #line hidden
        }
        
        /// <summary>
        /// Builds the detector tab. Its Content template, __BuildControl__control2, supplies the
        /// three rows, and its Tab caption comes from the CONFIG_DETECTOR resource.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configtabcontrol_ascx @__BuildControlConfigTabDetector() {
            global::ASP.usercontrols_config_configtabcontrol_ascx @__ctrl;
            System.IServiceProvider svcp = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((svcp != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configtabcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configtabcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configtabcontrol_ascx();
            }
            this.ConfigTabDetector = @__ctrl;
            // The detector tab is the only one of the six that receives a Content template or a
            // Tab caption from this page.
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control2));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigTabDetector";
            @__ctrl.Tab = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_DETECTOR"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the visualisation tab with only its ID set here.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configtabvisualisationcontrol_ascx @__BuildControlConfigTabVisu() {
            global::ASP.usercontrols_config_configtabvisualisationcontrol_ascx @__ctrl;
            System.IServiceProvider svcp = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((svcp != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configtabvisualisationcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configtabvisualisationcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configtabvisualisationcontrol_ascx();
            }
            this.ConfigTabVisu = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigTabVisu";
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the program tab with only its ID set here.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configtabprgcontrol_ascx @__BuildControlConfigTabPrg() {
            global::ASP.usercontrols_config_configtabprgcontrol_ascx @__ctrl;
            System.IServiceProvider svcp = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((svcp != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configtabprgcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configtabprgcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configtabprgcontrol_ascx();
            }
            this.ConfigTabPrg = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigTabPrg";
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the interface tab with only its ID set here.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configtabinterfacecontrol_ascx @__BuildControlConfigTabInterface() {
            global::ASP.usercontrols_config_configtabinterfacecontrol_ascx @__ctrl;
            System.IServiceProvider svcp = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((svcp != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configtabinterfacecontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configtabinterfacecontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configtabinterfacecontrol_ascx();
            }
            this.ConfigTabInterface = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigTabInterface";
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the function description tab with only its ID set here.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configtabfunctiondescriptioncontrol_ascx @__BuildControlConfigTabFunctionDesc() {
            global::ASP.usercontrols_config_configtabfunctiondescriptioncontrol_ascx @__ctrl;
            System.IServiceProvider svcp = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((svcp != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configtabfunctiondescriptioncontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configtabfunctiondescriptioncontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configtabfunctiondescriptioncontrol_ascx();
            }
            this.ConfigTabFunctionDesc = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigTabFunctionDesc";
            return @__ctrl;
        }
        
        /// <summary>
        /// Content for the master's ContentPlaceHolder region. It adds the six tabs in the order
        /// common, detector, visualisation, program, interface and function description, each
        /// preceded by a whitespace literal and the last followed by a newline.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlMainContent2(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            
        #line 21 "..\..\..\..\Panels\Computer\Assistants\SetDetector\ConfigDetector.aspx"

    @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
    
        #line default
        #line hidden
        #line 22 "..\..\..\..\Panels\Computer\Assistants\SetDetector\ConfigDetector.aspx"
    global::ASP.usercontrols_config_configtabcommoncontrol_ascx @__ctrl1 = this.@__BuildControlConfigTabCommon();

        #line default
        #line hidden
        @__parser.AddParsedSubObject(@__ctrl1);

        #line 22 "..\..\..\..\Panels\Computer\Assistants\SetDetector\ConfigDetector.aspx"
    @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
    
        #line default
        #line hidden
        #line 24 "..\..\..\..\Panels\Computer\Assistants\SetDetector\ConfigDetector.aspx"
    global::ASP.usercontrols_config_configtabcontrol_ascx @__ctrl2 = this.@__BuildControlConfigTabDetector();

        #line default
        #line hidden
        @__parser.AddParsedSubObject(@__ctrl2);

        #line 24 "..\..\..\..\Panels\Computer\Assistants\SetDetector\ConfigDetector.aspx"
    @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
    
        #line default
        #line hidden
        #line 43 "..\..\..\..\Panels\Computer\Assistants\SetDetector\ConfigDetector.aspx"
    global::ASP.usercontrols_config_configtabvisualisationcontrol_ascx @__ctrl3 = this.@__BuildControlConfigTabVisu();

        #line default
        #line hidden
        @__parser.AddParsedSubObject(@__ctrl3);

        #line 43 "..\..\..\..\Panels\Computer\Assistants\SetDetector\ConfigDetector.aspx"
    @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
    
        #line default
        #line hidden
        #line 46 "..\..\..\..\Panels\Computer\Assistants\SetDetector\ConfigDetector.aspx"
    global::ASP.usercontrols_config_configtabprgcontrol_ascx @__ctrl4 = this.@__BuildControlConfigTabPrg();

        #line default
        #line hidden
        @__parser.AddParsedSubObject(@__ctrl4);

        #line 46 "..\..\..\..\Panels\Computer\Assistants\SetDetector\ConfigDetector.aspx"
    @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
    
        #line default
        #line hidden
        #line 64 "..\..\..\..\Panels\Computer\Assistants\SetDetector\ConfigDetector.aspx"
    global::ASP.usercontrols_config_configtabinterfacecontrol_ascx @__ctrl5 = this.@__BuildControlConfigTabInterface();

        #line default
        #line hidden
        @__parser.AddParsedSubObject(@__ctrl5);

        #line 64 "..\..\..\..\Panels\Computer\Assistants\SetDetector\ConfigDetector.aspx"
    @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
    
        #line default
        #line hidden
        #line 67 "..\..\..\..\Panels\Computer\Assistants\SetDetector\ConfigDetector.aspx"
    global::ASP.usercontrols_config_configtabfunctiondescriptioncontrol_ascx @__ctrl6 = this.@__BuildControlConfigTabFunctionDesc();

        #line default
        #line hidden
        @__parser.AddParsedSubObject(@__ctrl6);

        #line 67 "..\..\..\..\Panels\Computer\Assistants\SetDetector\ConfigDetector.aspx"
    @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
    
        #line default
        #line hidden
        }
        
        /// <summary>
        /// Connects the page to its master page and content; nothing inside the content region is
        /// created here, it is only registered as a template.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlTree(global::ASP.panels_computer_assistants_setdetector_configdetector_aspx @__ctrl) {
            // ASP.NET accepts MasterPageFile only up to the PreInit stage, so it is set during
            // this early tree construction.
            @__ctrl.MasterPageFile = "~/MasterPages/Config.master";
            // InitializeCulture runs before the content template is registered. The resource
            // lookups in the builders happen only later, when that template is instantiated, so
            // they read CurrentCulture as it stands by then.
            this.InitializeCulture();
            // The name ContentPlaceHolder has to match a placeholder ID in Config.master; the
            // delegate is bound to this page, so every builder it reaches writes to this page's
            // fields.
            this.AddContentTemplate("ContentPlaceHolder", new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControlMainContent2)));
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // This trailing newline literal becomes a direct child of the page itself.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
        }
        
        /// <summary>
        /// Runs in a fixed order: base initialization, then the control tree, then the shared
        /// dependency list, and finally request validation.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            this.@__BuildControlTree(this);
            // Passes the shared object built in the constructor, so this depends on
            // __fileDependencies having been set there before any request reaches this point.
            this.AddWrappedFileDependencies(global::ASP.panels_computer_assistants_setdetector_configdetector_aspx.@__fileDependencies);
            // ValidateInput marks the request's form, query string and cookie collections, so
            // later reads of them during this request go through ASP.NET request validation.
            this.Request.ValidateInput();
        }
        
        /// <summary>
        /// Returns a fixed constant for this page type rather than computing one at run time.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public override int GetTypeHashCode() {
            return -1032166088;
        }
        
        /// <summary>
        /// Hands the request straight to the base Page implementation, which drives the page
        /// lifecycle and calls FrameworkInitialize along the way.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public override void ProcessRequest(System.Web.HttpContext context) {
            base.ProcessRequest(context);
        }
    }
}
