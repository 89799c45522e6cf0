#pragma warning disable 1591

using System;
using System.IO;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using InterfacesAndClasses;

/// <summary>
/// Panels_Computer_Video_EditConfig
/// </summary>
public class Panels_Computer_Video_EditConfig : Visi2PageBase, System.Web.SessionState.IRequiresSessionState {
    
    private Visi2Helper helper;
    
    private HouseBaseAccess configAccess;
    
    /// <summary>
    /// AltaVioStyleSheet control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.HtmlControls.HtmlLink AltaVioStyleSheet;
    
    /// <summary>
    /// MainScriptManager control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.ScriptManager MainScriptManager;
    
    /// <summary>
    /// BackAds control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.HiddenField BackAds;
    
    /// <summary>
    /// title control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl title;
    
    /// <summary>
    /// TextBoxConsumer control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox TextBoxConsumer;
    
    /// <summary>
    /// TextBoxDescription control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox TextBoxDescription;
    
    /// <summary>
    /// PlaceHolderTable control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolderTable;
    
    /// <summary>
    /// LiteralValidationNewSource control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.Literal LiteralValidationNewSource;
    
    /// <summary>
    /// TextBoxNewSourceName control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox TextBoxNewSourceName;
    
    /// <summary>
    /// ListBoxSources control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.ListBox ListBoxSources;
    
    /// <summary>
    /// ButtonNew control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::ASP.usercontrols_button_ascx ButtonNew;
    
    /// <summary>
    /// TextBoxAllowedMMIs control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox TextBoxAllowedMMIs;
    
    /// <summary>
    /// TextBoxForbiddenMMIs control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox TextBoxForbiddenMMIs;
    
    /// <summary>
    /// ButtonOff control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::ASP.usercontrols_button_ascx ButtonOff;
    
    /// <summary>
    /// Prg_Off control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox Prg_Off;
    
    /// <summary>
    /// Button1 control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::ASP.usercontrols_button_ascx Button1;
    
    /// <summary>
    /// Pressed_Off control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox Pressed_Off;
    
    /// <summary>
    /// Button2 control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::ASP.usercontrols_button_ascx Button2;
    
    /// <summary>
    /// ButtonOn control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::ASP.usercontrols_button_ascx ButtonOn;
    
    /// <summary>
    /// Prg_On control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox Prg_On;
    
    /// <summary>
    /// Button4 control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::ASP.usercontrols_button_ascx Button4;
    
    /// <summary>
    /// Pressed_On control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox Pressed_On;
    
    /// <summary>
    /// Button5 control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::ASP.usercontrols_button_ascx Button5;
    
    /// <summary>
    /// CheckBoxDisableOn control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.CheckBox CheckBoxDisableOn;
    
    /// <summary>
    /// ButtonVolumeDown control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::ASP.usercontrols_button_ascx ButtonVolumeDown;
    
    /// <summary>
    /// ButtonVolumeUp control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::ASP.usercontrols_button_ascx ButtonVolumeUp;
    
    /// <summary>
    /// Prg_VolDn control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox Prg_VolDn;
    
    /// <summary>
    /// Button6 control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::ASP.usercontrols_button_ascx Button6;
    
    /// <summary>
    /// Prg_VolUp control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox Prg_VolUp;
    
    /// <summary>
    /// Button7 control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::ASP.usercontrols_button_ascx Button7;
    
    /// <summary>
    /// CheckBoxDisableVolume control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.CheckBox CheckBoxDisableVolume;
    
    /// <summary>
    /// ButtonMute control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::ASP.usercontrols_button_ascx ButtonMute;
    
    /// <summary>
    /// Prg_Mute control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox Prg_Mute;
    
    /// <summary>
    /// Button8 control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::ASP.usercontrols_button_ascx Button8;
    
    /// <summary>
    /// Pressed_Mute control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox Pressed_Mute;
    
    /// <summary>
    /// Button9 control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::ASP.usercontrols_button_ascx Button9;
    
    /// <summary>
    /// CheckBoxDisableMute control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.CheckBox CheckBoxDisableMute;
    
    /// <summary>
    /// ButtonDefault control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::ASP.usercontrols_button_ascx ButtonDefault;
    
    /// <summary>
    /// Prg_Default control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox Prg_Default;
    
    /// <summary>
    /// Button10 control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::ASP.usercontrols_button_ascx Button10;
    
    /// <summary>
    /// CheckBoxDisableDefault control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.CheckBox CheckBoxDisableDefault;
    
