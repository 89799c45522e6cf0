namespace ASP {
    using System;
    using System.Web;
    using System.Web.Security;
    using System.Web.UI;
    using System.Web.UI.HtmlControls;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;
    
    
    public partial class panels_computer_assistants_videocamera_configvideocamera_aspx : global::Panels_Computer_Assistants_VideoCamera_ConfigVideoCamera, System.Web.IHttpHandler {
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListBox CreateLogTimeLapsListBox() {
            System.Web.UI.WebControls.ListBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListBox();
            // The field is assigned before any property is set, so the page field and the control
            // in the tree are always the same instance.
            this.ListBoxLogTimeLaps = @__ctrl;
            @__ctrl.TemplateControl = this;
            // The skin from the page theme is applied before ID, Width and Rows are set. Values
            // set on the following lines therefore override any the skin supplies for the same
            // properties.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "id11_23";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(200, System.Web.UI.WebControls.UnitType.Pixel);
            // With Rows at 1, the single-selection list box shows one line at a time, so 200
            // pixels is its whole visible footprint.
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            // The caller adds the list box to the parent row's template container. Until that
            // template is built, ListBoxLogTimeLaps stays unassigned, so page code that reads the
            // field earlier finds it null.
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private void BuildLogTimeLapsListBoxTemplate(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            System.Web.UI.WebControls.ListBox @__ctrl1;
            @__ctrl1 = this.CreateLogTimeLapsListBox();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
        }
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configsubrowcontrol_ascx CreateListBoxSubRow() {
            usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            @__ctrl = new usercontrols_config_configsubrowcontrol_ascx();
            ((global::UserControls_Config_ConfigSubRowControl)(@__ctrl)).Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.BuildLogTimeLapsListBoxTemplate));
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(((System.Web.UI.Control)(this)).Page);
            ((global::UserControls_Config_ConfigSubRowControl)(@__ctrl)).Title = "config_id11_24";
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox CreateLogTimeLapsTextBox() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            // The same field-first rule applies here. TextBoxLogTimeLapsColumn stays null until
            // the text-box sub-row's template is instantiated.
            this.TextBoxLogTimeLapsColumn = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "id11_25";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(200, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private void BuildLogTimeLapsTextBoxTemplate(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            // This template uses "\n" literals where its siblings use "\r\n". Only the rendered
            // whitespace differs.
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\n                "));
            System.Web.UI.WebControls.TextBox @__ctrl1;
            @__ctrl1 = this.CreateLogTimeLapsTextBox();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\n            "));
        }
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configsubrowcontrol_ascx CreateTextBoxSubRow() {
            usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            @__ctrl = new usercontrols_config_configsubrowcontrol_ascx();
            ((global::UserControls_Config_ConfigSubRowControl)(@__ctrl)).Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.BuildLogTimeLapsTextBoxTemplate));
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(((System.Web.UI.Control)(this)).Page);
            ((global::UserControls_Config_ConfigSubRowControl)(@__ctrl)).Title = "config_id11_26";
            ((global::UserControls_Config_ConfigSubRowControl)(@__ctrl)).IsLastSubRow = true;
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private void BuildSubRowsTemplate(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            usercontrols_config_configsubrowcontrol_ascx @__ctrl1;
            @__ctrl1 = this.CreateListBoxSubRow();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            usercontrols_config_configsubrowcontrol_ascx @__ctrl2;
            @__ctrl2 = this.CreateTextBoxSubRow();
            __parser.AddParsedSubObject(@__ctrl2);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n"));
        }
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowcontrol_ascx CreateLogTimeLapsRow() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            // The field is set before initialisation so that code-behind can reach the row, for
            // example to show or hide it, even before its sub-rows exist.
            this.ConfigRowLogTimeLaps = @__ctrl;
            ((global::UserControls_Config_ConfigRowControl)(@__ctrl)).Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.BuildSubRowsTemplate));
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(((System.Web.UI.Control)(this)).Page);
            // ID is assigned after InitializeAsUserControl. Client IDs of the nested list box and
            // text box derive from this naming container, so renaming it changes their rendered
            // IDs.
            @__ctrl.ID = "ConfigRowLogTimeLaps";
            ((global::UserControls_Config_ConfigRowControl)(@__ctrl)).Title = "config_id11_17";
            ((global::UserControls_Config_ConfigRowControl)(@__ctrl)).Subtitle = "config_id11_18";
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_prgeditcontrol_ascx CreatePrgEditControl() {
            usercontrols_config_prgeditcontrol_ascx @__ctrl;
            @__ctrl = new usercontrols_config_prgeditcontrol_ascx();
            // The field name PrgTimeLapsOverlay differs from the control ID PrgLogTimeLaps.
            // Code-behind uses the field, while posted form data and client script see the ID.
            this.PrgTimeLapsOverlay = @__ctrl;
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(((System.Web.UI.Control)(this)).Page);
            @__ctrl.ID = "PrgLogTimeLaps";
            ((global::UserControls_Config_PrgEditControl)(@__ctrl)).Desc = "config.prg.log_timelapse";
            ((global::UserControls_Config_PrgEditControl)(@__ctrl)).HideTestButton = true;
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private void BuildPrgEditTemplate2(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            usercontrols_config_prgeditcontrol_ascx @__ctrl1;
            @__ctrl1 = this.CreatePrgEditControl();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
        }
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowcontrol_ascx CreatePrgEditRow() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            ((global::UserControls_Config_ConfigRowControl)(@__ctrl)).Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.BuildPrgEditTemplate2));
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(((System.Web.UI.Control)(this)).Page);
            ((global::UserControls_Config_ConfigRowControl)(@__ctrl)).Title = "config_id11_16";
            ((global::UserControls_Config_ConfigRowControl)(@__ctrl)).Subtitle = "config_id11_8";
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox CreateMultilineTextBox() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            // The field is assigned first, as with the other inputs.
            // TextBoxTimeLapseSendRecDefault is valid only after the row template is built.
            this.TextBoxTimeLapseSendRecDefault = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "id11_27";
            // Together, MultiLine mode and the Wrap attribute make the box render as a wrapping
            // textarea. Wrap goes through IAttributeAccessor, so it is written as a raw attribute
            // rather than a typed property.
            @__ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine;
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("Wrap", "true");
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private void BuildMultilineTextBoxTemplate2(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\n                 "));
            System.Web.UI.WebControls.TextBox @__ctrl1;
            @__ctrl1 = this.CreateMultilineTextBox();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\n            "));
        }
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowcontrol_ascx CreateMultilineTextBoxRow2() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            ((global::UserControls_Config_ConfigRowControl)(@__ctrl)).Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.BuildMultilineTextBoxTemplate2));
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(((System.Web.UI.Control)(this)).Page);
            ((global::UserControls_Config_ConfigRowControl)(@__ctrl)).Title = "config_id11_19";
            ((global::UserControls_Config_ConfigRowControl)(@__ctrl)).Subtitle = "config_id11_20";
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private void BuildTimeLapseTabTemplate(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            usercontrols_config_configrowcontrol_ascx @__ctrl1;
            @__ctrl1 = this.CreateTimeLapsEnabledRow();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            usercontrols_config_configrowcontrol_ascx @__ctrl2;
            @__ctrl2 = this.CreatePicsPerMinRow();
            __parser.AddParsedSubObject(@__ctrl2);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            usercontrols_config_configrowcontrol_ascx @__ctrl3;
            @__ctrl3 = this.CreateNewFileAfterMinRow();
            __parser.AddParsedSubObject(@__ctrl3);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            usercontrols_config_configrowcontrol_ascx @__ctrl4;
            @__ctrl4 = this.CreateLogTimeLapsRow();
            __parser.AddParsedSubObject(@__ctrl4);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            usercontrols_config_configrowcontrol_ascx @__ctrl5;
            @__ctrl5 = this.CreatePrgEditRow();
            __parser.AddParsedSubObject(@__ctrl5);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            usercontrols_config_configrowcontrol_ascx @__ctrl6;
            @__ctrl6 = this.CreateMultilineTextBoxRow2();
            __parser.AddParsedSubObject(@__ctrl6);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
        }
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configtabcontrol_ascx CreateConfigTab() {
            usercontrols_config_configtabcontrol_ascx @__ctrl;
            @__ctrl = new usercontrols_config_configtabcontrol_ascx();
            this.ConfigTabTimeLapse = @__ctrl;
            ((global::UserControls_Config_ConfigTabControl)(@__ctrl)).Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.BuildTimeLapseTabTemplate));
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(((System.Web.UI.Control)(this)).Page);
            // The tab's ID is ConfigTabLogTimeLapse while its field is ConfigTabTimeLapse. Both
            // names must be kept when either is changed.
            @__ctrl.ID = "ConfigTabLogTimeLapse";
            ((global::UserControls_Config_ConfigTabControl)(@__ctrl)).Tab = "config_id11_15";
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_boolcontrol_ascx CreateMotionDetectionEnabledControl() {
            usercontrols_config_boolcontrol_ascx @__ctrl;
            @__ctrl = new usercontrols_config_boolcontrol_ascx();
            this.BoolMotionDetectionEnabled = @__ctrl;
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(((System.Web.UI.Control)(this)).Page);
            @__ctrl.ID = "BoolMotionEnabled";
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private void BuildMotionDetectionEnabledTemplate(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\n                "));
            usercontrols_config_boolcontrol_ascx @__ctrl1;
            @__ctrl1 = this.CreateMotionDetectionEnabledControl();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\n            "));
        }
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configsubrowcontrol_ascx CreateMotionDetectionEnabledSubRow() {
            usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            @__ctrl = new usercontrols_config_configsubrowcontrol_ascx();
            ((global::UserControls_Config_ConfigSubRowControl)(@__ctrl)).Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.BuildMotionDetectionEnabledTemplate));
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(((System.Web.UI.Control)(this)).Page);
            ((global::UserControls_Config_ConfigSubRowControl)(@__ctrl)).Title = "config_id11_21";
            ((global::UserControls_Config_ConfigSubRowControl)(@__ctrl)).IsLastSubRow = true;
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private void BuildMotionDetectionSubRowTemplate(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            usercontrols_config_configsubrowcontrol_ascx @__ctrl1;
            @__ctrl1 = this.CreateMotionDetectionEnabledSubRow();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
        }
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowcontrol_ascx CreateMotionDetectionRow() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            ((global::UserControls_Config_ConfigRowControl)(@__ctrl)).Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.BuildMotionDetectionSubRowTemplate));
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(((System.Web.UI.Control)(this)).Page);
            ((global::UserControls_Config_ConfigRowControl)(@__ctrl)).Title = "config_id11_20";
            ((global::UserControls_Config_ConfigRowControl)(@__ctrl)).Subtitle = "config_id11_22";
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_integercontrol_ascx CreateMotionDetectionIntervalControl() {
            usercontrols_config_integercontrol_ascx @__ctrl;
            @__ctrl = new usercontrols_config_integercontrol_ascx();
            this.IntMotionDetectionIntervalInMs = @__ctrl;
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(((System.Web.UI.Control)(this)).Page);
            @__ctrl.ID = "IntMotionDetectionInterval";
            ((global::UserControls_Config_IntegerControl)(@__ctrl)).MinValue = 100;
            ((global::UserControls_Config_IntegerControl)(@__ctrl)).Unit = " ms";
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private void BuildMotionDetectionIntervalTemplate(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\n                "));
            usercontrols_config_integercontrol_ascx @__ctrl1;
            @__ctrl1 = this.CreateMotionDetectionIntervalControl();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\n            "));
        }
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowcontrol_ascx CreateMotionDetectionIntervalRow() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            ((global::UserControls_Config_ConfigRowControl)(@__ctrl)).Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.BuildMotionDetectionIntervalTemplate));
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(((System.Web.UI.Control)(this)).Page);
            ((global::UserControls_Config_ConfigRowControl)(@__ctrl)).Title = "config_id11_23";
            ((global::UserControls_Config_ConfigRowControl)(@__ctrl)).Subtitle = "config_id11_24";
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_slider_ascx CreateTriggerMinSlider() {
            usercontrols_slider_ascx @__ctrl;
            @__ctrl = new usercontrols_slider_ascx();
            this.SliderMotionDetectionTriggerMin = @__ctrl;
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(((System.Web.UI.Control)(this)).Page);
            @__ctrl.ID = "SliderMotionDetectionTriggerMin";
            ((global::UserControls_Slider)(@__ctrl)).MinVal = 0;
            ((global::UserControls_Slider)(@__ctrl)).MaxVal = 100;
            ((global::UserControls_Slider)(@__ctrl)).StepVal = 1;
            ((global::UserControls_Slider)(@__ctrl)).Unit = "%";
            ((global::UserControls_Slider)(@__ctrl)).Height = 30;
            ((global::UserControls_Slider)(@__ctrl)).Width = 250;
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private void BuildTriggerMinSliderTemplate(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\n                "));
            usercontrols_slider_ascx @__ctrl1;
            @__ctrl1 = this.CreateTriggerMinSlider();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\n            "));
        }
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configsubrowcontrol_ascx CreateTriggerMinSubRow() {
            usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            @__ctrl = new usercontrols_config_configsubrowcontrol_ascx();
            ((global::UserControls_Config_ConfigSubRowControl)(@__ctrl)).Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.BuildTriggerMinSliderTemplate));
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(((System.Web.UI.Control)(this)).Page);
            ((global::UserControls_Config_ConfigSubRowControl)(@__ctrl)).Title = "config_id11_27";
            ((global::UserControls_Config_ConfigSubRowControl)(@__ctrl)).Subtitle = "config_id11_28";
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_slider_ascx CreateTriggerCountSlider() {
            usercontrols_slider_ascx @__ctrl;
            @__ctrl = new usercontrols_slider_ascx();
            this.SliderMotionDetectionTriggerCount = @__ctrl;
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(((System.Web.UI.Control)(this)).Page);
            @__ctrl.ID = "SliderMotionDetectionTriggerCount";
            ((global::UserControls_Slider)(@__ctrl)).MinVal = 1;
            ((global::UserControls_Slider)(@__ctrl)).MaxVal = 10;
            ((global::UserControls_Slider)(@__ctrl)).StepVal = 1;
            ((global::UserControls_Slider)(@__ctrl)).Height = 30;
            ((global::UserControls_Slider)(@__ctrl)).Unit = "";
            ((global::UserControls_Slider)(@__ctrl)).Width = 250;
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private void BuildTriggerCountSliderTemplate(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\n                "));
            usercontrols_slider_ascx @__ctrl1;
            @__ctrl1 = this.CreateTriggerCountSlider();
            __parser.AddParsedSubObject(@__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\n            "));
        }
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configsubrowcontrol_ascx CreateTriggerCountSubRow() {
            usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            @__ctrl = new usercontrols_config_configsubrowcontrol_ascx();
            ((global::UserControls_Config_ConfigSubRowControl)(@__ctrl)).Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.BuildTriggerCountSliderTemplate));
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(((System.Web.UI.Control)(this)).Page);
            ((global::UserControls_Config_ConfigSubRowControl)(@__ctrl)).Title = "config_id11_29";
            ((global::UserControls_Config_ConfigSubRowControl)(@__ctrl)).Subtitle = "config_id11_30";
            return @__ctrl;
        }
    }
}
