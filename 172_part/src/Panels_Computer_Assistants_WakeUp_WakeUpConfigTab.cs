#line 1 ".\usercontrols_wake_up_wakeupconfigtab_ascx.cs"

#line default
#line hidden
using System.Web;

#line 9 ".\usercontrols_wake_up_wakeupconfigtab_ascx.cs"
using System.Web.Security;

#line default
#line hidden
using System.Web.UI;

#line 6 ".\usercontrols_wake_up_wakeupconfigtab_ascx.cs"
using System.Web.SessionState;

#line default
#line hidden
using System.Web.UI.HtmlControls;

#line 8 ".\usercontrols_wake_up_wakeupconfigtab_ascx.cs"
using System.Web.Profile;

#line default
#line hidden
using System.Web.UI.WebControls;

#line 7 ".\usercontrols_wake_up_wakeupconfigtab_ascx.cs"
using System.Web.UI.WebControls.WebParts;

#line default
#line hidden
using Resources;
using HouseBaseData;
using HouseBaseData.Controls;
using HouseBaseData.Actors;
using InterfacesAndClasses2.ScriptRunner;
using ScriptRunner;


/// <summary>
///Panels_Computer_Assistants_WakeUp_WakeUpConfigTab 的控制項類別。
///</summary>
///<remarks>
///警告: 此類別的 (Visual Studio 設計師所建立的) 自動產生檔案為部分檔
///，其不會包含原始程式碼。請複製此部分檔到專案中，
///然後在您的部分類別中進行程式碼設計。
///</remarks>
public partial class Panels_Computer_Assistants_WakeUp_WakeUpConfigTab {
    /// <summary>
    ///SelectedValueChoice 控制項。
    ///</summary>
    ///<remarks>
    ///自動產生的欄位。
    ///若要進行修改，請將欄位宣告從設計師檔案移到程式碼後置檔案。
    ///</remarks>
    protected global::System.Web.UI.WebControls.HiddenField SelectedValueChoice;
    
    /// <summary>
    ///HiddenFieldHour 控制項。
    ///</summary>
    ///<remarks>
    ///自動產生的欄位。
    ///若要進行修改，請將欄位宣告從設計師檔案移到程式碼後置檔案。
    ///</remarks>
    protected global::System.Web.UI.WebControls.HiddenField HiddenFieldHour;
    
    /// <summary>
    ///HiddenFieldMinute 控制項。
    ///</summary>
    ///<remarks>
    ///自動產生的欄位。
    ///若要進行修改，請將欄位宣告從設計師檔案移到程式碼後置檔案。
    ///</remarks>
    protected global::System.Web.UI.WebControls.HiddenField HiddenFieldMinute;
    
    /// <summary>
    ///HiddenPanel 控制項。
    ///</summary>
    ///<remarks>
    ///自動產生的欄位。
    ///若要進行修改，請將欄位宣告從設計師檔案移到程式碼後置檔案。
    ///</remarks>
    protected global::System.Web.UI.WebControls.Panel HiddenPanel;
    
    /// <summary>
    ///TextBoxDescription 控制項。
    ///</summary>
    ///<remarks>
    ///自動產生的欄位。
    ///若要進行修改，請將欄位宣告從設計師檔案移到程式碼後置檔案。
    ///</remarks>
    protected global::System.Web.UI.WebControls.TextBox TextBoxDescription;
    
    /// <summary>
    ///ConfigRowDescription 控制項。
    ///</summary>
    ///<remarks>
    ///自動產生的欄位。
    ///若要進行修改，請將欄位宣告從設計師檔案移到程式碼後置檔案。
    ///</remarks>
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowDescription;
    
    /// <summary>
    ///EntryActive 控制項。
    ///</summary>
    ///<remarks>
    ///自動產生的欄位。
    ///若要進行修改，請將欄位宣告從設計師檔案移到程式碼後置檔案。
    ///</remarks>
    protected global::ASP.usercontrols_config_boolcontrol_ascx EntryActive;
    
