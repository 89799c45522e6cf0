#pragma warning disable 1591

namespace ASP {
    
    
    /// <summary>
    /// panels_computer_media_config_configmediatube_aspx class.
    /// </summary>
    /// <remarks>
    /// Auto-generated class.
    /// </remarks>
    public partial class panels_computer_media_config_configmediatube_aspx : global::Panels_Computer_Media_Config_ConfigMediaTube, System.Web.IHttpHandler {
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void BuildSubRow2Template(global::System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));

            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"
			"));
            
            System.Web.UI.WebControls.ListBox @__ctrl1 = this.CreateTubeSwitchMixerListBoxTwo();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"						
			"));
            
            System.Web.UI.WebControls.ListBox @__ctrl2 = this.CreateTubeSwitchOutputListBoxTwo();
            __parser.AddParsedSubObject(@__ctrl2);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"
			"));
            
            System.Web.UI.WebControls.ListBox @__ctrl3 = this.CreateTubeSwitchInputListBoxTwo();
            __parser.AddParsedSubObject(@__ctrl3);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"													
			"));
            
            System.Web.UI.WebControls.HiddenField @__ctrl4 = this.CreateTubeSwitchMixerHiddenFieldTwo();
            __parser.AddParsedSubObject(@__ctrl4);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"			
		"));
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configsubrowcontrol_ascx CreateSubRow2() {
            global::ASP.usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            @__ctrl = new global::ASP.usercontrols_config_configsubrowcontrol_ascx();
            this.SubRowMixer2 = @__ctrl;
            global::UserControls_Config_ConfigSubRowControl @__ctrl5;

            @__ctrl5 = ((global::UserControls_Config_ConfigSubRowControl)(@__ctrl));

            System.Web.UI.ITemplate __template_Content = new global::System.Web.UI.CompiledTemplateBuilder(new global::System.Web.UI.BuildTemplateMethod(this.BuildSubRow2Template));

            @__ctrl5.Content = __template_Content;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "SubRowMixer2";

            global::UserControls_Config_ConfigSubRowControl @__ctrl6;

            @__ctrl6 = ((global::UserControls_Config_ConfigSubRowControl)(@__ctrl));

            @__ctrl6.Title = "Mixer";

            global::UserControls_Config_ConfigSubRowControl @__ctrl7;

            @__ctrl7 = ((global::UserControls_Config_ConfigSubRowControl)(@__ctrl));

            @__ctrl7.Width = ((int)(60));

            return @__ctrl;
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void BuildSubRow3Template(global::System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));

            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"
			"));
            
            System.Web.UI.WebControls.ListBox @__ctrl1 = this.CreateMixerListBox3();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"						
			"));
            
            System.Web.UI.WebControls.ListBox @__ctrl2 = this.CreateOutputListBox3();
            __parser.AddParsedSubObject(@__ctrl2);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"
			"));
            
            System.Web.UI.WebControls.ListBox @__ctrl3 = this.CreateInputListBox3();
            __parser.AddParsedSubObject(@__ctrl3);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"													
			"));
            