    /// <summary>
    /// ButtonF1 control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::ASP.usercontrols_button_ascx ButtonF1;
    
    /// <summary>
    /// TextBoxTxtF1 control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox TextBoxTxtF1;
    
    /// <summary>
    /// TextBoxColorF1 control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox TextBoxColorF1;
    
    /// <summary>
    /// TextBoxTextSizeF1 control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox TextBoxTextSizeF1;
    
    /// <summary>
    /// Prg_F1 control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox Prg_F1;
    
    /// <summary>
    /// Button11 control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::ASP.usercontrols_button_ascx Button11;
    
    /// <summary>
    /// Pressed_F1 control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox Pressed_F1;
    
    /// <summary>
    /// Button12 control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::ASP.usercontrols_button_ascx Button12;
    
    /// <summary>
    /// ListBoxPanelF1 control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.ListBox ListBoxPanelF1;
    
    /// <summary>
    /// ListBoxPanelPdaF1 control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.ListBox ListBoxPanelPdaF1;
    
    /// <summary>
    /// TextBoxPanelF1_P1 control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox TextBoxPanelF1_P1;
    
    /// <summary>
    /// TextBoxPanelF1_P2 control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox TextBoxPanelF1_P2;
    
    /// <summary>
    /// TextBoxPanelF1_P3 control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox TextBoxPanelF1_P3;
    
    /// <summary>
    /// CheckBoxDisableF1 control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.CheckBox CheckBoxDisableF1;
    
    /// <summary>
    /// ButtonF2 control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::ASP.usercontrols_button_ascx ButtonF2;
    
    /// <summary>
    /// TextBoxTxtF2 control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox TextBoxTxtF2;
    
    /// <summary>
    /// TextBoxColorF2 control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox TextBoxColorF2;
    
    /// <summary>
    /// TextBoxTextSizeF2 control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox TextBoxTextSizeF2;
    
    /// <summary>
    /// Prg_F2 control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox Prg_F2;
    
    /// <summary>
    /// Button13 control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::ASP.usercontrols_button_ascx Button13;
    
    /// <summary>
    /// Pressed_F2 control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox Pressed_F2;
    
    /// <summary>
    /// Button14 control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::ASP.usercontrols_button_ascx Button14;
    
    /// <summary>
    /// ListBoxPanelF2 control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.ListBox ListBoxPanelF2;
    
    /// <summary>
    /// ListBoxPanelPdaF2 control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.ListBox ListBoxPanelPdaF2;
    
    /// <summary>
    /// TextBoxPanelF2_P1 control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox TextBoxPanelF2_P1;
    
    /// <summary>
    /// TextBoxPanelF2_P2 control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox TextBoxPanelF2_P2;
    
    /// <summary>
    /// TextBoxPanelF2_P3 control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox TextBoxPanelF2_P3;
    
    /// <summary>
    /// CheckBoxDisableF2 control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.CheckBox CheckBoxDisableF2;
    
    /// <summary>
    /// ButtonF3 control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::ASP.usercontrols_button_ascx ButtonF3;
    
    /// <summary>
    /// TextBoxTxtF3 control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox TextBoxTxtF3;
    
    /// <summary>
    /// TextBoxColorF3 control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox TextBoxColorF3;
    
    /// <summary>
    /// TextBoxTextSizeF3 control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox TextBoxTextSizeF3;
    
    /// <summary>
    /// Prg_F3 control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox Prg_F3;
    
    /// <summary>
    /// Button16 control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::ASP.usercontrols_button_ascx Button16;
    
    /// <summary>
    /// Pressed_F3 control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox Pressed_F3;
    
    /// <summary>
    /// Button17 control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::ASP.usercontrols_button_ascx Button17;
    
    /// <summary>
    /// ListBoxPanelF3 control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.ListBox ListBoxPanelF3;
    
    /// <summary>
    /// ListBoxPanelPdaF3 control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.ListBox ListBoxPanelPdaF3;
    
    /// <summary>
    /// TextBoxPanelF3_P1 control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox TextBoxPanelF3_P1;
    
    /// <summary>
    /// TextBoxPanelF3_P2 control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox TextBoxPanelF3_P2;
    
    /// <summary>
    /// TextBoxPanelF3_P3 control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox TextBoxPanelF3_P3;
    
    /// <summary>
    /// CheckBoxDisableF3 control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.CheckBox CheckBoxDisableF3;
    