    /// <summary>
    ///ConfigRowActivated 控制項。
    ///</summary>
    ///<remarks>
    ///自動產生的欄位。
    ///若要進行修改，請將欄位宣告從設計師檔案移到程式碼後置檔案。
    ///</remarks>
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowActivated;
    
    /// <summary>
    ///Week 控制項。
    ///</summary>
    ///<remarks>
    ///自動產生的欄位。
    ///若要進行修改，請將欄位宣告從設計師檔案移到程式碼後置檔案。
    ///</remarks>
    protected global::ASP.panels_computer_assistants_timeswitch_weekcontrol_ascx Week;
    
    /// <summary>
    ///ConfigRowWeekdays 控制項。
    ///</summary>
    ///<remarks>
    ///自動產生的欄位。
    ///若要進行修改，請將欄位宣告從設計師檔案移到程式碼後置檔案。
    ///</remarks>
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowWeekdays;
    
    /// <summary>
    ///LabelTime 控制項。
    ///</summary>
    ///<remarks>
    ///自動產生的欄位。
    ///若要進行修改，請將欄位宣告從設計師檔案移到程式碼後置檔案。
    ///</remarks>
    protected global::System.Web.UI.WebControls.Label LabelTime;
    
    /// <summary>
    ///ButtonHoursMinus 控制項。
    ///</summary>
    ///<remarks>
    ///自動產生的欄位。
    ///若要進行修改，請將欄位宣告從設計師檔案移到程式碼後置檔案。
    ///</remarks>
    protected global::ASP.usercontrols_button_ascx ButtonHoursMinus;
    
    /// <summary>
    ///ButtonHoursPlus 控制項。
    ///</summary>
    ///<remarks>
    ///自動產生的欄位。
    ///若要進行修改，請將欄位宣告從設計師檔案移到程式碼後置檔案。
    ///</remarks>
    protected global::ASP.usercontrols_button_ascx ButtonHoursPlus;
    
    /// <summary>
    ///ButtonMinutesPlusPlus 控制項。
    ///</summary>
    ///<remarks>
    ///自動產生的欄位。
    ///若要進行修改，請將欄位宣告從設計師檔案移到程式碼後置檔案。
    ///</remarks>
    protected global::ASP.usercontrols_button_ascx ButtonMinutesPlusPlus;
    
    /// <summary>
    ///ButtonMinutesPlus 控制項。
    ///</summary>
    ///<remarks>
    ///自動產生的欄位。
    ///若要進行修改，請將欄位宣告從設計師檔案移到程式碼後置檔案。
    ///</remarks>
    protected global::ASP.usercontrols_button_ascx ButtonMinutesPlus;
    
    /// <summary>
    ///ButtonMinutesMinus 控制項。
    ///</summary>
    ///<remarks>
    ///自動產生的欄位。
    ///若要進行修改，請將欄位宣告從設計師檔案移到程式碼後置檔案。
    ///</remarks>
    protected global::ASP.usercontrols_button_ascx ButtonMinutesMinus;
    
    /// <summary>
    ///ButtonMinutesMinusMinus 控制項。
    ///</summary>
    ///<remarks>
    ///自動產生的欄位。
    ///若要進行修改，請將欄位宣告從設計師檔案移到程式碼後置檔案。
    ///</remarks>
    protected global::ASP.usercontrols_button_ascx ButtonMinutesMinusMinus;
    
    /// <summary>
    ///PanelTimeControls 控制項。
    ///</summary>
    ///<remarks>
    ///自動產生的欄位。
    ///若要進行修改，請將欄位宣告從設計師檔案移到程式碼後置檔案。
    ///</remarks>
    protected global::System.Web.UI.WebControls.Panel PanelTimeControls;
    
    /// <summary>
    ///ConfigRowTime 控制項。
    ///</summary>
    ///<remarks>
    ///自動產生的欄位。
    ///若要進行修改，請將欄位宣告從設計師檔案移到程式碼後置檔案。
    ///</remarks>
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowTime;
    