            System.Web.UI.WebControls.HiddenField @__ctrl4 = this.CreateHiddenField3();
            __parser.AddParsedSubObject(@__ctrl4);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"			
		"));
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configsubrowcontrol_ascx CreateSubRow3() {
            global::ASP.usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            @__ctrl = new global::ASP.usercontrols_config_configsubrowcontrol_ascx();
            this.SubRowMixer3 = @__ctrl;
            global::UserControls_Config_ConfigSubRowControl @__ctrl5;

            @__ctrl5 = ((global::UserControls_Config_ConfigSubRowControl)(@__ctrl));

            System.Web.UI.ITemplate __template_Content = new global::System.Web.UI.CompiledTemplateBuilder(new global::System.Web.UI.BuildTemplateMethod(this.BuildSubRow3Template));

            @__ctrl5.Content = __template_Content;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "SubRowMixer3";

            global::UserControls_Config_ConfigSubRowControl @__ctrl6;

            @__ctrl6 = ((global::UserControls_Config_ConfigSubRowControl)(@__ctrl));

            @__ctrl6.Title = "Mixer";

            global::UserControls_Config_ConfigSubRowControl @__ctrl7;

            @__ctrl7 = ((global::UserControls_Config_ConfigSubRowControl)(@__ctrl));

            @__ctrl7.Width = ((int)(60));

            return @__ctrl;
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListBox CreateMixerListBox3() {
            global::System.Web.UI.WebControls.ListBox @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            this.ListBoxTubeSwitchMixer3 = @__ctrl;
            @__ctrl.TemplateControl = this;

            global::System.Web.UI.WebControls.ListBox @__ctrl8;

            @__ctrl8 = ((global::System.Web.UI.WebControls.ListBox)(@__ctrl));

            @__ctrl8.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxTubeSwitchMixer3";

            global::System.Web.UI.WebControls.ListBox @__ctrl9;

            @__ctrl9 = ((global::System.Web.UI.WebControls.ListBox)(@__ctrl));

            @__ctrl9.Rows = ((int)(1));

            global::System.Web.UI.WebControls.ListBox @__ctrl10;

            @__ctrl10 = ((global::System.Web.UI.WebControls.ListBox)(@__ctrl));

            @__ctrl10.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;

            global::System.Web.UI.WebControls.ListBox @__ctrl11;

            @__ctrl11 = ((global::System.Web.UI.WebControls.ListBox)(@__ctrl));

            @__ctrl11.Width = new System.Web.UI.WebControls.Unit(200D, System.Web.UI.WebControls.UnitType.Pixel);

            global::System.Web.UI.WebControls.ListBox @__ctrl12;

            @__ctrl12 = ((global::System.Web.UI.WebControls.ListBox)(@__ctrl));

            @__ctrl12.AutoPostBack = true;
            @__ctrl.SelectedIndexChanged += new System.EventHandler(this.MixerChanged);
            return @__ctrl;
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListBox CreateOutputListBox3() {
            global::System.Web.UI.WebControls.ListBox @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            this.ListBoxTubeSwitchOutput3 = @__ctrl;
            @__ctrl.TemplateControl = this;

            global::System.Web.UI.WebControls.ListBox @__ctrl13;

            @__ctrl13 = ((global::System.Web.UI.WebControls.ListBox)(@__ctrl));

            @__ctrl13.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxTubeSwitchOutput3";

            global::System.Web.UI.WebControls.ListBox @__ctrl14;

            @__ctrl14 = ((global::System.Web.UI.WebControls.ListBox)(@__ctrl));

            @__ctrl14.Rows = ((int)(1));

            global::System.Web.UI.WebControls.ListBox @__ctrl15;

            @__ctrl15 = ((global::System.Web.UI.WebControls.ListBox)(@__ctrl));

            @__ctrl15.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;

            global::System.Web.UI.WebControls.ListBox @__ctrl16;

            @__ctrl16 = ((global::System.Web.UI.WebControls.ListBox)(@__ctrl));

            @__ctrl16.Width = new System.Web.UI.WebControls.Unit(90D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListBox CreateInputListBox3() {
            global::System.Web.UI.WebControls.ListBox @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            this.ListBoxTubeSwitchInput3 = @__ctrl;
            @__ctrl.TemplateControl = this;

            global::System.Web.UI.WebControls.ListBox @__ctrl17;

            @__ctrl17 = ((global::System.Web.UI.WebControls.ListBox)(@__ctrl));

            @__ctrl17.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxTubeSwitchInput3";

            global::System.Web.UI.WebControls.ListBox @__ctrl18;

            @__ctrl18 = ((global::System.Web.UI.WebControls.ListBox)(@__ctrl));

            @__ctrl18.Rows = ((int)(1));

            global::System.Web.UI.WebControls.ListBox @__ctrl19;

            @__ctrl19 = ((global::System.Web.UI.WebControls.ListBox)(@__ctrl));

            @__ctrl19.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;

            global::System.Web.UI.WebControls.ListBox @__ctrl20;

            @__ctrl20 = ((global::System.Web.UI.WebControls.ListBox)(@__ctrl));

            @__ctrl20.Width = new System.Web.UI.WebControls.Unit(90D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.HiddenField CreateHiddenField3() {
            global::System.Web.UI.WebControls.HiddenField @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.HiddenField();
            this.HiddenFieldTubeSwitchMixer3 = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "HiddenFieldTubeSwitchMixer3";
            return @__ctrl;
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void BuildSubRow4Template(global::System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));

            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"
			"));
            
            System.Web.UI.WebControls.ListBox @__ctrl1 = this.CreateMixerListBox4();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"						
			"));
            
            System.Web.UI.WebControls.ListBox @__ctrl2 = this.CreateOutputListBox4();
            __parser.AddParsedSubObject(@__ctrl2);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"
			"));
            
            System.Web.UI.WebControls.ListBox @__ctrl3 = this.CreateInputListBox4();
            __parser.AddParsedSubObject(@__ctrl3);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"													
			"));
            
            System.Web.UI.WebControls.HiddenField @__ctrl4 = this.CreateHiddenField4();
            __parser.AddParsedSubObject(@__ctrl4);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"			
		"));
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configsubrowcontrol_ascx CreateSubRow4() {
            global::ASP.usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            @__ctrl = new global::ASP.usercontrols_config_configsubrowcontrol_ascx();
            this.SubRowMixer4 = @__ctrl;
            global::UserControls_Config_ConfigSubRowControl @__ctrl5;

            @__ctrl5 = ((global::UserControls_Config_ConfigSubRowControl)(@__ctrl));

            System.Web.UI.ITemplate __template_Content = new global::System.Web.UI.CompiledTemplateBuilder(new global::System.Web.UI.BuildTemplateMethod(this.BuildSubRow4Template));

            @__ctrl5.Content = __template_Content;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "SubRowMixer4";

            global::UserControls_Config_ConfigSubRowControl @__ctrl6;

            @__ctrl6 = ((global::UserControls_Config_ConfigSubRowControl)(@__ctrl));

            @__ctrl6.Title = "Mixer";

            global::UserControls_Config_ConfigSubRowControl @__ctrl7;

            @__ctrl7 = ((global::UserControls_Config_ConfigSubRowControl)(@__ctrl));

            @__ctrl7.Width = ((int)(60));

            return @__ctrl;
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListBox CreateMixerListBox4() {
            global::System.Web.UI.WebControls.ListBox @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            this.ListBoxTubeSwitchMixer4 = @__ctrl;
            @__ctrl.TemplateControl = this;

            global::System.Web.UI.WebControls.ListBox @__ctrl8;

            @__ctrl8 = ((global::System.Web.UI.WebControls.ListBox)(@__ctrl));

            @__ctrl8.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxTubeSwitchMixer4";

            global::System.Web.UI.WebControls.ListBox @__ctrl9;

            @__ctrl9 = ((global::System.Web.UI.WebControls.ListBox)(@__ctrl));

            @__ctrl9.Rows = ((int)(1));

            global::System.Web.UI.WebControls.ListBox @__ctrl10;

            @__ctrl10 = ((global::System.Web.UI.WebControls.ListBox)(@__ctrl));

            @__ctrl10.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;

            global::System.Web.UI.WebControls.ListBox @__ctrl11;

            @__ctrl11 = ((global::System.Web.UI.WebControls.ListBox)(@__ctrl));

            @__ctrl11.Width = new System.Web.UI.WebControls.Unit(200D, System.Web.UI.WebControls.UnitType.Pixel);

            global::System.Web.UI.WebControls.ListBox @__ctrl12;

            @__ctrl12 = ((global::System.Web.UI.WebControls.ListBox)(@__ctrl));

            @__ctrl12.AutoPostBack = true;
            @__ctrl.SelectedIndexChanged += new System.EventHandler(this.MixerChanged);
            return @__ctrl;
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListBox CreateOutputListBox4() {
            global::System.Web.UI.WebControls.ListBox @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            this.ListBoxTubeSwitchOutput4 = @__ctrl;
            @__ctrl.TemplateControl = this;

            global::System.Web.UI.WebControls.ListBox @__ctrl13;

            @__ctrl13 = ((global::System.Web.UI.WebControls.ListBox)(@__ctrl));

            @__ctrl13.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxTubeSwitchOutput4";

            global::System.Web.UI.WebControls.ListBox @__ctrl14;

            @__ctrl14 = ((global::System.Web.UI.WebControls.ListBox)(@__ctrl));

            @__ctrl14.Rows = ((int)(1));

            global::System.Web.UI.WebControls.ListBox @__ctrl15;

            @__ctrl15 = ((global::System.Web.UI.WebControls.ListBox)(@__ctrl));

            @__ctrl15.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;

            global::System.Web.UI.WebControls.ListBox @__ctrl16;

            @__ctrl16 = ((global::System.Web.UI.WebControls.ListBox)(@__ctrl));

            @__ctrl16.Width = new System.Web.UI.WebControls.Unit(90D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListBox CreateInputListBox4() {
            global::System.Web.UI.WebControls.ListBox @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            this.ListBoxTubeSwitchInput4 = @__ctrl;
            @__ctrl.TemplateControl = this;

            global::System.Web.UI.WebControls.ListBox @__ctrl17;

            @__ctrl17 = ((global::System.Web.UI.WebControls.ListBox)(@__ctrl));

            @__ctrl17.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxTubeSwitchInput4";

            global::System.Web.UI.WebControls.ListBox @__ctrl18;

            @__ctrl18 = ((global::System.Web.UI.WebControls.ListBox)(@__ctrl));

            @__ctrl18.Rows = ((int)(1));

            global::System.Web.UI.WebControls.ListBox @__ctrl19;

            @__ctrl19 = ((global::System.Web.UI.WebControls.ListBox)(@__ctrl));

            @__ctrl19.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;

            global::System.Web.UI.WebControls.ListBox @__ctrl20;

            @__ctrl20 = ((global::System.Web.UI.WebControls.ListBox)(@__ctrl));

            @__ctrl20.Width = new System.Web.UI.WebControls.Unit(90D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.HiddenField CreateHiddenField4() {
            global::System.Web.UI.WebControls.HiddenField @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.HiddenField();
            this.HiddenFieldTubeSwitchMixer4 = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "HiddenFieldTubeSwitchMixer4";
            return @__ctrl;
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void BuildSubRow5Template(global::System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));

            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"
			"));
            
            System.Web.UI.WebControls.ListBox @__ctrl1 = this.CreateMixerListBox5();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"						
			"));
            
            System.Web.UI.WebControls.ListBox @__ctrl2 = this.CreateOutputListBox5();
            __parser.AddParsedSubObject(@__ctrl2);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"
			"));
            
            System.Web.UI.WebControls.ListBox @__ctrl3 = this.CreateInputListBox5();
            __parser.AddParsedSubObject(@__ctrl3);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"													
			"));
            
            System.Web.UI.WebControls.HiddenField @__ctrl4 = this.CreateHiddenField5();
            __parser.AddParsedSubObject(@__ctrl4);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"			
		"));
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configsubrowcontrol_ascx CreateSubRow5() {
            global::ASP.usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            @__ctrl = new global::ASP.usercontrols_config_configsubrowcontrol_ascx();
            this.SubRowMixer5 = @__ctrl;
            global::UserControls_Config_ConfigSubRowControl @__ctrl5;

            @__ctrl5 = ((global::UserControls_Config_ConfigSubRowControl)(@__ctrl));

            System.Web.UI.ITemplate __template_Content = new global::System.Web.UI.CompiledTemplateBuilder(new global::System.Web.UI.BuildTemplateMethod(this.BuildSubRow5Template));

            @__ctrl5.Content = __template_Content;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "SubRowMixer5";

            global::UserControls_Config_ConfigSubRowControl @__ctrl6;

            @__ctrl6 = ((global::UserControls_Config_ConfigSubRowControl)(@__ctrl));

            @__ctrl6.Title = "Mixer";

            global::UserControls_Config_ConfigSubRowControl @__ctrl7;

            @__ctrl7 = ((global::UserControls_Config_ConfigSubRowControl)(@__ctrl));

            @__ctrl7.Width = ((int)(60));

            return @__ctrl;
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListBox CreateMixerListBox5() {
            global::System.Web.UI.WebControls.ListBox @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            this.ListBoxTubeSwitchMixer5 = @__ctrl;
            @__ctrl.TemplateControl = this;

            global::System.Web.UI.WebControls.ListBox @__ctrl8;

            @__ctrl8 = ((global::System.Web.UI.WebControls.ListBox)(@__ctrl));

            @__ctrl8.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxTubeSwitchMixer5";

            global::System.Web.UI.WebControls.ListBox @__ctrl9;

            @__ctrl9 = ((global::System.Web.UI.WebControls.ListBox)(@__ctrl));

            @__ctrl9.Rows = ((int)(1));

            global::System.Web.UI.WebControls.ListBox @__ctrl10;

            @__ctrl10 = ((global::System.Web.UI.WebControls.ListBox)(@__ctrl));

            @__ctrl10.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;

            global::System.Web.UI.WebControls.ListBox @__ctrl11;

            @__ctrl11 = ((global::System.Web.UI.WebControls.ListBox)(@__ctrl));

            @__ctrl11.Width = new System.Web.UI.WebControls.Unit(200D, System.Web.UI.WebControls.UnitType.Pixel);

            global::System.Web.UI.WebControls.ListBox @__ctrl12;

            @__ctrl12 = ((global::System.Web.UI.WebControls.ListBox)(@__ctrl));

            @__ctrl12.AutoPostBack = true;
            @__ctrl.SelectedIndexChanged += new System.EventHandler(this.MixerChanged);
            return @__ctrl;
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListBox CreateOutputListBox5() {
            global::System.Web.UI.WebControls.ListBox @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            this.ListBoxTubeSwitchOutput5 = @__ctrl;
            @__ctrl.TemplateControl = this;

            global::System.Web.UI.WebControls.ListBox @__ctrl13;

            @__ctrl13 = ((global::System.Web.UI.WebControls.ListBox)(@__ctrl));

            @__ctrl13.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxTubeSwitchOutput5";

            global::System.Web.UI.WebControls.ListBox @__ctrl14;

            @__ctrl14 = ((global::System.Web.UI.WebControls.ListBox)(@__ctrl));

            @__ctrl14.Rows = ((int)(1));

            global::System.Web.UI.WebControls.ListBox @__ctrl15;

            @__ctrl15 = ((global::System.Web.UI.WebControls.ListBox)(@__ctrl));

            @__ctrl15.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;

            global::System.Web.UI.WebControls.ListBox @__ctrl16;

            @__ctrl16 = ((global::System.Web.UI.WebControls.ListBox)(@__ctrl));

            @__ctrl16.Width = new System.Web.UI.WebControls.Unit(90D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListBox CreateInputListBox5() {
            global::System.Web.UI.WebControls.ListBox @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            this.ListBoxTubeSwitchInput5 = @__ctrl;
            @__ctrl.TemplateControl = this;

            global::System.Web.UI.WebControls.ListBox @__ctrl17;

            @__ctrl17 = ((global::System.Web.UI.WebControls.ListBox)(@__ctrl));

            @__ctrl17.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxTubeSwitchInput5";

            global::System.Web.UI.WebControls.ListBox @__ctrl18;

            @__ctrl18 = ((global::System.Web.UI.WebControls.ListBox)(@__ctrl));

            @__ctrl18.Rows = ((int)(1));

            global::System.Web.UI.WebControls.ListBox @__ctrl19;

            @__ctrl19 = ((global::System.Web.UI.WebControls.ListBox)(@__ctrl));

            @__ctrl19.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;

            global::System.Web.UI.WebControls.ListBox @__ctrl20;

            @__ctrl20 = ((global::System.Web.UI.WebControls.ListBox)(@__ctrl));

            @__ctrl20.Width = new System.Web.UI.WebControls.Unit(90D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.HiddenField CreateHiddenField5() {
            global::System.Web.UI.WebControls.HiddenField @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.HiddenField();
            this.HiddenFieldTubeSwitchMixer5 = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "HiddenFieldTubeSwitchMixer5";
            return @__ctrl;
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void BuildSubRow6Template(global::System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));

            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"
			"));
            
            System.Web.UI.WebControls.ListBox @__ctrl1 = this.CreateMixerListBox6();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"						
			"));
            
            System.Web.UI.WebControls.ListBox @__ctrl2 = this.CreateOutputListBox6();
            __parser.AddParsedSubObject(@__ctrl2);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"
			"));
            
            System.Web.UI.WebControls.ListBox @__ctrl3 = this.CreateInputListBox6();
            __parser.AddParsedSubObject(@__ctrl3);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"													
			"));
            
            System.Web.UI.WebControls.HiddenField @__ctrl4 = this.CreateHiddenField6();
            __parser.AddParsedSubObject(@__ctrl4);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"			
		"));
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configsubrowcontrol_ascx CreateSubRow6() {
            global::ASP.usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            @__ctrl = new global::ASP.usercontrols_config_configsubrowcontrol_ascx();
            this.SubRowMixer6 = @__ctrl;
            global::UserControls_Config_ConfigSubRowControl @__ctrl5;

            @__ctrl5 = ((global::UserControls_Config_ConfigSubRowControl)(@__ctrl));

            System.Web.UI.ITemplate __template_Content = new global::System.Web.UI.CompiledTemplateBuilder(new global::System.Web.UI.BuildTemplateMethod(this.BuildSubRow6Template));

            @__ctrl5.Content = __template_Content;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "SubRowMixer6";

            global::UserControls_Config_ConfigSubRowControl @__ctrl6;

            @__ctrl6 = ((global::UserControls_Config_ConfigSubRowControl)(@__ctrl));

            @__ctrl6.Title = "Mixer";

            global::UserControls_Config_ConfigSubRowControl @__ctrl7;

            @__ctrl7 = ((global::UserControls_Config_ConfigSubRowControl)(@__ctrl));

            @__ctrl7.Width = ((int)(60));

            global::UserControls_Config_ConfigSubRowControl @__ctrl8;

            @__ctrl8 = ((global::UserControls_Config_ConfigSubRowControl)(@__ctrl));

            @__ctrl8.IsLastSubRow = true;

            return @__ctrl;
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListBox CreateMixerListBox6() {
            global::System.Web.UI.WebControls.ListBox @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            this.ListBoxTubeSwitchMixer6 = @__ctrl;
            @__ctrl.TemplateControl = this;

            global::System.Web.UI.WebControls.ListBox @__ctrl9;

            @__ctrl9 = ((global::System.Web.UI.WebControls.ListBox)(@__ctrl));

            @__ctrl9.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxTubeSwitchMixer6";

            global::System.Web.UI.WebControls.ListBox @__ctrl10;

            @__ctrl10 = ((global::System.Web.UI.WebControls.ListBox)(@__ctrl));

            @__ctrl10.Rows = ((int)(1));

            global::System.Web.UI.WebControls.ListBox @__ctrl11;

            @__ctrl11 = ((global::System.Web.UI.WebControls.ListBox)(@__ctrl));

            @__ctrl11.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;

            global::System.Web.UI.WebControls.ListBox @__ctrl12;

            @__ctrl12 = ((global::System.Web.UI.WebControls.ListBox)(@__ctrl));

            @__ctrl12.Width = new System.Web.UI.WebControls.Unit(200D, System.Web.UI.WebControls.UnitType.Pixel);

            global::System.Web.UI.WebControls.ListBox @__ctrl13;

            @__ctrl13 = ((global::System.Web.UI.WebControls.ListBox)(@__ctrl));

            @__ctrl13.AutoPostBack = true;
            @__ctrl.SelectedIndexChanged += new System.EventHandler(this.MixerChanged);
            return @__ctrl;
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListBox CreateOutputListBox6() {
            global::System.Web.UI.WebControls.ListBox @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            this.ListBoxTubeSwitchOutput6 = @__ctrl;
            @__ctrl.TemplateControl = this;

            global::System.Web.UI.WebControls.ListBox @__ctrl14;

            @__ctrl14 = ((global::System.Web.UI.WebControls.ListBox)(@__ctrl));

            @__ctrl14.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxTubeSwitchOutput6";

            global::System.Web.UI.WebControls.ListBox @__ctrl15;

            @__ctrl15 = ((global::System.Web.UI.WebControls.ListBox)(@__ctrl));

            @__ctrl15.Rows = ((int)(1));

            global::System.Web.UI.WebControls.ListBox @__ctrl16;

            @__ctrl16 = ((global::System.Web.UI.WebControls.ListBox)(@__ctrl));

            @__ctrl16.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;

            global::System.Web.UI.WebControls.ListBox @__ctrl17;

            @__ctrl17 = ((global::System.Web.UI.WebControls.ListBox)(@__ctrl));

            @__ctrl17.Width = new System.Web.UI.WebControls.Unit(90D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListBox CreateInputListBox6() {
            global::System.Web.UI.WebControls.ListBox @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            this.ListBoxTubeSwitchInput6 = @__ctrl;
            @__ctrl.TemplateControl = this;

            global::System.Web.UI.WebControls.ListBox @__ctrl18;

            @__ctrl18 = ((global::System.Web.UI.WebControls.ListBox)(@__ctrl));

            @__ctrl18.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxTubeSwitchInput6";

            global::System.Web.UI.WebControls.ListBox @__ctrl19;

            @__ctrl19 = ((global::System.Web.UI.WebControls.ListBox)(@__ctrl));

            @__ctrl19.Rows = ((int)(1));

            global::System.Web.UI.WebControls.ListBox @__ctrl20;

            @__ctrl20 = ((global::System.Web.UI.WebControls.ListBox)(@__ctrl));

            @__ctrl20.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;

            global::System.Web.UI.WebControls.ListBox @__ctrl21;

            @__ctrl21 = ((global::System.Web.UI.WebControls.ListBox)(@__ctrl));

            @__ctrl21.Width = new System.Web.UI.WebControls.Unit(90D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.HiddenField CreateHiddenField6() {
            global::System.Web.UI.WebControls.HiddenField @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.HiddenField();
            this.HiddenFieldTubeSwitchMixer6 = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "HiddenFieldTubeSwitchMixer6";
            return @__ctrl;
        }
    }
}

#pragma warning restore 1591