    /// <summary>
    /// ButtonF4 control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::ASP.usercontrols_button_ascx ButtonF4;
    
    /// <summary>
    /// TextBoxTxtF4 control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox TextBoxTxtF4;
    
    /// <summary>
    /// TextBoxColorF4 control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox TextBoxColorF4;
    
    /// <summary>
    /// TextBoxTextSizeF4 control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox TextBoxTextSizeF4;
    
    /// <summary>
    /// Prg_F4 control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox Prg_F4;
    
    /// <summary>
    /// Button19 control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::ASP.usercontrols_button_ascx Button19;
    
    /// <summary>
    /// Pressed_F4 control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox Pressed_F4;
    
    /// <summary>
    /// Button20 control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::ASP.usercontrols_button_ascx Button20;
    
    /// <summary>
    /// ListBoxPanelF4 control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.ListBox ListBoxPanelF4;
    
    /// <summary>
    /// ListBoxPanelPdaF4 control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.ListBox ListBoxPanelPdaF4;
    
    /// <summary>
    /// TextBoxPanelF4_P1 control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox TextBoxPanelF4_P1;
    
    /// <summary>
    /// TextBoxPanelF4_P2 control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox TextBoxPanelF4_P2;
    
    /// <summary>
    /// TextBoxPanelF4_P3 control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.TextBox TextBoxPanelF4_P3;
    
    /// <summary>
    /// CheckBoxDisableF4 control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.CheckBox CheckBoxDisableF4;
    
    /// <summary>
    /// LiteralValidation control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.Literal LiteralValidation;
    
    /// <summary>
    /// tr_validation control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.HtmlControls.HtmlTableRow tr_validation;
    
    /// <summary>
    /// ButtonDelete control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::ASP.usercontrols_button_ascx ButtonDelete;
    
    /// <summary>
    /// ButtonBack control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::ASP.usercontrols_button_ascx ButtonBack;
    
    /// <summary>
    /// ButtonSave control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::ASP.usercontrols_button_ascx ButtonSave;
    
    /// <summary>
    /// content control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl content;
    
    /// <summary>
    /// UpdatePanel control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.UpdatePanel UpdatePanel;
    
    /// <summary>
    /// Daten control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.HtmlControls.HtmlForm Daten;
    
    private static string GetString(int id) {
        return HiddenStrings.StringTable.GetString(id);
    }
    
    protected void Page_Load(object sender, EventArgs e) {
        SecurityHelper.CheckRight(GetString(29806), null);
        Visi2Helper.SetLastAccessed(Page, Session);
        helper = new Visi2Helper(Request);
        string entryName = string.Empty;
        if (!string.IsNullOrEmpty(Request.QueryString[GetString(29840)])) {
            entryName = Visi2Helper.UrlDecode(Request.QueryString[GetString(29850)]);
        } else if (!string.IsNullOrEmpty(Request.QueryString[GetString(29860)])) {
            entryName = Request.QueryString[GetString(29882)];
        }
        string entriesPath = Path.Combine(Visi2Helper.HouseBasePath, GetString(29904), GetString(29920));
        string entryPath = Path.Combine(entriesPath, entryName);
        if (!string.IsNullOrEmpty(entryName) && !IsInsideFolder(entriesPath, entryPath)) {
            throw new System.Web.HttpException(400, "Invalid entry name.");
        }
        configAccess = new HouseBaseAccess(entryPath);
        if (!IsPostBack) {
            if (!string.IsNullOrEmpty(Request.Form[GetString(29950)]) || !string.IsNullOrEmpty(Request.QueryString[GetString(29968)])) {
                BackAds.Value = Request.Form[GetString(29986)];
                if (string.IsNullOrEmpty(BackAds.Value)) {
                    BackAds.Value = Request.QueryString[GetString(30004)];
                }
            }
        }
        FillPanelList(ListBoxPanelF1);
        FillPanelList(ListBoxPanelF2);
        FillPanelList(ListBoxPanelF3);
        FillPanelList(ListBoxPanelF4);
        FillPanelList(ListBoxPanelPdaF1);
        FillPanelList(ListBoxPanelPdaF2);
        FillPanelList(ListBoxPanelPdaF3);
        FillPanelList(ListBoxPanelPdaF4);
        if (!IsPostBack) {
            LoadValues();
        }
        BuildSourceTable();
        if (!SecurityHelper.HasRight(GetString(30022), null)) {
            ButtonDelete.Parent.Controls.Remove(ButtonDelete);
        }
        ScriptManager.RegisterStartupScript(Page, Page.GetType(), GetString(30060), GetString(30086), true);
    }
    
