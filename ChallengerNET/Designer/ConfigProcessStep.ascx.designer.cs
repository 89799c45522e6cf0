using System.Web.UI.WebControls;

/// <summary>
/// The controls of ~/Panels/Computer/Assistants/SetProcess/ConfigProcessStep.ascx, which its
/// generated class (071) builds; the part has no designer file.
/// </summary>
public partial class Panels_Computer_Assistants_SetProcess_ConfigProcessStep
{
    protected TextBox DescTextBox;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx Description;
    protected global::ASP.usercontrols_config_prgeditcontrol_ascx PrgEntry;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowPRGEntry;
    protected global::ASP.usercontrols_config_prgeditcontrol_ascx PrgExit;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowPRGExit;
    protected DropDownList PrevDropDown;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx PrevStep;
    protected DropDownList NextDropDown;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx NextStep;
    protected DropDownList TimeoutDropDown;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx TimeOutStep;
    protected TextBox TimeoutTextBox;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx TimeOutTime;
    protected global::ASP.usercontrols_button_ascx ButtonDelete;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowDelete;
    protected global::ASP.usercontrols_config_configtabcontrol_ascx ProcessStepMainTab;
}