    /// <summary>
    ///ButtonSnooze 控制項。
    ///</summary>
    ///<remarks>
    ///自動產生的欄位。
    ///若要進行修改，請將欄位宣告從設計師檔案移到程式碼後置檔案。
    ///</remarks>
    protected global::ASP.usercontrols_button_ascx ButtonSnooze;
    
    /// <summary>
    ///ButtonOff 控制項。
    ///</summary>
    ///<remarks>
    ///自動產生的欄位。
    ///若要進行修改，請將欄位宣告從設計師檔案移到程式碼後置檔案。
    ///</remarks>
    protected global::ASP.usercontrols_button_ascx ButtonOff;
    
    /// <summary>
    ///ConfigRowFunctions 控制項。
    ///</summary>
    ///<remarks>
    ///自動產生的欄位。
    ///若要進行修改，請將欄位宣告從設計師檔案移到程式碼後置檔案。
    ///</remarks>
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowFunctions;
    
    /// <summary>
    ///SliderVolume 控制項。
    ///</summary>
    ///<remarks>
    ///自動產生的欄位。
    ///若要進行修改，請將欄位宣告從設計師檔案移到程式碼後置檔案。
    ///</remarks>
    protected global::UserControls_Slider SliderVolume;
    
    /// <summary>
    ///ConfigRowVolume 控制項。
    ///</summary>
    ///<remarks>
    ///自動產生的欄位。
    ///若要進行修改，請將欄位宣告從設計師檔案移到程式碼後置檔案。
    ///</remarks>
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowVolume;
    
    /// <summary>
    ///AudioPlayDevice 控制項。
    ///</summary>
    ///<remarks>
    ///自動產生的欄位。
    ///若要進行修改，請將欄位宣告從設計師檔案移到程式碼後置檔案。
    ///</remarks>
    protected global::System.Web.UI.WebControls.DropDownList AudioPlayDevice;
    
    /// <summary>
    ///MultiButton 控制項。
    ///</summary>
    ///<remarks>
    ///自動產生的欄位。
    ///若要進行修改，請將欄位宣告從設計師檔案移到程式碼後置檔案。
    ///</remarks>
    protected global::ASP.usercontrols_multibuttoncontrol_ascx MultiButton;
    
    /// <summary>
    ///MultiButtonPanel 控制項。
    ///</summary>
    ///<remarks>
    ///自動產生的欄位。
    ///若要進行修改，請將欄位宣告從設計師檔案移到程式碼後置檔案。
    ///</remarks>
    protected global::System.Web.UI.WebControls.Panel MultiButtonPanel;
    
    /// <summary>
    ///Choice 控制項。
    ///</summary>
    ///<remarks>
    ///自動產生的欄位。
    ///若要進行修改，請將欄位宣告從設計師檔案移到程式碼後置檔案。
    ///</remarks>
    protected global::System.Web.UI.WebControls.DropDownList Choice;
    
    /// <summary>
    ///AudioControls 控制項。
    ///</summary>
    ///<remarks>
    ///自動產生的欄位。
    ///若要進行修改，請將欄位宣告從設計師檔案移到程式碼後置檔案。
    ///</remarks>
    protected global::System.Web.UI.WebControls.Panel AudioControls;
    
    /// <summary>
    ///ConfigRowAudio 控制項。
    ///</summary>
    ///<remarks>
    ///自動產生的欄位。
    ///若要進行修改，請將欄位宣告從設計師檔案移到程式碼後置檔案。
    ///</remarks>
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowAudio;
    
    /// <summary>
    ///SnoozeSelect 控制項。
    ///</summary>
    ///<remarks>
    ///自動產生的欄位。
    ///若要進行修改，請將欄位宣告從設計師檔案移到程式碼後置檔案。
    ///</remarks>
    protected global::ASP.usercontrols_animatedlistelements_ascx SnoozeSelect;
    