    private void LoadValues() {
        TextBoxConsumer.Text = configAccess.EntryName;
        TextBoxDescription.Text = configAccess.ReadText(GetString(30118), string.Empty);
        TextBoxAllowedMMIs.Text = configAccess.ReadText(GetString(30144), string.Empty);
        TextBoxForbiddenMMIs.Text = configAccess.ReadText(GetString(30170), string.Empty);
        Prg_Off.Text = configAccess.ReadText(GetString(30200), string.Empty);
        Pressed_Off.Text = configAccess.ReadText(GetString(30218), string.Empty);
        Prg_On.Text = configAccess.ReadText(GetString(30244), string.Empty);
        Pressed_On.Text = configAccess.ReadText(GetString(30260), string.Empty);
        CheckBoxDisableOn.Checked = configAccess.ReadBooleanText(GetString(30284), GetString(30310));
        Prg_VolDn.Text = configAccess.ReadText(GetString(30324), string.Empty);
        Prg_VolUp.Text = configAccess.ReadText(GetString(30346), string.Empty);
        CheckBoxDisableVolume.Checked = configAccess.ReadBooleanText(GetString(30368), GetString(30402));
        Prg_Mute.Text = configAccess.ReadText(GetString(30416), string.Empty);
        Pressed_Mute.Text = configAccess.ReadText(GetString(30436), string.Empty);
        CheckBoxDisableMute.Checked = configAccess.ReadBooleanText(GetString(30464), GetString(30494));
        Prg_Default.Text = configAccess.ReadText(GetString(30508), string.Empty);
        CheckBoxDisableDefault.Checked = configAccess.ReadBooleanText(GetString(30534), GetString(30570));
        TextBoxTxtF1.Text = configAccess.ReadText(GetString(30584), string.Empty);
        Prg_F1.Text = configAccess.ReadText(GetString(30600), string.Empty);
        Pressed_F1.Text = configAccess.ReadText(GetString(30616), string.Empty);
        CheckBoxDisableF1.Checked = configAccess.ReadBooleanText(GetString(30640), GetString(30666));
        TextBoxColorF1.Text = configAccess.ReadText(GetString(30680), GetString(30700));
        TextBoxTextSizeF1.Text = configAccess.ReadText(GetString(30716), GetString(30742));
        SelectPanel(ListBoxPanelF1, configAccess.ReadText(GetString(30750), string.Empty));
        SelectPanel(ListBoxPanelPdaF1, configAccess.ReadText(GetString(30770), string.Empty));
        TextBoxPanelF1_P1.Text = configAccess.ReadText(GetString(30798), string.Empty);
        TextBoxPanelF1_P2.Text = configAccess.ReadText(GetString(30824), string.Empty);
        TextBoxPanelF1_P3.Text = configAccess.ReadText(GetString(30850), string.Empty);
        TextBoxTxtF2.Text = configAccess.ReadText(GetString(30876), string.Empty);
        Prg_F2.Text = configAccess.ReadText(GetString(30892), string.Empty);
        Pressed_F2.Text = configAccess.ReadText(GetString(30908), string.Empty);
        CheckBoxDisableF2.Checked = configAccess.ReadBooleanText(GetString(30932), GetString(30958));
        TextBoxColorF2.Text = configAccess.ReadText(GetString(30972), GetString(30992));
        TextBoxTextSizeF2.Text = configAccess.ReadText(GetString(31008), GetString(31034));
        SelectPanel(ListBoxPanelF2, configAccess.ReadText(GetString(31042), string.Empty));
        SelectPanel(ListBoxPanelPdaF2, configAccess.ReadText(GetString(31062), string.Empty));
        TextBoxPanelF2_P1.Text = configAccess.ReadText(GetString(31090), string.Empty);
        TextBoxPanelF2_P2.Text = configAccess.ReadText(GetString(31116), string.Empty);
        TextBoxPanelF2_P3.Text = configAccess.ReadText(GetString(31142), string.Empty);
        TextBoxTxtF3.Text = configAccess.ReadText(GetString(31168), string.Empty);
        Prg_F3.Text = configAccess.ReadText(GetString(31184), string.Empty);
        Pressed_F3.Text = configAccess.ReadText(GetString(31200), string.Empty);
        CheckBoxDisableF3.Checked = configAccess.ReadBooleanText(GetString(31224), GetString(31250));
        TextBoxColorF3.Text = configAccess.ReadText(GetString(31264), GetString(31284));
        TextBoxTextSizeF3.Text = configAccess.ReadText(GetString(31300), GetString(31326));
        SelectPanel(ListBoxPanelF3, configAccess.ReadText(GetString(31334), string.Empty));
        SelectPanel(ListBoxPanelPdaF3, configAccess.ReadText(GetString(31354), string.Empty));
        TextBoxPanelF3_P1.Text = configAccess.ReadText(GetString(31382), string.Empty);
        TextBoxPanelF3_P2.Text = configAccess.ReadText(GetString(31408), string.Empty);
        TextBoxPanelF3_P3.Text = configAccess.ReadText(GetString(31434), string.Empty);
        TextBoxTxtF4.Text = configAccess.ReadText(GetString(31460), string.Empty);
        Prg_F4.Text = configAccess.ReadText(GetString(31476), string.Empty);
        Pressed_F4.Text = configAccess.ReadText(GetString(31492), string.Empty);
        CheckBoxDisableF4.Checked = configAccess.ReadBooleanText(GetString(31516), GetString(31542));
        TextBoxColorF4.Text = configAccess.ReadText(GetString(31556), GetString(31576));
        TextBoxTextSizeF4.Text = configAccess.ReadText(GetString(31592), GetString(31618));
        SelectPanel(ListBoxPanelF4, configAccess.ReadText(GetString(31626), string.Empty));
        SelectPanel(ListBoxPanelPdaF4, configAccess.ReadText(GetString(31646), string.Empty));
        TextBoxPanelF4_P1.Text = configAccess.ReadText(GetString(31674), string.Empty);
        TextBoxPanelF4_P2.Text = configAccess.ReadText(GetString(31700), string.Empty);
        TextBoxPanelF4_P3.Text = configAccess.ReadText(GetString(31726), string.Empty);
    }
    
