namespace ASP {
    using System;
    
    
    /// <summary>
    ///Panels_Computer_Video_EditConfig class.
    ///</summary>
    public partial class panels_computer_video_editconfig_aspx : global::Panels_Computer_Video_EditConfig, System.Web.IHttpHandler {
        
        /// <summary>
        ///Control __control20.
        ///</summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label __BuildControl__control20() {
            global::System.Web.UI.WebControls.Label ctrl;
            if (((global::System.Web.HttpRuntime.WebObjectActivator != null))) {
                ctrl = ((global::System.Web.UI.WebControls.Label)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                ctrl = new global::System.Web.UI.WebControls.Label();
            }
            ctrl.ApplyStyleSheetSkin(this);
            ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "OFF"), System.Globalization.CultureInfo.CurrentCulture);
            return ctrl;
        }
        
        /// <summary>
        ///ButtonOff control.
        ///</summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::usercontrols_button_ascx __BuildControlButtonOff() {
            global::usercontrols_button_ascx ctrl;
            if (((global::System.Web.HttpRuntime.WebObjectActivator != null))) {
                ctrl = ((global::usercontrols_button_ascx)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::usercontrols_button_ascx))));
            }
            else {
                ctrl = new global::usercontrols_button_ascx();
            }
            this.ButtonOff = ctrl;
            ctrl.InitializeAsUserControl(this.Page);
            ctrl.ID = "ButtonOff";
            ctrl.Symbol = "tmi-on-off";
            ctrl.SymbolColor = "ffffff";
            ctrl.Color = "Red";
            return ctrl;
        }
        
        /// <summary>
        ///Control __control21.
        ///</summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label __BuildControl__control21() {
            global::System.Web.UI.WebControls.Label ctrl;
            if (((global::System.Web.HttpRuntime.WebObjectActivator != null))) {
                ctrl = ((global::System.Web.UI.WebControls.Label)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                ctrl = new global::System.Web.UI.WebControls.Label();
            }
            ctrl.ApplyStyleSheetSkin(this);
            ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_PRG_OFF"), System.Globalization.CultureInfo.CurrentCulture);
            return ctrl;
        }
        
        /// <summary>
        ///Prg_Off control.
        ///</summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox __BuildControlPrg_Off() {
            global::System.Web.UI.WebControls.TextBox ctrl;
            if (((global::System.Web.HttpRuntime.WebObjectActivator != null))) {
                ctrl = ((global::System.Web.UI.WebControls.TextBox)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.TextBox))));
            }
            else {
                ctrl = new global::System.Web.UI.WebControls.TextBox();
            }
            this.Prg_Off = ctrl;
            ctrl.ApplyStyleSheetSkin(this);
            ctrl.ID = "Prg_Off";
            ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine;
            ctrl.Width = new System.Web.UI.WebControls.Unit(400D, System.Web.UI.WebControls.UnitType.Pixel);
            ctrl.Rows = 3;
            return ctrl;
        }
        
        /// <summary>
        ///Button1 control.
        ///</summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::usercontrols_button_ascx __BuildControlButton1() {
            global::usercontrols_button_ascx ctrl;
            if (((global::System.Web.HttpRuntime.WebObjectActivator != null))) {
                ctrl = ((global::usercontrols_button_ascx)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::usercontrols_button_ascx))));
            }
            else {
                ctrl = new global::usercontrols_button_ascx();
            }
            this.Button1 = ctrl;
            ctrl.InitializeAsUserControl(this.Page);
            ctrl.ID = "Button1";
            ctrl.OnClientClick = "return top.showFunctionWizard(Daten.Prg_Off);";
            ctrl.Width = 100;
            ctrl.Height = 30;
            ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "ASSISTANT"), System.Globalization.CultureInfo.CurrentCulture);
            return ctrl;
        }
        
        /// <summary>
        ///Control __control22.
        ///</summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label __BuildControl__control22() {
            global::System.Web.UI.WebControls.Label ctrl;
            if (((global::System.Web.HttpRuntime.WebObjectActivator != null))) {
                ctrl = ((global::System.Web.UI.WebControls.Label)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                ctrl = new global::System.Web.UI.WebControls.Label();
            }
            ctrl.ApplyStyleSheetSkin(this);
            ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_PRESSED_OFF"), System.Globalization.CultureInfo.CurrentCulture);
            return ctrl;
        }
        
        /// <summary>
        ///Pressed_Off control.
        ///</summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox __BuildControlPressed_Off() {
            global::System.Web.UI.WebControls.TextBox ctrl;
            if (((global::System.Web.HttpRuntime.WebObjectActivator != null))) {
                ctrl = ((global::System.Web.UI.WebControls.TextBox)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.TextBox))));
            }
            else {
                ctrl = new global::System.Web.UI.WebControls.TextBox();
            }
            this.Pressed_Off = ctrl;
            ctrl.ApplyStyleSheetSkin(this);
            ctrl.ID = "Pressed_Off";
            ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine;
            ctrl.Width = new System.Web.UI.WebControls.Unit(400D, System.Web.UI.WebControls.UnitType.Pixel);
            ctrl.Rows = 3;
            return ctrl;
        }
        
        /// <summary>
        ///Button2 control.
        ///</summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::usercontrols_button_ascx __BuildControlButton2() {
            global::usercontrols_button_ascx ctrl;
            if (((global::System.Web.HttpRuntime.WebObjectActivator != null))) {
                ctrl = ((global::usercontrols_button_ascx)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::usercontrols_button_ascx))));
            }
            else {
                ctrl = new global::usercontrols_button_ascx();
            }
            this.Button2 = ctrl;
            ctrl.InitializeAsUserControl(this.Page);
            ctrl.ID = "Button2";
            ctrl.OnClientClick = "return top.showFunctionWizard(Daten.Pressed_Off);";
            ctrl.Width = 100;
            ctrl.Height = 30;
            ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "ASSISTANT"), System.Globalization.CultureInfo.CurrentCulture);
            return ctrl;
        }
        
        /// <summary>
        ///Control __control23.
        ///</summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label __BuildControl__control23() {
            global::System.Web.UI.WebControls.Label ctrl;
            if (((global::System.Web.HttpRuntime.WebObjectActivator != null))) {
                ctrl = ((global::System.Web.UI.WebControls.Label)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                ctrl = new global::System.Web.UI.WebControls.Label();
            }
            ctrl.ApplyStyleSheetSkin(this);
            ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "ON"), System.Globalization.CultureInfo.CurrentCulture);
            return ctrl;
        }
        
        /// <summary>
        ///ButtonOn control.
        ///</summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::usercontrols_button_ascx __BuildControlButtonOn() {
            global::usercontrols_button_ascx ctrl;
            if (((global::System.Web.HttpRuntime.WebObjectActivator != null))) {
                ctrl = ((global::usercontrols_button_ascx)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::usercontrols_button_ascx))));
            }
            else {
                ctrl = new global::usercontrols_button_ascx();
            }
            this.ButtonOn = ctrl;
            ctrl.InitializeAsUserControl(this.Page);
            ctrl.ID = "ButtonOn";
            ctrl.Symbol = "tmi-on-off";
            ctrl.SymbolColor = "ffffff";
            ctrl.Color = "Green";
            return ctrl;
        }
        
        /// <summary>
        ///Control __control24.
        ///</summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label __BuildControl__control24() {
            global::System.Web.UI.WebControls.Label ctrl;
            if (((global::System.Web.HttpRuntime.WebObjectActivator != null))) {
                ctrl = ((global::System.Web.UI.WebControls.Label)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                ctrl = new global::System.Web.UI.WebControls.Label();
            }
            ctrl.ApplyStyleSheetSkin(this);
            ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_PRG_ON"), System.Globalization.CultureInfo.CurrentCulture);
            return ctrl;
        }
        
        /// <summary>
        ///Prg_On control.
        ///</summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox __BuildControlPrg_On() {
            global::System.Web.UI.WebControls.TextBox ctrl;
            if (((global::System.Web.HttpRuntime.WebObjectActivator != null))) {
                ctrl = ((global::System.Web.UI.WebControls.TextBox)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.TextBox))));
            }
            else {
                ctrl = new global::System.Web.UI.WebControls.TextBox();
            }
            this.Prg_On = ctrl;
            ctrl.ApplyStyleSheetSkin(this);
            ctrl.ID = "Prg_On";
            ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine;
            ctrl.Width = new System.Web.UI.WebControls.Unit(400D, System.Web.UI.WebControls.UnitType.Pixel);
            ctrl.Rows = 3;
            return ctrl;
        }
        
        /// <summary>
        ///Button4 control.
        ///</summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::usercontrols_button_ascx __BuildControlButton4() {
            global::usercontrols_button_ascx ctrl;
            if (((global::System.Web.HttpRuntime.WebObjectActivator != null))) {
                ctrl = ((global::usercontrols_button_ascx)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::usercontrols_button_ascx))));
            }
            else {
                ctrl = new global::usercontrols_button_ascx();
            }
            this.Button4 = ctrl;
            ctrl.InitializeAsUserControl(this.Page);
            ctrl.ID = "Button4";
            ctrl.OnClientClick = "return top.showFunctionWizard(Daten.Prg_On);";
            ctrl.Width = 100;
            ctrl.Height = 30;
            ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "ASSISTANT"), System.Globalization.CultureInfo.CurrentCulture);
            return ctrl;
        }
        
        /// <summary>
        ///Control __control25.
        ///</summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label __BuildControl__control25() {
            global::System.Web.UI.WebControls.Label ctrl;
            if (((global::System.Web.HttpRuntime.WebObjectActivator != null))) {
                ctrl = ((global::System.Web.UI.WebControls.Label)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                ctrl = new global::System.Web.UI.WebControls.Label();
            }
            ctrl.ApplyStyleSheetSkin(this);
            ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_PRESSED_ON"), System.Globalization.CultureInfo.CurrentCulture);
            return ctrl;
        }
        
        /// <summary>
        ///Pressed_On control.
        ///</summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox __BuildControlPressed_On() {
            global::System.Web.UI.WebControls.TextBox ctrl;
            if (((global::System.Web.HttpRuntime.WebObjectActivator != null))) {
                ctrl = ((global::System.Web.UI.WebControls.TextBox)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.TextBox))));
            }
            else {
                ctrl = new global::System.Web.UI.WebControls.TextBox();
            }
            this.Pressed_On = ctrl;
            ctrl.ApplyStyleSheetSkin(this);
            ctrl.ID = "Pressed_On";
            ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine;
            ctrl.Width = new System.Web.UI.WebControls.Unit(400D, System.Web.UI.WebControls.UnitType.Pixel);
            ctrl.Rows = 3;
            return ctrl;
        }
        
        /// <summary>
        ///Button5 control.
        ///</summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::usercontrols_button_ascx __BuildControlButton5() {
            global::usercontrols_button_ascx ctrl;
            if (((global::System.Web.HttpRuntime.WebObjectActivator != null))) {
                ctrl = ((global::usercontrols_button_ascx)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::usercontrols_button_ascx))));
            }
            else {
                ctrl = new global::usercontrols_button_ascx();
            }
            this.Button5 = ctrl;
            ctrl.InitializeAsUserControl(this.Page);
            ctrl.ID = "Button5";
            ctrl.OnClientClick = "return top.showFunctionWizard(Daten.Pressed_On);";
            ctrl.Width = 100;
            ctrl.Height = 30;
            ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "ASSISTANT"), System.Globalization.CultureInfo.CurrentCulture);
            return ctrl;
        }
        
        /// <summary>
        ///CheckBoxDisableOn control.
        ///</summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.CheckBox __BuildControlCheckBoxDisableOn() {
            global::System.Web.UI.WebControls.CheckBox ctrl;
            if (((global::System.Web.HttpRuntime.WebObjectActivator != null))) {
                ctrl = ((global::System.Web.UI.WebControls.CheckBox)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.CheckBox))));
            }
            else {
                ctrl = new global::System.Web.UI.WebControls.CheckBox();
            }
            this.CheckBoxDisableOn = ctrl;
            ctrl.ApplyStyleSheetSkin(this);
            ctrl.ID = "CheckBoxDisableOn";
            ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_SHOULD_HIDE"), System.Globalization.CultureInfo.CurrentCulture);
            return ctrl;
        }
        
        /// <summary>
        ///Control __control26.
        ///</summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label __BuildControl__control26() {
            global::System.Web.UI.WebControls.Label ctrl;
            if (((global::System.Web.HttpRuntime.WebObjectActivator != null))) {
                ctrl = ((global::System.Web.UI.WebControls.Label)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                ctrl = new global::System.Web.UI.WebControls.Label();
            }
            ctrl.ApplyStyleSheetSkin(this);
            ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_VOLUME"), System.Globalization.CultureInfo.CurrentCulture);
            return ctrl;
        }
        
        /// <summary>
        ///ButtonVolumeDown control.
        ///</summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::usercontrols_button_ascx __BuildControlButtonVolumeDown() {
            global::usercontrols_button_ascx ctrl;
            if (((global::System.Web.HttpRuntime.WebObjectActivator != null))) {
                ctrl = ((global::usercontrols_button_ascx)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::usercontrols_button_ascx))));
            }
            else {
                ctrl = new global::usercontrols_button_ascx();
            }
            this.ButtonVolumeDown = ctrl;
            ctrl.InitializeAsUserControl(this.Page);
            ctrl.ID = "ButtonVolumeDown";
            ctrl.Symbol = "tmi-volume-minus";
            ctrl.SymbolColor = "ffffff";
            return ctrl;
        }
        
        /// <summary>
        ///ButtonVolumeUp control.
        ///</summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::usercontrols_button_ascx __BuildControlButtonVolumeUp() {
            global::usercontrols_button_ascx ctrl;
            if (((global::System.Web.HttpRuntime.WebObjectActivator != null))) {
                ctrl = ((global::usercontrols_button_ascx)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::usercontrols_button_ascx))));
            }
            else {
                ctrl = new global::usercontrols_button_ascx();
            }
            this.ButtonVolumeUp = ctrl;
            ctrl.InitializeAsUserControl(this.Page);
            ctrl.ID = "ButtonVolumeUp";
            ctrl.Symbol = "tmi-volume-plus";
            ctrl.SymbolColor = "ffffff";
            return ctrl;
        }
        
        /// <summary>
        ///Control __control27.
        ///</summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label __BuildControl__control27() {
            global::System.Web.UI.WebControls.Label ctrl;
            if (((global::System.Web.HttpRuntime.WebObjectActivator != null))) {
                ctrl = ((global::System.Web.UI.WebControls.Label)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                ctrl = new global::System.Web.UI.WebControls.Label();
            }
            ctrl.ApplyStyleSheetSkin(this);
            ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_PRG_VOLUME_DOWN"), System.Globalization.CultureInfo.CurrentCulture);
            return ctrl;
        }
        
        /// <summary>
        ///Prg_VolDn control.
        ///</summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox __BuildControlPrg_VolDn() {
            global::System.Web.UI.WebControls.TextBox ctrl;
            if (((global::System.Web.HttpRuntime.WebObjectActivator != null))) {
                ctrl = ((global::System.Web.UI.WebControls.TextBox)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.TextBox))));
            }
            else {
                ctrl = new global::System.Web.UI.WebControls.TextBox();
            }
            this.Prg_VolDn = ctrl;
            ctrl.ApplyStyleSheetSkin(this);
            ctrl.ID = "Prg_VolDn";
            ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine;
            ctrl.Width = new System.Web.UI.WebControls.Unit(400D, System.Web.UI.WebControls.UnitType.Pixel);
            ctrl.Rows = 3;
            return ctrl;
        }
        
        /// <summary>
        ///Button6 control.
        ///</summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::usercontrols_button_ascx __BuildControlButton6() {
            global::usercontrols_button_ascx ctrl;
            if (((global::System.Web.HttpRuntime.WebObjectActivator != null))) {
                ctrl = ((global::usercontrols_button_ascx)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::usercontrols_button_ascx))));
            }
            else {
                ctrl = new global::usercontrols_button_ascx();
            }
            this.Button6 = ctrl;
            ctrl.InitializeAsUserControl(this.Page);
            ctrl.ID = "Button6";
            ctrl.OnClientClick = "return top.showFunctionWizard(Daten.Prg_VolDn);";
            ctrl.Width = 100;
            ctrl.Height = 30;
            ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "ASSISTANT"), System.Globalization.CultureInfo.CurrentCulture);
            return ctrl;
        }
        
        /// <summary>
        ///Control __control28.
        ///</summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label __BuildControl__control28() {
            global::System.Web.UI.WebControls.Label ctrl;
            if (((global::System.Web.HttpRuntime.WebObjectActivator != null))) {
                ctrl = ((global::System.Web.UI.WebControls.Label)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                ctrl = new global::System.Web.UI.WebControls.Label();
            }
            ctrl.ApplyStyleSheetSkin(this);
            ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_PRG_VOLUME_UP"), System.Globalization.CultureInfo.CurrentCulture);
            return ctrl;
        }
        
        /// <summary>
        ///Prg_VolUp control.
        ///</summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox __BuildControlPrg_VolUp() {
            global::System.Web.UI.WebControls.TextBox ctrl;
            if (((global::System.Web.HttpRuntime.WebObjectActivator != null))) {
                ctrl = ((global::System.Web.UI.WebControls.TextBox)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.TextBox))));
            }
            else {
                ctrl = new global::System.Web.UI.WebControls.TextBox();
            }
            this.Prg_VolUp = ctrl;
            ctrl.ApplyStyleSheetSkin(this);
            ctrl.ID = "Prg_VolUp";
            ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine;
            ctrl.Width = new System.Web.UI.WebControls.Unit(400D, System.Web.UI.WebControls.UnitType.Pixel);
            ctrl.Rows = 3;
            return ctrl;
        }
        
        /// <summary>
        ///Button7 control.
        ///</summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::usercontrols_button_ascx __BuildControlButton7() {
            global::usercontrols_button_ascx ctrl;
            if (((global::System.Web.HttpRuntime.WebObjectActivator != null))) {
                ctrl = ((global::usercontrols_button_ascx)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::usercontrols_button_ascx))));
            }
            else {
                ctrl = new global::usercontrols_button_ascx();
            }
            this.Button7 = ctrl;
            ctrl.InitializeAsUserControl(this.Page);
            ctrl.ID = "Button7";
            ctrl.OnClientClick = "return top.showFunctionWizard(Daten.Prg_VolUp);";
            ctrl.Width = 100;
            ctrl.Height = 30;
            ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "ASSISTANT"), System.Globalization.CultureInfo.CurrentCulture);
            return ctrl;
        }
        
        /// <summary>
        ///CheckBoxDisableVolume control.
        ///</summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.CheckBox __BuildControlCheckBoxDisableVolume() {
            global::System.Web.UI.WebControls.CheckBox ctrl;
            if (((global::System.Web.HttpRuntime.WebObjectActivator != null))) {
                ctrl = ((global::System.Web.UI.WebControls.CheckBox)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.CheckBox))));
            }
            else {
                ctrl = new global::System.Web.UI.WebControls.CheckBox();
            }
            this.CheckBoxDisableVolume = ctrl;
            ctrl.ApplyStyleSheetSkin(this);
            ctrl.ID = "CheckBoxDisableVolume";
            ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_SHOULD_HIDE"), System.Globalization.CultureInfo.CurrentCulture);
            return ctrl;
        }
        
        /// <summary>
        ///Control __control29.
        ///</summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label __BuildControl__control29() {
            global::System.Web.UI.WebControls.Label ctrl;
            if (((global::System.Web.HttpRuntime.WebObjectActivator != null))) {
                ctrl = ((global::System.Web.UI.WebControls.Label)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                ctrl = new global::System.Web.UI.WebControls.Label();
            }
            ctrl.ApplyStyleSheetSkin(this);
            ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "MUTE"), System.Globalization.CultureInfo.CurrentCulture);
            return ctrl;
        }
        
        /// <summary>
        ///ButtonMute control.
        ///</summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::usercontrols_button_ascx __BuildControlButtonMute() {
            global::usercontrols_button_ascx ctrl;
            if (((global::System.Web.HttpRuntime.WebObjectActivator != null))) {
                ctrl = ((global::usercontrols_button_ascx)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::usercontrols_button_ascx))));
            }
            else {
                ctrl = new global::usercontrols_button_ascx();
            }
            this.ButtonMute = ctrl;
            ctrl.InitializeAsUserControl(this.Page);
            ctrl.ID = "ButtonMute";
            ctrl.Symbol = "tmi-sound-mute";
            ctrl.SymbolColor = "ffffff";
            return ctrl;
        }
        
        /// <summary>
        ///Control __control30.
        ///</summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label __BuildControl__control30() {
            global::System.Web.UI.WebControls.Label ctrl;
            if (((global::System.Web.HttpRuntime.WebObjectActivator != null))) {
                ctrl = ((global::System.Web.UI.WebControls.Label)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                ctrl = new global::System.Web.UI.WebControls.Label();
            }
            ctrl.ApplyStyleSheetSkin(this);
            ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_PRG_MUTE"), System.Globalization.CultureInfo.CurrentCulture);
            return ctrl;
        }
        
        /// <summary>
        ///Prg_Mute control.
        ///</summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox __BuildControlPrg_Mute() {
            global::System.Web.UI.WebControls.TextBox ctrl;
            if (((global::System.Web.HttpRuntime.WebObjectActivator != null))) {
                ctrl = ((global::System.Web.UI.WebControls.TextBox)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.TextBox))));
            }
            else {
                ctrl = new global::System.Web.UI.WebControls.TextBox();
            }
            this.Prg_Mute = ctrl;
            ctrl.ApplyStyleSheetSkin(this);
            ctrl.ID = "Prg_Mute";
            ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine;
            ctrl.Width = new System.Web.UI.WebControls.Unit(400D, System.Web.UI.WebControls.UnitType.Pixel);
            ctrl.Rows = 3;
            return ctrl;
        }
        
        /// <summary>
        ///Button8 control.
        ///</summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::usercontrols_button_ascx __BuildControlButton8() {
            global::usercontrols_button_ascx ctrl;
            if (((global::System.Web.HttpRuntime.WebObjectActivator != null))) {
                ctrl = ((global::usercontrols_button_ascx)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::usercontrols_button_ascx))));
            }
            else {
                ctrl = new global::usercontrols_button_ascx();
            }
            this.Button8 = ctrl;
            ctrl.InitializeAsUserControl(this.Page);
            ctrl.ID = "Button8";
            ctrl.OnClientClick = "return top.showFunctionWizard(Daten.Prg_Mute);";
            ctrl.Width = 100;
            ctrl.Height = 30;
            ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "ASSISTANT"), System.Globalization.CultureInfo.CurrentCulture);
            return ctrl;
        }
        
        /// <summary>
        ///Control __control31.
        ///</summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label __BuildControl__control31() {
            global::System.Web.UI.WebControls.Label ctrl;
            if (((global::System.Web.HttpRuntime.WebObjectActivator != null))) {
                ctrl = ((global::System.Web.UI.WebControls.Label)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                ctrl = new global::System.Web.UI.WebControls.Label();
            }
            ctrl.ApplyStyleSheetSkin(this);
            ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_PRESSED_MUTE"), System.Globalization.CultureInfo.CurrentCulture);
            return ctrl;
        }
        
        /// <summary>
        ///Pressed_Mute control.
        ///</summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox __BuildControlPressed_Mute() {
            global::System.Web.UI.WebControls.TextBox ctrl;
            if (((global::System.Web.HttpRuntime.WebObjectActivator != null))) {
                ctrl = ((global::System.Web.UI.WebControls.TextBox)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.TextBox))));
            }
            else {
                ctrl = new global::System.Web.UI.WebControls.TextBox();
            }
            this.Pressed_Mute = ctrl;
            ctrl.ApplyStyleSheetSkin(this);
            ctrl.ID = "Pressed_Mute";
            ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine;
            ctrl.Width = new System.Web.UI.WebControls.Unit(400D, System.Web.UI.WebControls.UnitType.Pixel);
            ctrl.Rows = 3;
            return ctrl;
        }
    }
}