    /// <summary>
    ///ConfigRowSnooze 控制項。
    ///</summary>
    ///<remarks>
    ///自動產生的欄位。
    ///若要進行修改，請將欄位宣告從設計師檔案移到程式碼後置檔案。
    ///</remarks>
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowSnooze;
    
    /// <summary>
    ///Prg 控制項。
    ///</summary>
    ///<remarks>
    ///自動產生的欄位。
    ///若要進行修改，請將欄位宣告從設計師檔案移到程式碼後置檔案。
    ///</remarks>
    protected global::ASP.usercontrols_config_prgeditcontrol_ascx Prg;
    
    /// <summary>
    ///ConfigPrg 控制項。
    ///</summary>
    ///<remarks>
    ///自動產生的欄位。
    ///若要進行修改，請將欄位宣告從設計師檔案移到程式碼後置檔案。
    ///</remarks>
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigPrg;
    
    /// <summary>
    ///Prg_Off 控制項。
    ///</summary>
    ///<remarks>
    ///自動產生的欄位。
    ///若要進行修改，請將欄位宣告從設計師檔案移到程式碼後置檔案。
    ///</remarks>
    protected global::ASP.usercontrols_config_prgeditcontrol_ascx Prg_Off;
    
    /// <summary>
    ///ConfigRowPrg_Off 控制項。
    ///</summary>
    ///<remarks>
    ///自動產生的欄位。
    ///若要進行修改，請將欄位宣告從設計師檔案移到程式碼後置檔案。
    ///</remarks>
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowPrg_Off;
    
    /// <summary>
    ///Prg_Snooze 控制項。
    ///</summary>
    ///<remarks>
    ///自動產生的欄位。
    ///若要進行修改，請將欄位宣告從設計師檔案移到程式碼後置檔案。
    ///</remarks>
    protected global::ASP.usercontrols_config_prgeditcontrol_ascx Prg_Snooze;
    
    /// <summary>
    ///ConfigRowPrg_Snooze 控制項。
    ///</summary>
    ///<remarks>
    ///自動產生的欄位。
    ///若要進行修改，請將欄位宣告從設計師檔案移到程式碼後置檔案。
    ///</remarks>
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowPrg_Snooze;
    
    /// <summary>
    ///ButtonDeleteWakeUp 控制項。
    ///</summary>
    ///<remarks>
    ///自動產生的欄位。
    ///若要進行修改，請將欄位宣告從設計師檔案移到程式碼後置檔案。
    ///</remarks>
    protected global::ASP.usercontrols_button_ascx ButtonDeleteWakeUp;
    
    /// <summary>
    ///ConfigRowDeleteWakeUpCall 控制項。
    ///</summary>
    ///<remarks>
    ///自動產生的欄位。
    ///若要進行修改，請將欄位宣告從設計師檔案移到程式碼後置檔案。
    ///</remarks>
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowDeleteWakeUpCall;
    
    /// <summary>
    ///ConfigTab 控制項。
    ///</summary>
    ///<remarks>
    ///自動產生的欄位。
    ///若要進行修改，請將欄位宣告從設計師檔案移到程式碼後置檔案。
    ///</remarks>
    protected global::ASP.usercontrols_config_configtabcontrol_ascx ConfigTab;
    
    /// <summary>
    ///Profile 屬性。
    ///</summary>
    ///<remarks>
    ///自動產生的屬性。
    ///</remarks>
    protected new global::System.Web.Profile.DefaultProfile Profile {
        get {
            return ((global::System.Web.Profile.DefaultProfile)(this.Context.Profile));
        }
    }
    
    /// <summary>
    ///ApplicationInstance 屬性。
    ///</summary>
    ///<remarks>
    ///自動產生的屬性。
    ///</remarks>
    protected new global::ASP.global_asax ApplicationInstance {
        get {
            return ((global::ASP.global_asax)(this.Context.ApplicationInstance));
        }
    }
}