    private void FillPanelList(ListBox listBox) {
        string selectedValue = listBox.SelectedValue;
        listBox.Items.Clear();
        listBox.Items.Add(string.Empty);
        string description, text;
        foreach (HouseBaseAccess panel in Visi2Helper.GetSortedPanels()) {
            description = panel.ReadText(GetString(31752), string.Empty);
            description = helper.GetLocalizedText(description);
            text = panel.EntryName;
            if (!string.IsNullOrEmpty(description)) {
                text = text + GetString(31778) + description + GetString(31786);
            }
            listBox.Items.Add(new ListItem(text, panel.EntryName));
        }
        if (!string.IsNullOrEmpty(selectedValue) && listBox.Items.FindByValue(selectedValue) != null) {
            listBox.SelectedValue = listBox.Items.FindByValue(selectedValue).Value;
        }
    }
    
    private static void SelectPanel(ListBox listBox, string value) {
        if (listBox.Items.FindByValue(value) != null) {
            listBox.SelectedValue = value;
        }
    }
    
    private bool IsLocalUrl(string url) {
        Uri target;
        if (!Uri.TryCreate(Request.Url, url, out target)) {
            return false;
        }
        return string.Equals(target.Host, Request.Url.Host, StringComparison.OrdinalIgnoreCase);
    }
    
    protected void ButtonBackClicked(object sender, EventArgs e) {
        if (!string.IsNullOrEmpty(BackAds.Value) && IsLocalUrl(BackAds.Value)) {
            Response.Redirect(BackAds.Value);
        }
    }
    
