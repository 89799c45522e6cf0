namespace ASP {
    using System;
    using System.Globalization;
    using System.Web;
    using System.Web.Caching;
    using System.Web.DynamicData;
    using System.Web.Security;
    using System.Web.SessionState;
    using System.Web.UI;
    using System.Web.UI.HtmlControls;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;
    
    
    public class panels_computer_assistants_setmeteo_configmeteo_aspx : Panels_Computer_Assistants_SetMeteo_ConfigMeteo, System.Web.IHttpHandler {
        
        #line hidden
        private static bool @__initialized;
        
        private static object @__fileDependencies;
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public panels_computer_assistants_setmeteo_configmeteo_aspx() {
            ((global::System.Web.UI.TemplateControl)(this)).AppRelativeVirtualPath = "~/Panels/Computer/Assistants/SetMeteo/ConfigMeteo.aspx";
            if ((global::ASP.panels_computer_assistants_setmeteo_configmeteo_aspx.@__initialized == false)) {
                string[] dependencies = new string[78];
                dependencies[0] = "~/UserControls/Map/MapDirectorControl.ascx.cs";
                dependencies[1] = "~/UserControls/Config/ConfigRowControl.ascx";
                dependencies[2] = "~/UserControls/Config/DateTimeControl.ascx.cs";
                dependencies[3] = "~/UserControls/Config/ConfigTabShare.ascx";
                dependencies[4] = "~/UserControls/Config/ConfigTabVisualisationControl.ascx";
                dependencies[5] = "~/UserControls/Config/ConfigTabPrgControl.ascx.cs";
                dependencies[6] = "~/UserControls/Config/DateTimeControl.ascx";
                dependencies[7] = "~/UserControls/Map/MapMeteoControl.ascx.cs";
                dependencies[8] = "~/UserControls/Config/ConfigTabCommonControl.ascx";
                dependencies[9] = "~/UserControls/Config/ConfigRowAddressControl.ascx";
                dependencies[10] = "~/UserControls/MultiButtonControl.ascx";
                dependencies[11] = "~/UserControls/Config/IntegerControl.ascx";
                dependencies[12] = "~/UserControls/Map/MapSwitchControl.ascx.cs";
                dependencies[13] = "~/UserControls/Config/ConfigTabInterfaceControl.ascx";
                dependencies[14] = "~/Panels/Computer/Assistants/SetMeteo/ConfigMeteo.aspx";
                dependencies[15] = "~/MasterPages/Config.master";
                dependencies[16] = "~/UserControls/Map/MapControl.ascx";
                dependencies[17] = "~/UserControls/Config/ConfigSubRowControl.ascx";
                dependencies[18] = "~/Panels/Computer/Assistants/SetMeteo/MeteoTrigger.ascx";
                dependencies[19] = "~/UserControls/MultiButtonControl.ascx.cs";
                dependencies[20] = "~/UserControls/Config/ConfigTabShare.ascx.cs";
                dependencies[21] = "~/UserControls/Config/ConfigRowCustomPrgControl.ascx";
                dependencies[22] = "~/UserControls/Config/ConfigTabVisualisationControl.ascx.cs";
                dependencies[23] = "~/Panels/Computer/Assistants/SetMeteo/MeteoTriggers.ascx";
                dependencies[24] = "~/UserControls/Config/ConfigTabsControl.ascx.cs";
                dependencies[25] = "~/UserControls/Config/ConfigRowCustomParameterControl.ascx.cs";
                dependencies[26] = "~/UserControls/Button.ascx.cs";
                dependencies[27] = "~/UserControls/Config/ConfigTabCommonControl.ascx.cs";
                dependencies[28] = "~/UserControls/Config/ConfigRowCustomPrgsControl.ascx";
                dependencies[29] = "~/UserControls/BootstrapButton.ascx.cs";
                dependencies[30] = "~/UserControls/Config/FloatControl.ascx";
                dependencies[31] = "~/UserControls/Config/BoolControl.ascx.cs";
                dependencies[32] = "~/UserControls/IconSelecter.ascx";
                dependencies[33] = "~/UserControls/Config/ConfigTabControl.ascx.cs";
                dependencies[34] = "~/UserControls/IconSelecterPopUp.ascx";
                dependencies[35] = "~/Panels/Computer/Assistants/SetMeteo/MeteoTrigger.ascx.cs";
                dependencies[36] = "~/UserControls/IconSelecter.ascx.cs";
                dependencies[37] = "~/UserControls/Map/MapControl.ascx.cs";
                dependencies[38] = "~/UserControls/Config/ConfigTabsControl.ascx";
                dependencies[39] = "~/UserControls/Map/MapCelloControl.ascx";
                dependencies[40] = "~/UserControls/Config/ApplicationStartStopControl.ascx";
                dependencies[41] = "~/UserControls/Config/BoolControl.ascx";
                dependencies[42] = "~/UserControls/RoomAssign.ascx.cs";
                dependencies[43] = "~/UserControls/Config/ConfigTabPrgControl.ascx";
                dependencies[44] = "~/UserControls/Map/MapMeteoControl.ascx";
                dependencies[45] = "~/UserControls/Config/ConfigRowCustomPrgControl.ascx.cs";
                dependencies[46] = "~/UserControls/Config/ConfigSubRowControl.ascx.cs";
                dependencies[47] = "~/UserControls/Config/PrgEditControl.ascx";
                dependencies[48] = "~/UserControls/Button.ascx";
                dependencies[49] = "~/Panels/Computer/PopUps/PopUpDisplayReferences.ascx";
                dependencies[50] = "~/UserControls/Map/MapSwitchControl.ascx";
                dependencies[51] = "~/Panels/Computer/Assistants/SetMeteo/ConfigMeteo.aspx.cs";
                dependencies[52] = "~/MasterPages/Config.master.cs";
                dependencies[53] = "~/UserControls/Config/ConfigTabFunctionDescriptionControl.ascx";
                dependencies[54] = "~/UserControls/Config/IconChooserControl.ascx.cs";
                dependencies[55] = "~/UserControls/Config/ConfigTabFunctionDescriptionControl.ascx.cs";
                dependencies[56] = "~/UserControls/Config/ConfigTabInterfaceControl.ascx.cs";
                dependencies[57] = "~/UserControls/Map/MapSmallControl.ascx";
                dependencies[58] = "~/UserControls/Config/ConfigRowControl.ascx.cs";
                dependencies[59] = "~/UserControls/Config/PrgEditControl.ascx.cs";
                dependencies[60] = "~/UserControls/Config/ConfigRowCustomPrgsControl.ascx.cs";
                dependencies[61] = "~/UserControls/IconSelecterPopUp.ascx.cs";
                dependencies[62] = "~/UserControls/Map/MapStandardControl.ascx.cs";
                dependencies[63] = "~/UserControls/Config/FloatControl.ascx.cs";
                dependencies[64] = "~/UserControls/Config/ConfigRowCustomParameterControl.ascx";
                dependencies[65] = "~/UserControls/Map/MapSmallControl.ascx.cs";
                dependencies[66] = "~/UserControls/Map/MapCelloControl.ascx.cs";
                dependencies[67] = "~/UserControls/Config/ApplicationStartStopControl.ascx.cs";
                dependencies[68] = "~/Panels/Computer/PopUps/PopUpDisplayReferences.ascx.cs";
                dependencies[69] = "~/Panels/Computer/Assistants/SetMeteo/MeteoTriggers.ascx.cs";
                dependencies[70] = "~/UserControls/Config/IconChooserControl.ascx";
                dependencies[71] = "~/UserControls/Map/MapDirectorControl.ascx";
                dependencies[72] = "~/UserControls/Config/ConfigTabControl.ascx";
                dependencies[73] = "~/UserControls/Config/IntegerControl.ascx.cs";
                dependencies[74] = "~/UserControls/Config/ConfigRowAddressControl.ascx.cs";
                dependencies[75] = "~/UserControls/BootstrapButton.ascx";
                dependencies[76] = "~/UserControls/Map/MapStandardControl.ascx";
                dependencies[77] = "~/UserControls/RoomAssign.ascx";
                global::ASP.panels_computer_assistants_setmeteo_configmeteo_aspx.@__fileDependencies = this.GetWrappedFileDependencies(dependencies);
                global::ASP.panels_computer_assistants_setmeteo_configmeteo_aspx.@__initialized = true;
            }
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::ASP.usercontrols_config_configtabcommoncontrol_ascx __BuildControlConfigTabCommon() {
            global::ASP.usercontrols_config_configtabcommoncontrol_ascx @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configtabcommoncontrol_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_config_configtabcommoncontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configtabcommoncontrol_ascx();
            }
            base.ConfigTabCommon = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigTabCommon";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::System.Web.UI.WebControls.TextBox __BuildControlTextBoxValueDescription() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.TextBox)(@__activator.GetService(typeof(global::System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            }
            base.TextBoxValueDescription = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBoxValueDescription";
            return @__ctrl;
        }
        
        #line default
        #line hidden
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private void __BuildControl__control3(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            
            #line 39 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            
            #line default
            #line hidden
            
            #line 40 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            
            global::System.Web.UI.WebControls.TextBox @__ctrl1 = this.__BuildControlTextBoxValueDescription();
            @__parser.AddParsedSubObject(@__ctrl1);
            
            #line default
            #line hidden
            
            #line 40 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            
            #line default
            #line hidden
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowValueDescription() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            base.ConfigRowValueDescription = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control3));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowValueDescription";
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_METEO_TITLE"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_METEO_TITLE_DESC"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::System.Web.UI.WebControls.TextBox __BuildControlTextBoxUnit() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.TextBox)(@__activator.GetService(typeof(global::System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            }
            base.TextBoxUnit = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBoxUnit";
            
            #line 90 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Width = System.Web.UI.WebControls.Unit.Parse("80px", global::System.Globalization.CultureInfo.InvariantCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private void __BuildControl__control4(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            
            #line 91 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            
            #line default
            #line hidden
            
            #line 92 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            
            global::System.Web.UI.WebControls.TextBox @__ctrl1 = this.__BuildControlTextBoxUnit();
            @__parser.AddParsedSubObject(@__ctrl1);
            
            #line default
            #line hidden
            
            #line 92 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            
            #line default
            #line hidden
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowUnit() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            base.ConfigRowUnit = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control4));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowUnit";
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_VALUE_UNIT"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_METEO_UNIT_DESC"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control7() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            
            #line 111 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Value = "0";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control8() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            
            #line 112 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Value = "0.0";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control9() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            
            #line 113 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Value = "0.00";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control10() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            
            #line 114 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Value = "0.000";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control11() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            
            #line 115 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Value = "0.0000";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control12() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            
            #line 116 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Value = "00";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control13() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            
            #line 117 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Value = "00.0";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control14() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            
            #line 118 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Value = "00.00";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control15() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            
            #line 119 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Value = "00.000";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control16() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            
            #line 120 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Value = "000";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control17() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            
            #line 121 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Value = "000.0";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control18() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            
            #line 122 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Value = "000.00";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control19() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            
            #line 123 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Value = "000.000";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control20() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            
            #line 124 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Text = "#\'##0";
            
            #line default
            #line hidden
            
            #line 124 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Value = "#,##0";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control21() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            
            #line 125 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Text = "#\'##0.0";
            
            #line default
            #line hidden
            
            #line 125 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Value = "#,##0.0";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control22() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            
            #line 126 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Text = "#\'##0.00";
            
            #line default
            #line hidden
            
            #line 126 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Value = "#,##0.00";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control23() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            
            #line 127 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Text = "#\'##0.000";
            
            #line default
            #line hidden
            
            #line 127 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Value = "#,##0.000";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control24() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            
            #line 128 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Value = "";
            
            #line default
            #line hidden
            
            #line 128 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_CHOICE_NO_FORMAT"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private void __BuildControl__control6(System.Web.UI.WebControls.ListItemCollection @__ctrl) {
            
            #line 110 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
      
            global::System.Web.UI.WebControls.ListItem @__ctrl1 = this.__BuildControl__control7();
            @__ctrl.Add(@__ctrl1);
            
            #line default
            #line hidden
            
            #line 112 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
      global::System.Web.UI.WebControls.ListItem @__ctrl2 = this.__BuildControl__control8();
            @__ctrl.Add(@__ctrl2);
            
            #line default
            #line hidden
            
            #line 113 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
      global::System.Web.UI.WebControls.ListItem @__ctrl3 = this.__BuildControl__control9();
            @__ctrl.Add(@__ctrl3);
            
            #line default
            #line hidden
            
            #line 114 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
      global::System.Web.UI.WebControls.ListItem @__ctrl4 = this.__BuildControl__control10();
            @__ctrl.Add(@__ctrl4);
            
            #line default
            #line hidden
            
            #line 115 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
      global::System.Web.UI.WebControls.ListItem @__ctrl5 = this.__BuildControl__control11();
            @__ctrl.Add(@__ctrl5);
            
            #line default
            #line hidden
            
            #line 116 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
      global::System.Web.UI.WebControls.ListItem @__ctrl6 = this.__BuildControl__control12();
            @__ctrl.Add(@__ctrl6);
            
            #line default
            #line hidden
            
            #line 117 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
      global::System.Web.UI.WebControls.ListItem @__ctrl7 = this.__BuildControl__control13();
            @__ctrl.Add(@__ctrl7);
            
            #line default
            #line hidden
            
            #line 118 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
      global::System.Web.UI.WebControls.ListItem @__ctrl8 = this.__BuildControl__control14();
            @__ctrl.Add(@__ctrl8);
            
            #line default
            #line hidden
            
            #line 119 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
      global::System.Web.UI.WebControls.ListItem @__ctrl9 = this.__BuildControl__control15();
            @__ctrl.Add(@__ctrl9);
            
            #line default
            #line hidden
            
            #line 120 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
      global::System.Web.UI.WebControls.ListItem @__ctrl10 = this.__BuildControl__control16();
            @__ctrl.Add(@__ctrl10);
            
            #line default
            #line hidden
            
            #line 121 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
      global::System.Web.UI.WebControls.ListItem @__ctrl11 = this.__BuildControl__control17();
            @__ctrl.Add(@__ctrl11);
            
            #line default
            #line hidden
            
            #line 122 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
      global::System.Web.UI.WebControls.ListItem @__ctrl12 = this.__BuildControl__control18();
            @__ctrl.Add(@__ctrl12);
            
            #line default
            #line hidden
            
            #line 123 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
      global::System.Web.UI.WebControls.ListItem @__ctrl13 = this.__BuildControl__control19();
            @__ctrl.Add(@__ctrl13);
            
            #line default
            #line hidden
            
            #line 124 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
      global::System.Web.UI.WebControls.ListItem @__ctrl14 = this.__BuildControl__control20();
            @__ctrl.Add(@__ctrl14);
            
            #line default
            #line hidden
            
            #line 125 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
      global::System.Web.UI.WebControls.ListItem @__ctrl15 = this.__BuildControl__control21();
            @__ctrl.Add(@__ctrl15);
            
            #line default
            #line hidden
            
            #line 126 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
      global::System.Web.UI.WebControls.ListItem @__ctrl16 = this.__BuildControl__control22();
            @__ctrl.Add(@__ctrl16);
            
            #line default
            #line hidden
            
            #line 127 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
      global::System.Web.UI.WebControls.ListItem @__ctrl17 = this.__BuildControl__control23();
            @__ctrl.Add(@__ctrl17);
            
            #line default
            #line hidden
            
            #line 128 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
      global::System.Web.UI.WebControls.ListItem @__ctrl18 = this.__BuildControl__control24();
            @__ctrl.Add(@__ctrl18);
            
            #line default
            #line hidden
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxValueFormat() {
            global::System.Web.UI.WebControls.ListBox @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.ListBox)(@__activator.GetService(typeof(global::System.Web.UI.WebControls.ListBox))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            }
            base.ListBoxValueFormat = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "ListBoxValueFormat";
            
            #line 108 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Width = System.Web.UI.WebControls.Unit.Parse("130px", global::System.Globalization.CultureInfo.InvariantCulture);
            
            #line default
            #line hidden
            
            #line 108 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Rows = 1;
            
            #line default
            #line hidden
            
            #line 108 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            
            #line default
            #line hidden
            
            #line 109 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
      this.__BuildControl__control6(@__ctrl.Items);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private void __BuildControl__control5(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            
            #line 106 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            
            #line default
            #line hidden
            
            #line 108 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            
            global::System.Web.UI.WebControls.ListBox @__ctrl1 = this.__BuildControlListBoxValueFormat();
            @__parser.AddParsedSubObject(@__ctrl1);
            
            #line default
            #line hidden
            
            #line 128 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            
            #line default
            #line hidden
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowValueFormat() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            base.ConfigRowValueFormat = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control5));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowValueFormat";
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_NUMBER_FORMAT"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_METEO_NUMBER_FORMAT_DESC"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::System.Web.UI.WebControls.TextBox __BuildControlTextBoxValueType() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.TextBox)(@__activator.GetService(typeof(global::System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            }
            base.TextBoxValueType = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBoxValueType";
            
            #line 147 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Width = System.Web.UI.WebControls.Unit.Parse("100px", global::System.Globalization.CultureInfo.InvariantCulture);
            
            #line default
            #line hidden
            
            #line 147 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.ReadOnly = true;
            
            #line default
            #line hidden
            
            #line 147 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Attributes["style"] = "background-repeat: repeat; background-image: url(\'/Visi2/_Library/MkElement.aspx?T" +
                "ype=BoxBlur&W=10&H=10&Color=666666&Opal=50\');";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control27() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            
            #line 153 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Value = "Temp";
            
            #line default
            #line hidden
            
            #line 153 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_CHOICE_TEMP"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control28() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            
            #line 155 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Value = "Hum";
            
            #line default
            #line hidden
            
            #line 155 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_METEO_VALUE_TYPE_CHOICE_HUMIDITY"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control29() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            
            #line 156 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Value = "Lum";
            
            #line default
            #line hidden
            
            #line 156 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_METEO_VALUE_TYPE_CHOICE_LUMOSITY"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control30() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            
            #line 157 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Value = "Speed";
            
            #line default
            #line hidden
            
            #line 157 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_METEO_VALUE_TYPE_CHOICE_SPEED"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control31() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            
            #line 158 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Value = "Dir";
            
            #line default
            #line hidden
            
            #line 158 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_METEO_VALUE_TYPE_CHOICE_DIRECTION"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control32() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            
            #line 159 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Value = "Bar";
            
            #line default
            #line hidden
            
            #line 159 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_METEO_VALUE_TYPE_CHOICE_PRESSURE"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control33() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            
            #line 160 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Value = "Uv";
            
            #line default
            #line hidden
            
            #line 160 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_METEO_VALUE_TYPE_CHOICE_UV"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control34() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            
            #line 161 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Value = "Volt";
            
            #line default
            #line hidden
            
            #line 161 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_METEO_VALUE_TYPE_CHOICE_VOLT"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control35() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            
            #line 162 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Value = "SetPoint";
            
            #line default
            #line hidden
            
            #line 162 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_METEO_VALUE_TYPE_CHOICE_SETPOINT"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control36() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            
            #line 163 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Value = "H";
            
            #line default
            #line hidden
            
            #line 163 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_METEO_VALUE_TYPE_CHOICE_H"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control37() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            
            #line 164 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Value = "Rain";
            
            #line default
            #line hidden
            
            #line 164 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_METEO_VALUE_TYPE_CHOICE_RAIN"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control38() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            
            #line 165 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Value = "Power";
            
            #line default
            #line hidden
            
            #line 165 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_METEO_VALUE_TYPE_CHOICE_POWER"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private void __BuildControl__control26(System.Web.UI.WebControls.ListItemCollection @__ctrl) {
            
            #line 152 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
      
            global::System.Web.UI.WebControls.ListItem @__ctrl1 = this.__BuildControl__control27();
            @__ctrl.Add(@__ctrl1);
            
            #line default
            #line hidden
            
            #line 154 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
      global::System.Web.UI.WebControls.ListItem @__ctrl2 = this.__BuildControl__control28();
            @__ctrl.Add(@__ctrl2);
            
            #line default
            #line hidden
            
            #line 155 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
      global::System.Web.UI.WebControls.ListItem @__ctrl3 = this.__BuildControl__control29();
            @__ctrl.Add(@__ctrl3);
            
            #line default
            #line hidden
            
            #line 156 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
      global::System.Web.UI.WebControls.ListItem @__ctrl4 = this.__BuildControl__control30();
            @__ctrl.Add(@__ctrl4);
            
            #line default
            #line hidden
            
            #line 157 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
      global::System.Web.UI.WebControls.ListItem @__ctrl5 = this.__BuildControl__control31();
            @__ctrl.Add(@__ctrl5);
            
            #line default
            #line hidden
            
            #line 158 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
      global::System.Web.UI.WebControls.ListItem @__ctrl6 = this.__BuildControl__control32();
            @__ctrl.Add(@__ctrl6);
            
            #line default
            #line hidden
            
            #line 159 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
      global::System.Web.UI.WebControls.ListItem @__ctrl7 = this.__BuildControl__control33();
            @__ctrl.Add(@__ctrl7);
            
            #line default
            #line hidden
            
            #line 160 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
      global::System.Web.UI.WebControls.ListItem @__ctrl8 = this.__BuildControl__control34();
            @__ctrl.Add(@__ctrl8);
            
            #line default
            #line hidden
            
            #line 161 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
      global::System.Web.UI.WebControls.ListItem @__ctrl9 = this.__BuildControl__control35();
            @__ctrl.Add(@__ctrl9);
            
            #line default
            #line hidden
            
            #line 162 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
      global::System.Web.UI.WebControls.ListItem @__ctrl10 = this.__BuildControl__control36();
            @__ctrl.Add(@__ctrl10);
            
            #line default
            #line hidden
            
            #line 163 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
      global::System.Web.UI.WebControls.ListItem @__ctrl11 = this.__BuildControl__control37();
            @__ctrl.Add(@__ctrl11);
            
            #line default
            #line hidden
            
            #line 164 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
      global::System.Web.UI.WebControls.ListItem @__ctrl12 = this.__BuildControl__control38();
            @__ctrl.Add(@__ctrl12);
            
            #line default
            #line hidden
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxValueType() {
            global::System.Web.UI.WebControls.ListBox @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.ListBox)(@__activator.GetService(typeof(global::System.Web.UI.WebControls.ListBox))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            }
            base.ListBoxValueType = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "ListBoxValueType";
            
            #line 150 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Width = System.Web.UI.WebControls.Unit.Parse("100px", global::System.Globalization.CultureInfo.InvariantCulture);
            
            #line default
            #line hidden
            
            #line 150 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Rows = 1;
            
            #line default
            #line hidden
            
            #line 150 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            
            #line default
            #line hidden
            
            #line 150 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Visible = false;
            
            #line default
            #line hidden
            
            #line 151 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
      this.__BuildControl__control26(@__ctrl.Items);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::ASP.usercontrols_button_ascx __BuildControlButtonEditValueType() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            base.ButtonEditValueType = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonEditValueType";
            
            #line 168 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Width = 100;
            
            #line default
            #line hidden
            
            #line 168 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Height = 40;
            
            #line default
            #line hidden
            
            #line 168 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "BUTTON_CHANGE"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            
            #line 169 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Click += new System.EventHandler(this.ButtonEditValueTypeClicked);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line default
        #line hidden
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private void __BuildControl__control25(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            
            #line 144 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                <div>\r\n                    <div style=\"float: left\">\r\n                  " +
                        "      "));
            
            #line default
            #line hidden
            
            #line 147 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            
            global::System.Web.UI.WebControls.TextBox @__ctrl1 = this.__BuildControlTextBoxValueType();
            @__parser.AddParsedSubObject(@__ctrl1);
            
            #line default
            #line hidden
            
            #line 148 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            
            #line default
            #line hidden
            
            #line 150 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            
            global::System.Web.UI.WebControls.ListBox @__ctrl3 = this.__BuildControlListBoxValueType();
            @__parser.AddParsedSubObject(@__ctrl3);
            
            #line default
            #line hidden
            
            #line 170 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    </div>\r\n                    <div style=\"float: right" +
                        "\">\r\n                        "));
            
            #line default
            #line hidden
            
            #line 172 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            
            UserControls_Button @__ctrl4 = this.__BuildControlButtonEditValueType();
            @__parser.AddParsedSubObject(@__ctrl4);
            
            #line default
            #line hidden
            
            #line 173 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    </div>\r\n                </div>\r\n            "));
            
            #line default
            #line hidden
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowValueType() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            base.ConfigRowValueType = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control25));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowValueType";
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_METEO_UNIT_TYPE"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_METEO_UNIT_TYPE_DESC"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::ASP.usercontrols_config_floatcontrol_ascx __BuildControlFloatMinValue() {
            global::ASP.usercontrols_config_floatcontrol_ascx @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_floatcontrol_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_config_floatcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_floatcontrol_ascx();
            }
            base.FloatMinValue = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "FloatMinValue";
            
            #line 193 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.DefaultValue = 0F;
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private void __BuildControl__control40(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            
            #line 191 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            
            #line default
            #line hidden
            
            #line 193 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            
            global::ASP.usercontrols_config_floatcontrol_ascx @__ctrl1 = this.__BuildControlFloatMinValue();
            @__parser.AddParsedSubObject(@__ctrl1);
            
            #line default
            #line hidden
            
            #line 194 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            
            #line default
            #line hidden
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::ASP.usercontrols_config_configsubrowcontrol_ascx __BuildControlConfigSubRowMinValue() {
            global::ASP.usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configsubrowcontrol_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configsubrowcontrol_ascx();
            }
            base.ConfigSubRowMinValue = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control40));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigSubRowMinValue";
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_MIN_VALUE"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_METEO_MIN_VALUE_DESC"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::ASP.usercontrols_config_floatcontrol_ascx __BuildControlFloatMaxValue() {
            global::ASP.usercontrols_config_floatcontrol_ascx @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_floatcontrol_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_config_floatcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_floatcontrol_ascx();
            }
            base.FloatMaxValue = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "FloatMaxValue";
            
            #line 201 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.DefaultValue = 255F;
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private void __BuildControl__control41(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            
            #line 199 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            
            #line default
            #line hidden
            
            #line 201 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            
            global::ASP.usercontrols_config_floatcontrol_ascx @__ctrl1 = this.__BuildControlFloatMaxValue();
            @__parser.AddParsedSubObject(@__ctrl1);
            
            #line default
            #line hidden
            
            #line 202 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            
            #line default
            #line hidden
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::ASP.usercontrols_config_configsubrowcontrol_ascx __BuildControlConfigSubRowMaxValue() {
            global::ASP.usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configsubrowcontrol_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configsubrowcontrol_ascx();
            }
            base.ConfigSubRowMaxValue = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control41));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigSubRowMaxValue";
            
            #line 199 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.IsLastSubRow = false;
            
            #line default
            #line hidden
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_MAX_VALUE"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_METEO_MAX_VALUE_DESC"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::ASP.usercontrols_config_boolcontrol_ascx __BuildControlboolSetAutoMinMax() {
            global::ASP.usercontrols_config_boolcontrol_ascx @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_boolcontrol_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_config_boolcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_boolcontrol_ascx();
            }
            base.boolSetAutoMinMax = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "boolSetAutoMinMax";
            
            #line 209 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.BoolValue = true;
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private void __BuildControl__control42(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            
            #line 207 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            
            #line default
            #line hidden
            
            #line 209 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            
            global::ASP.usercontrols_config_boolcontrol_ascx @__ctrl1 = this.__BuildControlboolSetAutoMinMax();
            @__parser.AddParsedSubObject(@__ctrl1);
            
            #line default
            #line hidden
            
            #line 210 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            
            #line default
            #line hidden
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::ASP.usercontrols_config_configsubrowcontrol_ascx __BuildControlConfigSubRowAutoMinMax() {
            global::ASP.usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configsubrowcontrol_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configsubrowcontrol_ascx();
            }
            base.ConfigSubRowAutoMinMax = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control42));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigSubRowAutoMinMax";
            
            #line 207 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.IsLastSubRow = true;
            
            #line default
            #line hidden
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_METEO_DISPLAY_AUTOMATIC_VALUES_TITLE"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_METEO_DISPLAY_AUTOMATIC_VALUES_DESC"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private void __BuildControl__control39(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            
            #line 189 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            
            #line default
            #line hidden
            
            #line 191 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            
            global::ASP.usercontrols_config_configsubrowcontrol_ascx @__ctrl1 = this.__BuildControlConfigSubRowMinValue();
            @__parser.AddParsedSubObject(@__ctrl1);
            
            #line default
            #line hidden
            
            #line 195 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            
            #line default
            #line hidden
            
            #line 199 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            
            global::ASP.usercontrols_config_configsubrowcontrol_ascx @__ctrl3 = this.__BuildControlConfigSubRowMaxValue();
            @__parser.AddParsedSubObject(@__ctrl3);
            
            #line default
            #line hidden
            
            #line 203 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            
            #line default
            #line hidden
            
            #line 207 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            
            global::ASP.usercontrols_config_configsubrowcontrol_ascx @__ctrl5 = this.__BuildControlConfigSubRowAutoMinMax();
            @__parser.AddParsedSubObject(@__ctrl5);
            
            #line default
            #line hidden
            
            #line 211 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            
            #line default
            #line hidden
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowMinMaxValue() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            base.ConfigRowMinMaxValue = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control39));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowMinMaxValue";
            
            #line 213 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Subtitle = "";
            
            #line default
            #line hidden
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_METEO_THRESHOLD_VALUE"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::System.Web.UI.WebControls.Literal __BuildControl__control44() {
            global::System.Web.UI.WebControls.Literal @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Literal)(@__activator.GetService(typeof(global::System.Web.UI.WebControls.Literal))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Literal();
            }
            @__ctrl.TemplateControl = this;
            
            #line 221 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_METEO_DATA_STORAGE_FORMAT_V10_DESC"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::ASP.usercontrols_button_ascx __BuildControlButtonUpdateHistoryVersion() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            base.ButtonUpdateHistoryVersion = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonUpdateHistoryVersion";
            
            #line 225 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Text = "Speicherformat aktualisieren";
            
            #line default
            #line hidden
            
            #line 226 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Width = 250;
            
            #line default
            #line hidden
            
            #line 227 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Click += new System.EventHandler(this.ButtonUpdateHistoryVersion_OnClick);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line default
        #line hidden
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private void __BuildControl__control43(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            
            #line 218 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                <div>\r\n                    <div style=\"float: left\">\r\n                  " +
                        "      "));
            
            #line default
            #line hidden
            
            #line 221 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            
            global::System.Web.UI.WebControls.Literal @__ctrl1 = this.__BuildControl__control44();
            @__parser.AddParsedSubObject(@__ctrl1);
            
            #line default
            #line hidden
            
            #line 222 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    </div>\r\n                    <div style=\"float: right" +
                        "\">\r\n                        "));
            
            #line default
            #line hidden
            
            #line 224 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            
            UserControls_Button @__ctrl3 = this.__BuildControlButtonUpdateHistoryVersion();
            @__parser.AddParsedSubObject(@__ctrl3);
            
            #line default
            #line hidden
            
            #line 228 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    </div>\r\n                </div>\r\n            "));
            
            #line default
            #line hidden
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowUpgradeToHistoryV10() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            base.ConfigRowUpgradeToHistoryV10 = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control43));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowUpgradeToHistoryV10";
            
            #line 231 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Subtitle = "";
            
            #line default
            #line hidden
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_METEO_DATA_STORAGE_FORMAT"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::ASP.usercontrols_multibuttoncontrol_ascx __BuildControlMultiButtonDisplayValue() {
            global::ASP.usercontrols_multibuttoncontrol_ascx @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_multibuttoncontrol_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_multibuttoncontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_multibuttoncontrol_ascx();
            }
            base.MultiButtonDisplayValue = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "MultiButtonDisplayValue";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::System.Web.UI.WebControls.Panel __BuildControl__control46() {
            global::System.Web.UI.WebControls.Panel @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Panel)(@__activator.GetService(typeof(global::System.Web.UI.WebControls.Panel))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Panel();
            }
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.CssClass = "inline-center text-center";
            
            #line 247 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Width = System.Web.UI.WebControls.Unit.Parse("100%", global::System.Globalization.CultureInfo.InvariantCulture);
            
            #line default
            #line hidden
            
            #line 247 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Height = System.Web.UI.WebControls.Unit.Parse("50px", global::System.Globalization.CultureInfo.InvariantCulture);
            
            #line default
            #line hidden
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            
            #line 245 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    <div class=\"col-12\" style=\"margin-left: 23px;\">\r\n        " +
                        "                "));
            
            #line default
            #line hidden
            
            #line 247 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            
            global::ASP.usercontrols_multibuttoncontrol_ascx @__ctrl1 = this.__BuildControlMultiButtonDisplayValue();
            @__parser.AddParsedSubObject(@__ctrl1);
            
            #line default
            #line hidden
            
            #line 248 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    </div>\r\n                "));
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private void __BuildControl__control45(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            
            #line 243 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            
            #line default
            #line hidden
            
            #line 245 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            
            global::System.Web.UI.WebControls.Panel @__ctrl1 = this.__BuildControl__control46();
            @__parser.AddParsedSubObject(@__ctrl1);
            
            #line default
            #line hidden
            
            #line 249 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            
            #line default
            #line hidden
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowDisplayData() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            base.ConfigRowDisplayData = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control45));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowDisplayData";
            
            #line 251 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Subtitle = "";
            
            #line default
            #line hidden
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_METEO_DISPLAY_DATA"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::System.Web.UI.WebControls.Label __BuildControl__control49() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(@__activator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            
            #line 258 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "SLOW"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::System.Web.UI.WebControls.Label __BuildControl__control50() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(@__activator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            
            #line 262 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "Medium"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::System.Web.UI.WebControls.Label __BuildControl__control51() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(@__activator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            
            #line 267 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "Fast"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::ASP.usercontrols_multibuttoncontrol_ascx __BuildControlMultiButton() {
            global::ASP.usercontrols_multibuttoncontrol_ascx @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_multibuttoncontrol_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_multibuttoncontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_multibuttoncontrol_ascx();
            }
            base.MultiButton = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "MultiButton";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::System.Web.UI.WebControls.Panel __BuildControl__control48() {
            global::System.Web.UI.WebControls.Panel @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Panel)(@__activator.GetService(typeof(global::System.Web.UI.WebControls.Panel))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Panel();
            }
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.CssClass = "inline-center text-center";
            
            #line 284 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Width = System.Web.UI.WebControls.Unit.Parse("100%", global::System.Globalization.CultureInfo.InvariantCulture);
            
            #line default
            #line hidden
            
            #line 284 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Height = System.Web.UI.WebControls.Unit.Parse("80px", global::System.Globalization.CultureInfo.InvariantCulture);
            
            #line default
            #line hidden
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            
            #line 257 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    <div class=\"col-4 text-left\">\r\n                      " +
                        "  <div class=\"tmi-adjustement\"></div>\r\n                        "));
            
            #line default
            #line hidden
            
            #line 258 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            
            global::System.Web.UI.WebControls.Label @__ctrl1 = this.__BuildControl__control49();
            @__parser.AddParsedSubObject(@__ctrl1);
            
            #line default
            #line hidden
            
            #line 259 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    </div>\r\n                    <div class=\"col-3\">\r\n    " +
                        "                    <div class=\"tmi-chart\"></div>\r\n                        "));
            
            #line default
            #line hidden
            
            #line 262 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            
            global::System.Web.UI.WebControls.Label @__ctrl3 = this.__BuildControl__control50();
            @__parser.AddParsedSubObject(@__ctrl3);
            
            #line default
            #line hidden
            
            #line 263 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    </div>\r\n                    <div class=\"col-3 text-ri" +
                        "ght\">\r\n                        <div class=\"tmi-measurements\"></div>\r\n       " +
                        "                 "));
            
            #line default
            #line hidden
            
            #line 267 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            
            global::System.Web.UI.WebControls.Label @__ctrl5 = this.__BuildControl__control51();
            @__parser.AddParsedSubObject(@__ctrl5);
            
            #line default
            #line hidden
            
            #line 268 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    </div>\r\n                    <div class=\"col-12\" sty" +
                        "le=\"margin-left: 23px;\">\r\n                        "));
            
            #line default
            #line hidden
            
            #line 270 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            
            global::ASP.usercontrols_multibuttoncontrol_ascx @__ctrl7 = this.__BuildControlMultiButton();
            @__parser.AddParsedSubObject(@__ctrl7);
            
            #line default
            #line hidden
            
            #line 271 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    </div>\r\n                "));
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line default
        #line hidden
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private void __BuildControl__control47(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            
            #line 255 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            
            #line default
            #line hidden
            
            #line 257 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            
            global::System.Web.UI.WebControls.Panel @__ctrl1 = this.__BuildControl__control48();
            @__parser.AddParsedSubObject(@__ctrl1);
            
            #line default
            #line hidden
            
            #line 274 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            
            #line default
            #line hidden
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowDataFilter() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            base.ConfigRowDataFilter = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control47));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowDataFilter";
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "DATA_RESOLUTION"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_METEO_DATA_FILTER_DESC"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::ASP.usercontrols_config_floatcontrol_ascx __BuildControlFloatDiagrInterval() {
            global::ASP.usercontrols_config_floatcontrol_ascx @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_floatcontrol_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_config_floatcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_floatcontrol_ascx();
            }
            base.FloatDiagrInterval = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "FloatDiagrInterval";
            
            #line 279 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.DefaultValue = 15F;
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private void __BuildControl__control53(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            
            #line 277 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            
            #line default
            #line hidden
            
            #line 279 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            
            global::ASP.usercontrols_config_floatcontrol_ascx @__ctrl1 = this.__BuildControlFloatDiagrInterval();
            @__parser.AddParsedSubObject(@__ctrl1);
            
            #line default
            #line hidden
            
            #line 280 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            
            #line default
            #line hidden
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx __BuildControl__control52() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control53));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_METEO_DISPLAY_UPDATE_INTERVAL"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_METEO_DISPLAY_UPDATE_INTERVAL_DESC"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::ASP.usercontrols_config_prgeditcontrol_ascx __BuildControlPrgAdjustRule() {
            global::ASP.usercontrols_config_prgeditcontrol_ascx @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_prgeditcontrol_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_config_prgeditcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_prgeditcontrol_ascx();
            }
            base.PrgAdjustRule = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "PrgAdjustRule";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private void __BuildControl__control55(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            
            #line 288 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            
            #line default
            #line hidden
            
            #line 289 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            
            global::ASP.usercontrols_config_prgeditcontrol_ascx @__ctrl1 = this.__BuildControlPrgAdjustRule();
            @__parser.AddParsedSubObject(@__ctrl1);
            
            #line default
            #line hidden
            
            #line 290 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            
            #line default
            #line hidden
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx __BuildControl__control54() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control55));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_METEO_CORRECTION_RULE"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_METEO_CORRECTION_RULE_DESC"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::ASP.usercontrols_config_floatcontrol_ascx __BuildControlFloatCorrectionFactor() {
            global::ASP.usercontrols_config_floatcontrol_ascx @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_floatcontrol_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_config_floatcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_floatcontrol_ascx();
            }
            base.FloatCorrectionFactor = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "FloatCorrectionFactor";
            
            #line 300 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.DefaultValue = 1F;
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private void __BuildControl__control56(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            
            #line 298 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            
            #line default
            #line hidden
            
            #line 300 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            
            global::ASP.usercontrols_config_floatcontrol_ascx @__ctrl1 = this.__BuildControlFloatCorrectionFactor();
            @__parser.AddParsedSubObject(@__ctrl1);
            
            #line default
            #line hidden
            
            #line 301 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            
            #line default
            #line hidden
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowCorrectionFactor() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            base.ConfigRowCorrectionFactor = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control56));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowCorrectionFactor";
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_METEO_CORRECTION_FACTOR"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_METEO_CORRECTION_FACTOR_DESC"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::ASP.usercontrols_config_floatcontrol_ascx __BuildControlFloatCorrectionOffset() {
            global::ASP.usercontrols_config_floatcontrol_ascx @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_floatcontrol_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_config_floatcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_floatcontrol_ascx();
            }
            base.FloatCorrectionOffset = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "FloatCorrectionOffset";
            
            #line 309 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.DefaultValue = 0F;
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private void __BuildControl__control57(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            
            #line 307 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            
            #line default
            #line hidden
            
            #line 309 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            
            global::ASP.usercontrols_config_floatcontrol_ascx @__ctrl1 = this.__BuildControlFloatCorrectionOffset();
            @__parser.AddParsedSubObject(@__ctrl1);
            
            #line default
            #line hidden
            
            #line 310 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            
            #line default
            #line hidden
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowCorrectionOffset() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            base.ConfigRowCorrectionOffset = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control57));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowCorrectionOffset";
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_METEO_CORRECTION_OFFSET"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_METEO_CORRECTION_OFFSET_DESC"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control60() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            
            #line 322 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Value = "1";
            
            #line default
            #line hidden
            
            #line 322 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_CHOICE_ON_OFF"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control61() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            
            #line 323 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Value = "2";
            
            #line default
            #line hidden
            
            #line 323 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_CHOICE_ON_OFF_DIMX"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control62() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            
            #line 324 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Value = "3";
            
            #line default
            #line hidden
            
            #line 324 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "DAY"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control63() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            
            #line 325 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Value = "4";
            
            #line default
            #line hidden
            
            #line 325 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_CHOICE_DATE"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control64() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            
            #line 326 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Value = "5";
            
            #line default
            #line hidden
            
            #line 326 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_CHOICE_2BYTE_FLOAT"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control65() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            
            #line 327 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Value = "6";
            
            #line default
            #line hidden
            
            #line 327 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_METEO_CHOICE_PERCENTAGE"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control66() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            
            #line 328 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Value = "7";
            
            #line default
            #line hidden
            
            #line 328 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_METEO_CHOICE_UP_DOWN"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control67() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            
            #line 329 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Value = "8";
            
            #line default
            #line hidden
            
            #line 329 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_CHOICE_ON_OFF_DISABLED_ENABLED"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control68() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            
            #line 330 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Value = "9";
            
            #line default
            #line hidden
            
            #line 330 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_CHOICE_4BYTE_FLOAT"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control69() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            
            #line 331 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Value = "10";
            
            #line default
            #line hidden
            
            #line 331 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_METEO_CHOICE_2BYTE_NUMBER"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control70() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            
            #line 332 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Value = "11";
            
            #line default
            #line hidden
            
            #line 332 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_METEO_CHOICE_4BYTE_NUMBER"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control71() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            
            #line 333 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Value = "13";
            
            #line default
            #line hidden
            
            #line 333 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_CHOICE_SYMBOL"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control72() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            
            #line 334 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Value = "14";
            
            #line default
            #line hidden
            
            #line 334 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_METEO_CHOICE_1BYTE_NUMBER"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control73() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            
            #line 335 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Value = "15";
            
            #line default
            #line hidden
            
            #line 335 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_CHOICE_TEXT"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private void __BuildControl__control59(System.Web.UI.WebControls.ListItemCollection @__ctrl) {
            
            #line 321 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
      
            global::System.Web.UI.WebControls.ListItem @__ctrl1 = this.__BuildControl__control60();
            @__ctrl.Add(@__ctrl1);
            
            #line default
            #line hidden
            
            #line 323 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
      global::System.Web.UI.WebControls.ListItem @__ctrl2 = this.__BuildControl__control61();
            @__ctrl.Add(@__ctrl2);
            
            #line default
            #line hidden
            
            #line 324 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
      global::System.Web.UI.WebControls.ListItem @__ctrl3 = this.__BuildControl__control62();
            @__ctrl.Add(@__ctrl3);
            
            #line default
            #line hidden
            
            #line 325 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
      global::System.Web.UI.WebControls.ListItem @__ctrl4 = this.__BuildControl__control63();
            @__ctrl.Add(@__ctrl4);
            
            #line default
            #line hidden
            
            #line 326 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
      global::System.Web.UI.WebControls.ListItem @__ctrl5 = this.__BuildControl__control64();
            @__ctrl.Add(@__ctrl5);
            
            #line default
            #line hidden
            
            #line 327 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
      global::System.Web.UI.WebControls.ListItem @__ctrl6 = this.__BuildControl__control65();
            @__ctrl.Add(@__ctrl6);
            
            #line default
            #line hidden
            
            #line 328 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
      global::System.Web.UI.WebControls.ListItem @__ctrl7 = this.__BuildControl__control66();
            @__ctrl.Add(@__ctrl7);
            
            #line default
            #line hidden
            
            #line 329 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
      global::System.Web.UI.WebControls.ListItem @__ctrl8 = this.__BuildControl__control67();
            @__ctrl.Add(@__ctrl8);
            
            #line default
            #line hidden
            
            #line 330 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
      global::System.Web.UI.WebControls.ListItem @__ctrl9 = this.__BuildControl__control68();
            @__ctrl.Add(@__ctrl9);
            
            #line default
            #line hidden
            
            #line 331 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
      global::System.Web.UI.WebControls.ListItem @__ctrl10 = this.__BuildControl__control69();
            @__ctrl.Add(@__ctrl10);
            
            #line default
            #line hidden
            
            #line 332 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
      global::System.Web.UI.WebControls.ListItem @__ctrl11 = this.__BuildControl__control70();
            @__ctrl.Add(@__ctrl11);
            
            #line default
            #line hidden
            
            #line 333 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
      global::System.Web.UI.WebControls.ListItem @__ctrl12 = this.__BuildControl__control71();
            @__ctrl.Add(@__ctrl12);
            
            #line default
            #line hidden
            
            #line 334 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
      global::System.Web.UI.WebControls.ListItem @__ctrl13 = this.__BuildControl__control72();
            @__ctrl.Add(@__ctrl13);
            
            #line default
            #line hidden
            
            #line 335 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
      global::System.Web.UI.WebControls.ListItem @__ctrl14 = this.__BuildControl__control73();
            @__ctrl.Add(@__ctrl14);
            
            #line default
            #line hidden
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxEISDataType() {
            global::System.Web.UI.WebControls.ListBox @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.ListBox)(@__activator.GetService(typeof(global::System.Web.UI.WebControls.ListBox))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            }
            base.ListBoxEISDataType = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "ListBoxEISDataType";
            
            #line 318 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Width = System.Web.UI.WebControls.Unit.Parse("300px", global::System.Globalization.CultureInfo.InvariantCulture);
            
            #line default
            #line hidden
            
            #line 318 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Rows = 1;
            
            #line default
            #line hidden
            
            #line 318 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            
            #line default
            #line hidden
            
            #line 319 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            this.__BuildControl__control59(@__ctrl.Items);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private void __BuildControl__control58(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            
            #line 316 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            
            #line default
            #line hidden
            
            #line 318 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            
            global::System.Web.UI.WebControls.ListBox @__ctrl1 = this.__BuildControlListBoxEISDataType();
            @__parser.AddParsedSubObject(@__ctrl1);
            
            #line default
            #line hidden
            
            #line 336 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            
            #line default
            #line hidden
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowEISDataType() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            base.ConfigRowEISDataType = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control58));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowEISDataType";
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_METEO_DATA_TYPE"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_DATA_TYPE_DESC"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::ASP.usercontrols_config_integercontrol_ascx __BuildControlIntegerReceptionTimeoutTimeInSec() {
            global::ASP.usercontrols_config_integercontrol_ascx @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_integercontrol_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_config_integercontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_integercontrol_ascx();
            }
            base.IntegerReceptionTimeoutTimeInSec = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "IntegerReceptionTimeoutTimeInSec";
            
            #line 345 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.DefaultValue = 0;
            
            #line default
            #line hidden
            
            #line 345 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Unit = "s";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private void __BuildControl__control75(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            
            #line 343 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            
            #line default
            #line hidden
            
            #line 345 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            
            global::ASP.usercontrols_config_integercontrol_ascx @__ctrl1 = this.__BuildControlIntegerReceptionTimeoutTimeInSec();
            @__parser.AddParsedSubObject(@__ctrl1);
            
            #line default
            #line hidden
            
            #line 346 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            
            #line default
            #line hidden
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::ASP.usercontrols_config_configsubrowcontrol_ascx __BuildControlConfigSubRowReceptionTimeoutInSec() {
            global::ASP.usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configsubrowcontrol_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configsubrowcontrol_ascx();
            }
            base.ConfigSubRowReceptionTimeoutInSec = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control75));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigSubRowReceptionTimeoutInSec";
            
            #line 343 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.IsLastSubRow = false;
            
            #line default
            #line hidden
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_METEO_SENDER_TIMEOUT"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_METEO_SENDER_TIMEOUT_DESC"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::ASP.usercontrols_config_boolcontrol_ascx __BuildControlBoolReceptionTimeoutVisible() {
            global::ASP.usercontrols_config_boolcontrol_ascx @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_boolcontrol_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_config_boolcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_boolcontrol_ascx();
            }
            base.BoolReceptionTimeoutVisible = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "BoolReceptionTimeoutVisible";
            
            #line 354 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.BoolValue = true;
            
            #line default
            #line hidden
            
            #line 356 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.OnWidth = 100;
            
            #line default
            #line hidden
            
            #line 357 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.OffWidth = 100;
            
            #line default
            #line hidden
            
            #line 358 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.OnText = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_VISU_DISPLAY_BUTTON_VISIBLE"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            
            #line 359 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.OffText = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_VISU_DISPLAY_BUTTON_INVISIBLE"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private void __BuildControl__control76(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            
            #line 352 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            
            #line default
            #line hidden
            
            #line 354 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            
            global::ASP.usercontrols_config_boolcontrol_ascx @__ctrl1 = this.__BuildControlBoolReceptionTimeoutVisible();
            @__parser.AddParsedSubObject(@__ctrl1);
            
            #line default
            #line hidden
            
            #line 360 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            
            #line default
            #line hidden
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::ASP.usercontrols_config_configsubrowcontrol_ascx __BuildControlConfigSubRowIsReceptionTimoutVisible() {
            global::ASP.usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configsubrowcontrol_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configsubrowcontrol_ascx();
            }
            base.ConfigSubRowIsReceptionTimoutVisible = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control76));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigSubRowIsReceptionTimoutVisible";
            
            #line 352 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.IsLastSubRow = true;
            
            #line default
            #line hidden
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_METEO_SENDER_TIMEOUT_VISIBLE"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private void __BuildControl__control74(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            
            #line 341 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            
            #line default
            #line hidden
            
            #line 343 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            
            global::ASP.usercontrols_config_configsubrowcontrol_ascx @__ctrl1 = this.__BuildControlConfigSubRowReceptionTimeoutInSec();
            @__parser.AddParsedSubObject(@__ctrl1);
            
            #line default
            #line hidden
            
            #line 348 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            
            #line default
            #line hidden
            
            #line 352 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            
            global::ASP.usercontrols_config_configsubrowcontrol_ascx @__ctrl3 = this.__BuildControlConfigSubRowIsReceptionTimoutVisible();
            @__parser.AddParsedSubObject(@__ctrl3);
            
            #line default
            #line hidden
            
            #line 362 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            
            #line default
            #line hidden
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowReceptionTimeout() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            base.ConfigRowReceptionTimeout = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control74));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowReceptionTimeout";
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_METEO_SENDER_TIMEOUT"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::System.Web.UI.WebControls.Label __BuildControlLabelRecordingsInfo() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(@__activator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            base.LabelRecordingsInfo = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "LabelRecordingsInfo";
            @__ctrl.Attributes["style"] = "font-family: Courier New; font-size: small";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::ASP.usercontrols_button_ascx __BuildControlButtonDeleteRecordings() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            base.ButtonDeleteRecordings = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonDeleteRecordings";
            
            #line 379 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Width = 150;
            
            #line default
            #line hidden
            
            #line 379 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Height = 40;
            
            #line default
            #line hidden
            
            #line 379 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.TextSize = "14";
            
            #line default
            #line hidden
            
            #line 379 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Color = "Red";
            
            #line default
            #line hidden
            
            #line 379 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_METEO_DELETE_RECORDINGS"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            
            #line 380 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__ctrl.Click += new System.EventHandler(this.ButtonDeleteRecordingsClicked);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        #line default
        #line hidden
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private void __BuildControl__control78(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            
            #line 373 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        <div>\r\n                            <div style=\"floa" +
                        "t: left\">\r\n                                "));
            
            #line default
            #line hidden
            
            #line 376 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            
            global::System.Web.UI.WebControls.Label @__ctrl1 = this.__BuildControlLabelRecordingsInfo();
            @__parser.AddParsedSubObject(@__ctrl1);
            
            #line default
            #line hidden
            
            #line 377 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            </div>\r\n                            <div style=\"flo" +
                        "at: right\">\r\n                                "));
            
            #line default
            #line hidden
            
            #line 380 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            
            UserControls_Button @__ctrl3 = this.__BuildControlButtonDeleteRecordings();
            @__parser.AddParsedSubObject(@__ctrl3);
            
            #line default
            #line hidden
            
            #line 382 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            </div>\r\n                        </div>\r\n              " +
                        "      "));
            
            #line default
            #line hidden
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::System.Web.UI.UpdatePanel __BuildControlUpdatePanelRecordings() {
            global::System.Web.UI.UpdatePanel @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::System.Web.UI.UpdatePanel)(@__activator.GetService(typeof(global::System.Web.UI.UpdatePanel))));
            }
            else {
                @__ctrl = new global::System.Web.UI.UpdatePanel();
            }
            base.UpdatePanelRecordings = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ContentTemplate = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control78));
            @__ctrl.ID = "UpdatePanelRecordings";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private void __BuildControl__control77(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            
            #line 371 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            
            #line default
            #line hidden
            
            #line 373 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            
            global::System.Web.UI.UpdatePanel @__ctrl1 = this.__BuildControlUpdatePanelRecordings();
            @__parser.AddParsedSubObject(@__ctrl1);
            
            #line default
            #line hidden
            
            #line 384 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            
            #line default
            #line hidden
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowDeleteRecordings() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            base.ConfigRowDeleteRecordings = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control77));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowDeleteRecordings";
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_METEO_DELETE_RECORDINGS"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_METEO_DELETE_RECORDINGS_DESC"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private void __BuildControl__control2(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            
            #line 37 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            
            #line default
            #line hidden
            
            #line 38 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl1 = this.__BuildControlConfigRowValueDescription();
            @__parser.AddParsedSubObject(@__ctrl1);
            
            #line default
            #line hidden
            
            #line 41 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            
            #line default
            #line hidden
            
            #line 42 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl3 = this.__BuildControlConfigRowUnit();
            @__parser.AddParsedSubObject(@__ctrl3);
            
            #line default
            #line hidden
            
            #line 93 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            
            #line default
            #line hidden
            
            #line 94 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl5 = this.__BuildControlConfigRowValueFormat();
            @__parser.AddParsedSubObject(@__ctrl5);
            
            #line default
            #line hidden
            
            #line 130 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            
            #line default
            #line hidden
            
            #line 131 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl7 = this.__BuildControlConfigRowValueType();
            @__parser.AddParsedSubObject(@__ctrl7);
            
            #line default
            #line hidden
            
            #line 174 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            
            #line default
            #line hidden
            
            #line 175 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl9 = this.__BuildControlConfigRowMinMaxValue();
            @__parser.AddParsedSubObject(@__ctrl9);
            
            #line default
            #line hidden
            
            #line 215 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n        "));
            
            #line default
            #line hidden
            
            #line 218 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl11 = this.__BuildControlConfigRowUpgradeToHistoryV10();
            @__parser.AddParsedSubObject(@__ctrl11);
            
            #line default
            #line hidden
            
            #line 235 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n        "));
            
            #line default
            #line hidden
            
            #line 237 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl13 = this.__BuildControlConfigRowDisplayData();
            @__parser.AddParsedSubObject(@__ctrl13);
            
            #line default
            #line hidden
            
            #line 276 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n        "));
            
            #line default
            #line hidden
            
            #line 278 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl15 = this.__BuildControlConfigRowDataFilter();
            @__parser.AddParsedSubObject(@__ctrl15);
            
            #line default
            #line hidden
            
            #line 285 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n        "));
            
            #line default
            #line hidden
            
            #line 286 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl17 = this.__BuildControl__control52();
            @__parser.AddParsedSubObject(@__ctrl17);
            
            #line default
            #line hidden
            
            #line 296 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            
            #line default
            #line hidden
            
            #line 297 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl19 = this.__BuildControl__control54();
            @__parser.AddParsedSubObject(@__ctrl19);
            
            #line default
            #line hidden
            
            #line 312 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            
            #line default
            #line hidden
            
            #line 313 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl21 = this.__BuildControlConfigRowCorrectionFactor();
            @__parser.AddParsedSubObject(@__ctrl21);
            
            #line default
            #line hidden
            
            #line 315 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            
            #line default
            #line hidden
            
            #line 316 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl23 = this.__BuildControlConfigRowCorrectionOffset();
            @__parser.AddParsedSubObject(@__ctrl23);
            
            #line default
            #line hidden
            
            #line 337 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            
            #line default
            #line hidden
            
            #line 338 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl25 = this.__BuildControlConfigRowEISDataType();
            @__parser.AddParsedSubObject(@__ctrl25);
            
            #line default
            #line hidden
            
            #line 363 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            
            #line default
            #line hidden
            
            #line 364 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl27 = this.__BuildControlConfigRowReceptionTimeout();
            @__parser.AddParsedSubObject(@__ctrl27);
            
            #line default
            #line hidden
            
            #line 385 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            
            #line default
            #line hidden
            
            #line 386 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl29 = this.__BuildControlConfigRowDeleteRecordings();
            @__parser.AddParsedSubObject(@__ctrl29);
            
            #line default
            #line hidden
            
            #line 387 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            
            #line default
            #line hidden
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::ASP.usercontrols_config_configtabcontrol_ascx __BuildControlConfigTabMeteo() {
            global::ASP.usercontrols_config_configtabcontrol_ascx @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configtabcontrol_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_config_configtabcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configtabcontrol_ascx();
            }
            base.ConfigTabMeteo = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control2));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigTabMeteo";
            @__ctrl.Tab = System.Convert.ToString(GetGlobalResourceObject("Resource", "HOUSEBASE_TYPE_METEO_LONG"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::ASP.usercontrols_config_configtabvisualisationcontrol_ascx __BuildControlConfigTabVisu() {
            global::ASP.usercontrols_config_configtabvisualisationcontrol_ascx @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configtabvisualisationcontrol_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_config_configtabvisualisationcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configtabvisualisationcontrol_ascx();
            }
            base.ConfigTabVisu = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigTabVisu";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::UserControls_Config_ConfigTabPrg __BuildControlConfigTabPrg() {
            global::UserControls_Config_ConfigTabPrg @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::UserControls_Config_ConfigTabPrg)(@__activator.GetService(typeof(global::UserControls_Config_ConfigTabPrg))));
            }
            else {
                @__ctrl = (global::UserControls_Config_ConfigTabPrg)this.LoadControl("~/UserControls/Config/ConfigTabPrgControl.ascx");
            }
            base.ConfigTabPrg = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigTabPrg";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::ASP.usercontrols_config_configtabshare_ascx __BuildControlConfigTabShare() {
            global::ASP.usercontrols_config_configtabshare_ascx @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configtabshare_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_config_configtabshare_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configtabshare_ascx();
            }
            base.ConfigTabShare = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigTabShare";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::System.Web.UI.WebControls.PlaceHolder __BuildControlPlaceHolderShowMeteoData() {
            global::System.Web.UI.WebControls.PlaceHolder @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.PlaceHolder)(@__activator.GetService(typeof(global::System.Web.UI.WebControls.PlaceHolder))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.PlaceHolder();
            }
            base.PlaceHolderShowMeteoData = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "PlaceHolderShowMeteoData";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private void __BuildControl__control80(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            
            #line 404 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                <div class=\"noselect\">\r\n                    "));
            
            #line default
            #line hidden
            
            #line 406 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            
            global::System.Web.UI.WebControls.PlaceHolder @__ctrl1 = this.__BuildControlPlaceHolderShowMeteoData();
            @__parser.AddParsedSubObject(@__ctrl1);
            
            #line default
            #line hidden
            
            #line 407 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                </div>\r\n            "));
            
            #line default
            #line hidden
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowInfo() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            base.ConfigRowInfo = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control80));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowInfo";
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_INFORMATION"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_MESSURMENTS"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::Panels_Computer_Assistants_SetMeteo_MeteoTriggers __BuildControlmeteoTriggers() {
            global::Panels_Computer_Assistants_SetMeteo_MeteoTriggers @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::Panels_Computer_Assistants_SetMeteo_MeteoTriggers)(@__activator.GetService(typeof(global::Panels_Computer_Assistants_SetMeteo_MeteoTriggers))));
            }
            else {
                @__ctrl = (global::Panels_Computer_Assistants_SetMeteo_MeteoTriggers)this.LoadControl("~/Panels/Computer/Assistants/SetMeteo/MeteoTriggers.ascx");
            }
            base.meteoTriggers = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "meteoTriggers";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::System.Web.UI.WebControls.PlaceHolder __BuildControlPlaceHolderMeteoTriggers() {
            global::System.Web.UI.WebControls.PlaceHolder @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.PlaceHolder)(@__activator.GetService(typeof(global::System.Web.UI.WebControls.PlaceHolder))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.PlaceHolder();
            }
            base.PlaceHolderMeteoTriggers = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "PlaceHolderMeteoTriggers";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private void __BuildControl__control81(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            
            #line 422 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                <div class=\"noselect\">\r\n                    "));
            
            #line default
            #line hidden
            
            #line 424 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            
            global::Panels_Computer_Assistants_SetMeteo_MeteoTriggers @__ctrl1 = this.__BuildControlmeteoTriggers();
            @__parser.AddParsedSubObject(@__ctrl1);
            
            #line default
            #line hidden
            
            #line 425 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            
            #line default
            #line hidden
            
            #line 426 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            
            global::System.Web.UI.WebControls.PlaceHolder @__ctrl3 = this.__BuildControlPlaceHolderMeteoTriggers();
            @__parser.AddParsedSubObject(@__ctrl3);
            
            #line default
            #line hidden
            
            #line 427 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                </div>\r\n            "));
            
            #line default
            #line hidden
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowTrigger() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            base.ConfigRowTrigger = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control81));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowTrigger";
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_METEO_TRIGGER_TITLE"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_METEO_TRIGGER_DEFINE_TRIGGER"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private void __BuildControl__control79(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            
            #line 402 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            
            #line default
            #line hidden
            
            #line 404 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl1 = this.__BuildControlConfigRowInfo();
            @__parser.AddParsedSubObject(@__ctrl1);
            
            #line default
            #line hidden
            
            #line 408 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n        "));
            
            #line default
            #line hidden
            
            #line 410 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl3 = this.__BuildControlConfigRowTrigger();
            @__parser.AddParsedSubObject(@__ctrl3);
            
            #line default
            #line hidden
            
            #line 431 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n    "));
            
            #line default
            #line hidden
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::ASP.usercontrols_config_configtabcontrol_ascx __BuildControlConfigTabTriggers() {
            global::ASP.usercontrols_config_configtabcontrol_ascx @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configtabcontrol_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_config_configtabcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configtabcontrol_ascx();
            }
            base.ConfigTabTriggers = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control79));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigTabTriggers";
            @__ctrl.Tab = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_METEO_TRIGGERS"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::UserControls_Config_ConfigTabInterface __BuildControlConfigTabInterface() {
            global::UserControls_Config_ConfigTabInterface @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::UserControls_Config_ConfigTabInterface)(@__activator.GetService(typeof(global::UserControls_Config_ConfigTabInterface))));
            }
            else {
                @__ctrl = (global::UserControls_Config_ConfigTabInterface)this.LoadControl("~/UserControls/Config/ConfigTabInterfaceControl.ascx");
            }
            base.ConfigTabInterface = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigTabInterface";
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private global::ASP.usercontrols_config_configtabfunctiondescriptioncontrol_ascx __BuildControlConfigTabFunctionDesc() {
            global::ASP.usercontrols_config_configtabfunctiondescriptioncontrol_ascx @__ctrl;
            System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configtabfunctiondescriptioncontrol_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_config_configtabfunctiondescriptioncontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configtabfunctiondescriptioncontrol_ascx();
            }
            base.ConfigTabFunctionDesc = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigTabFunctionDesc";
            return @__ctrl;
        }
        
        #line default
        #line hidden
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private void __BuildControlMainContent2(System.Web.UI.Control __ctrl) {
            
            #line 13 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
      global::ASP.usercontrols_config_configtabcommoncontrol_ascx @__ctrl1 = this.__BuildControlConfigTabCommon();
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            @__parser.AddParsedSubObject(@__ctrl1);
            
            #line default
            #line hidden
            
            #line 35 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
      global::ASP.usercontrols_config_configtabcontrol_ascx @__ctrl2 = this.__BuildControlConfigTabMeteo();
            @__parser.AddParsedSubObject(@__ctrl2);
            
            #line default
            #line hidden
            
            #line 379 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
      global::ASP.usercontrols_config_configtabvisualisationcontrol_ascx @__ctrl3 = this.__BuildControlConfigTabVisu();
            @__parser.AddParsedSubObject(@__ctrl3);
            
            #line default
            #line hidden
            
            #line 388 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
      global::UserControls_Config_ConfigTabPrg @__ctrl4 = this.__BuildControlConfigTabPrg();
            @__parser.AddParsedSubObject(@__ctrl4);
            
            #line default
            #line hidden
            
            #line 395 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
      global::ASP.usercontrols_config_configtabshare_ascx @__ctrl5 = this.__BuildControlConfigTabShare();
            @__parser.AddParsedSubObject(@__ctrl5);
            
            #line default
            #line hidden
            
            #line 440 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
      global::ASP.usercontrols_config_configtabcontrol_ascx @__ctrl6 = this.__BuildControlConfigTabTriggers();
            @__parser.AddParsedSubObject(@__ctrl6);
            
            #line default
            #line hidden
            
            #line 387 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
      global::UserControls_Config_ConfigTabInterface @__ctrl7 = this.__BuildControlConfigTabInterface();
            @__parser.AddParsedSubObject(@__ctrl7);
            
            #line default
            #line hidden
            
            #line 441 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
      global::ASP.usercontrols_config_configtabfunctiondescriptioncontrol_ascx @__ctrl8 = this.__BuildControlConfigTabFunctionDesc();
            @__parser.AddParsedSubObject(@__ctrl8);
            
            #line default
            #line hidden
            __ctrl.SetRenderMethodDelegate(new System.Web.UI.RenderMethod(this.__RenderMainContent2));
        }
        private void __RenderMainContent2(System.Web.UI.HtmlTextWriter __w, System.Web.UI.Control parameterContainer) {
            
            #line 14 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
        __w.Write("\r\n");

            
            #line 15 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
 parameterContainer.Controls[0].RenderControl(__w); 

            
            #line 16 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
        __w.Write("\r\n");

            
            #line 17 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
 parameterContainer.Controls[1].RenderControl(__w); 

            
            #line 18 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
        __w.Write("\r\n");

            
            #line 19 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
 parameterContainer.Controls[2].RenderControl(__w); 

            
            #line 20 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
        __w.Write("\r\n");

            
            #line 21 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
 parameterContainer.Controls[3].RenderControl(__w); 

            
            #line 22 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
        __w.Write("\r\n");

            
            #line 23 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
 parameterContainer.Controls[4].RenderControl(__w); 

            
            #line 24 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
        __w.Write("\r\n");

            
            #line 25 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
 parameterContainer.Controls[5].RenderControl(__w); 

            
            #line 26 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
        __w.Write("\r\n\r\n\r\n");

            
            #line 29 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
 parameterContainer.Controls[6].RenderControl(__w); 

            
            #line 30 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
        __w.Write("\r\n");

            
            #line 31 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
 parameterContainer.Controls[7].RenderControl(__w); 

            
            #line 32 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
        __w.Write("\r\n\r\n\r\n<script type=\"text/javascript\">\r\n        var Msg_Change_Confirm = \"");

            
            #line 35 "C:\Daten\Projekte\Projekte-Visual-Studio\2.11\Website\Panels\Computer\Assistants\SetMeteo\ConfigMeteo.aspx"
                           __w.Write(Resources.Resource.CONFIG_METEO_MSG_CHANGE_CONFIRM);

            
            #line default
            #line hidden
            __w.Write("\";\r\n    </script>\r\n\r\n");

        }

        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private void __BuildControlTree(panels_computer_assistants_setmeteo_configmeteo_aspx __ctrl) {
            __ctrl.MasterPageFile = "~/MasterPages/Config.master";
            this.InitializeCulture();
            this.AddContentTemplate("ContentPlaceHolder", new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControlMainContent2)));
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            this.__BuildControlTree(this);
            this.AddWrappedFileDependencies(global::ASP.panels_computer_assistants_setmeteo_configmeteo_aspx.@__fileDependencies);
            this.Request.ValidateInput();
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        public override int GetTypeHashCode() {
            return -786729320;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.WizardFileCodeDomTreeGenerator", "1.0.0.0")]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        public override void ProcessRequest(global::System.Web.HttpContext context) {
            base.ProcessRequest(context);
        }
    }
}