    protected void ButtonSaveClicked(object sender, EventArgs e) {
        if (!ValidateInput()) {
            return;
        }
        configAccess.WriteText(GetString(31792), TextBoxDescription.Text);
        configAccess.WriteText(GetString(31818), TextBoxAllowedMMIs.Text);
        configAccess.WriteText(GetString(31844), TextBoxForbiddenMMIs.Text);
        configAccess.WriteText(GetString(31874), Prg_Off.Text);
        configAccess.WriteText(GetString(31892), Pressed_Off.Text);
        configAccess.WriteText(GetString(31918), Prg_On.Text);
        configAccess.WriteText(GetString(31934), Pressed_On.Text);
        configAccess.WriteText(GetString(31958), CheckBoxDisableOn.Checked.ToString());
        configAccess.WriteText(GetString(31984), Prg_VolDn.Text);
        configAccess.WriteText(GetString(32006), Prg_VolUp.Text);
        configAccess.WriteText(GetString(32028), CheckBoxDisableVolume.Checked.ToString());
        configAccess.WriteText(GetString(32062), Prg_Mute.Text);
        configAccess.WriteText(GetString(32082), Pressed_Mute.Text);
        configAccess.WriteText(GetString(32110), CheckBoxDisableMute.Checked.ToString());
        configAccess.WriteText(GetString(32140), Prg_Default.Text);
        configAccess.WriteText(GetString(32166), CheckBoxDisableDefault.Checked.ToString());
        configAccess.WriteText(GetString(32202), TextBoxTxtF1.Text);
        configAccess.WriteText(GetString(32218), Prg_F1.Text);
        configAccess.WriteText(GetString(32234), Pressed_F1.Text);
        configAccess.WriteText(GetString(32258), CheckBoxDisableF1.Checked.ToString());
        configAccess.WriteText(GetString(32284), TextBoxColorF1.Text);
        configAccess.WriteText(GetString(32304), TextBoxTextSizeF1.Text);
        configAccess.WriteText(GetString(32330), ListBoxPanelF1.SelectedValue);
        configAccess.WriteText(GetString(32350), ListBoxPanelPdaF1.SelectedValue);
        configAccess.WriteText(GetString(32378), TextBoxPanelF1_P1.Text);
        configAccess.WriteText(GetString(32404), TextBoxPanelF1_P2.Text);
        configAccess.WriteText(GetString(32430), TextBoxPanelF1_P3.Text);
        configAccess.WriteText(GetString(32456), TextBoxTxtF2.Text);
        configAccess.WriteText(GetString(32472), Prg_F2.Text);
        configAccess.WriteText(GetString(32488), Pressed_F2.Text);
        configAccess.WriteText(GetString(32512), CheckBoxDisableF2.Checked.ToString());
        configAccess.WriteText(GetString(32538), TextBoxColorF2.Text);
        configAccess.WriteText(GetString(32558), TextBoxTextSizeF2.Text);
        configAccess.WriteText(GetString(32584), ListBoxPanelF2.SelectedValue);
        configAccess.WriteText(GetString(32604), ListBoxPanelPdaF2.SelectedValue);
        configAccess.WriteText(GetString(32632), TextBoxPanelF2_P1.Text);
        configAccess.WriteText(GetString(32658), TextBoxPanelF2_P2.Text);
        configAccess.WriteText(GetString(32684), TextBoxPanelF2_P3.Text);
        configAccess.WriteText(GetString(32710), TextBoxTxtF3.Text);
        configAccess.WriteText(GetString(32726), Prg_F3.Text);
        configAccess.WriteText(GetString(32742), Pressed_F3.Text);
        configAccess.WriteText(GetString(32766), CheckBoxDisableF3.Checked.ToString());
        configAccess.WriteText(GetString(32792), TextBoxColorF3.Text);
        configAccess.WriteText(GetString(32812), TextBoxTextSizeF3.Text);
        configAccess.WriteText(GetString(32838), ListBoxPanelF3.SelectedValue);
        configAccess.WriteText(GetString(32858), ListBoxPanelPdaF3.SelectedValue);
        configAccess.WriteText(GetString(32886), TextBoxPanelF3_P1.Text);
        configAccess.WriteText(GetString(32912), TextBoxPanelF3_P2.Text);
        configAccess.WriteText(GetString(32938), TextBoxPanelF3_P3.Text);
        configAccess.WriteText(GetString(32964), TextBoxTxtF4.Text);
        configAccess.WriteText(GetString(32980), Prg_F4.Text);
        configAccess.WriteText(GetString(32996), Pressed_F4.Text);
        configAccess.WriteText(GetString(33020), CheckBoxDisableF4.Checked.ToString());
        configAccess.WriteText(GetString(33046), TextBoxColorF4.Text);
        configAccess.WriteText(GetString(33066), TextBoxTextSizeF4.Text);
        configAccess.WriteText(GetString(33092), ListBoxPanelF4.SelectedValue);
        configAccess.WriteText(GetString(33112), ListBoxPanelPdaF4.SelectedValue);
        configAccess.WriteText(GetString(33140), TextBoxPanelF4_P1.Text);
        configAccess.WriteText(GetString(33166), TextBoxPanelF4_P2.Text);
        configAccess.WriteText(GetString(33192), TextBoxPanelF4_P3.Text);
        if (ListBoxPanelF1.SelectedValue == string.Empty) {
            foreach (string file in Directory.GetFiles(configAccess.HauseBasePath, GetString(33218))) {
                File.Delete(file);
            }
        }
        if (ListBoxPanelF2.SelectedValue == string.Empty) {
            foreach (string file in Directory.GetFiles(configAccess.HauseBasePath, GetString(33240))) {
                File.Delete(file);
            }
        }
        if (ListBoxPanelF3.SelectedValue == string.Empty) {
            foreach (string file in Directory.GetFiles(configAccess.HauseBasePath, GetString(33262))) {
                File.Delete(file);
            }
        }
        if (ListBoxPanelF4.SelectedValue == string.Empty) {
            foreach (string file in Directory.GetFiles(configAccess.HauseBasePath, GetString(33284))) {
                File.Delete(file);
            }
        }
        Response.Redirect(GetString(33306) + configAccess.EntryName);
    }
    
    private bool ValidateInput() {
        LiteralValidation.Text = string.Empty;
        tr_validation.Attributes[GetString(33358)] = !string.IsNullOrEmpty(LiteralValidation.Text) ? string.Empty : GetString(33372);
        return string.IsNullOrEmpty(LiteralValidation.Text);
    }
    
    private bool ValidateNewSource() {
        LiteralValidationNewSource.Text = string.Empty;
        if (string.IsNullOrEmpty(TextBoxNewSourceName.Text)) {
            LiteralValidationNewSource.Text += GetString(33400);
        } else if (!IsInsideFolder(configAccess.HauseBasePath + GetString(33466), configAccess.HauseBasePath + GetString(33466) + TextBoxNewSourceName.Text)) {
            LiteralValidationNewSource.Text += GetString(33400);
        } else if (Directory.Exists(configAccess.HauseBasePath + GetString(33466) + TextBoxNewSourceName.Text)) {
            LiteralValidationNewSource.Text = LiteralValidationNewSource.Text + GetString(33488) + TextBoxNewSourceName.Text + GetString(33508);
        }
        return string.IsNullOrEmpty(LiteralValidationNewSource.Text);
    }
    
    private void BuildSourceTable() {
        FillSourceList();
        string sourcesPath = configAccess.HauseBasePath + GetString(33562);
        if (Directory.Exists(sourcesPath + GetString(33584))) {
            AddSourceRow(sourcesPath + GetString(33594));
        }
        foreach (string directory in Directory.GetDirectories(sourcesPath)) {
            if (!string.IsNullOrEmpty(Path.GetFileName(directory)) && Path.GetFileName(directory).ToLower() != GetString(33604)) {
                AddSourceRow(directory);
            }
        }
    }
    
    private void FillSourceList() {
        string selectedValue = string.Empty;
        if (!string.IsNullOrEmpty(ListBoxSources.SelectedValue)) {
            selectedValue = ListBoxSources.SelectedValue;
        }
        ListBoxSources.Items.Clear();
        ListBoxSources.Items.Add(GetString(33614));
        string name;
        foreach (string directory in Directory.GetDirectories(configAccess.HauseBasePath + GetString(33636))) {
            name = Path.GetFileName(directory);
            if (string.IsNullOrEmpty(name) || name.ToLower() != GetString(33656)) {
                ListBoxSources.Items.Add(name);
            }
        }
        if (!string.IsNullOrEmpty(selectedValue) && ListBoxSources.Items.FindByValue(selectedValue) != null) {
            ListBoxSources.SelectedValue = selectedValue;
        }
    }
    
    private void AddSourceRow(string sourcePath) {
        HouseBaseAccess source = new HouseBaseAccess(sourcePath);
        string sourceName = Path.GetFileNameWithoutExtension(sourcePath);
        HtmlTableRow row = new HtmlTableRow();
        HtmlTableCell cell = new HtmlTableCell();
        Label nameLabel = new Label();
        nameLabel.Text = GetString(33666) + sourceName;
        cell.Controls.Add(nameLabel);
        row.Cells.Add(cell);
        cell = new HtmlTableCell();
        string description = source.ReadText(GetString(33682), string.Empty);
        if (source.ReadText(GetString(33708), string.Empty) != string.Empty) {
            UserControls_Button symbolButton = (UserControls_Button)LoadControl(GetString(33734));
            symbolButton.Width = 40;
            symbolButton.Height = 40;
            symbolButton.Symbol = GetString(33790) + source.ReadText(GetString(33846), string.Empty) + GetString(33872);
            cell.Controls.Add(symbolButton);
        }
        Label descriptionLabel = new Label();
        descriptionLabel.Text = GetString(33884) + description;
        cell.Controls.Add(descriptionLabel);
        row.Cells.Add(cell);
        cell = new HtmlTableCell();
        if (!string.IsNullOrEmpty(sourceName)) {
            cell.Controls.Add(CreateEditButton(sourceName));
            if (sourceName.ToLower() != GetString(33900)) {
                Label separator = new Label();
                separator.Text = GetString(33910);
                cell.Controls.Add(separator);
                cell.Controls.Add(CreateDeleteButton(sourceName));
            }
        }
        row.Cells.Add(cell);
        PlaceHolderTable.Controls.Add(row);
    }
    
    protected void ButtonNewSourceClicked(object sender, EventArgs e) {
        if (!ValidateNewSource()) {
            return;
        }
        string newSourcePath = configAccess.HauseBasePath + GetString(33926) + TextBoxNewSourceName.Text;
        Directory.CreateDirectory(newSourcePath);
        string templatePath;
        if (ListBoxSources.SelectedIndex > 0) {
            templatePath = configAccess.HauseBasePath + GetString(33948) + ListBoxSources.SelectedValue;
            Visi2Helper.CopyFolder(templatePath, newSourcePath, null);
        }
        HouseBaseAccess newSource = new HouseBaseAccess(newSourcePath);
        newSource.WriteText(GetString(33970), TextBoxNewSourceName.Text);
        ScriptManager.RegisterStartupScript(UpdatePanel, typeof(string), GetString(33996), GetString(34028), true);
    }
    
    private UserControls_Button CreateEditButton(string sourceName) {
        UserControls_Button button = (UserControls_Button)LoadControl(GetString(34096));
        button.Width = 50;
        button.Height = 30;
        button.Text = GetString(34152);
        button.Click += EditButtonClicked;
        button.ID = GetString(34164) + sourceName;
        return button;
    }
    
    private void EditButtonClicked(object sender, EventArgs e) {
        string sourceName = ((Control)sender).Parent.ID.Substring(GetString(34176).Length);
        Response.Redirect(GetString(34188) + configAccess.EntryName + GetString(34244) + sourceName);
    }
    
    private UserControls_Button CreateDeleteButton(string sourceName) {
        UserControls_Button button = (UserControls_Button)LoadControl(GetString(34264));
        button.Width = 30;
        button.Height = 30;
        button.Symbol = GetString(34320);
        button.Color = GetString(34360);
        button.Click += DeleteButtonClicked;
        button.OnClientClick = GetString(34376);
        button.ID = GetString(34506) + sourceName;
        return button;
    }
    
    private void DeleteButtonClicked(object sender, EventArgs e) {
        string sourcePath = GetSourcePath((Control)sender);
        if (Directory.Exists(sourcePath)) {
            Directory.Delete(sourcePath, true);
        }
        ScriptManager.RegisterStartupScript(UpdatePanel, typeof(string), GetString(34522), GetString(34554), true);
    }
    
    private static bool IsInsideFolder(string baseFolder, string path) {
        string fullBase = Path.GetFullPath(baseFolder).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) + Path.DirectorySeparatorChar;
        string fullPath = Path.GetFullPath(path);
        return fullPath.StartsWith(fullBase, StringComparison.OrdinalIgnoreCase);
    }
    
    private string GetSourcePath(Control control) {
        return configAccess.HauseBasePath + GetString(34622) + control.Parent.ID.Substring(GetString(34644).Length);
    }
    
    protected void ButtonDeleteMediaDistributionClicked(object sender, EventArgs e) {
        SecurityHelper.CheckRight(GetString(34660), null);
        Directory.Delete(configAccess.HauseBasePath, true);
        Visi2Helper.WriteCookie(Response, GetString(34698), GetString(34726));
        Visi2Helper.RemoveCookie(Request, Response, GetString(34740));
        ScriptManager.RegisterStartupScript(this, GetType(), GetString(34770), GetString(34794), true);
    }
    
    /// <summary>
    /// Profile property.
    /// </summary>
    protected global::System.Web.Profile.DefaultProfile Profile {
        get {
            return ((global::System.Web.Profile.DefaultProfile)(this.Context.Profile));
        }
    }
    
    /// <summary>
    /// ApplicationInstance property.
    /// </summary>
    protected new global::ASP.global_asax ApplicationInstance {
        get {
            return ((global::ASP.global_asax)(this.Context.ApplicationInstance));
        }
    }
}
