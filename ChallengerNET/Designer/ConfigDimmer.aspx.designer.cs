/// <summary>
/// The controls of ~/Panels/Computer/Assistants/SetDimmer/ConfigDimmer.aspx (063's code-behind; markup in Site/).
/// </summary>
public partial class Panels_Computer_Assistants_SetDimmer_ConfigDimmer
{
    protected global::UserControls_Config_ConfigTabCommon ConfigTabCommon;
    protected global::UserControls_Config_ConfigTabControl ConfigTabDimmer;
    protected global::UserControls_Config_ConfigRowControl ConfigRowDotNotFade;
    protected global::UserControls_Config_BoolControl BoolFading;
    protected global::UserControls_Config_ConfigRowControl ConfigRowAutoOffSpeed;
    protected global::UserControls_Config_IntegerControl IntAutoOffSpeed;
    protected global::UserControls_Config_ConfigRowControl ConfigRowMinMaxValue;
    protected global::UserControls_Slider IntMinValue;
    protected global::UserControls_Slider IntMaxValue;
    protected global::UserControls_Config_ConfigRowControl ConfigRowCentralFunction;
    protected global::UserControls_Config_BoolControl BoolGroupAll;
    protected global::UserControls_Config_ConfigRowControl ConfigRowLocalFunction;
    protected global::UserControls_Config_BoolControl BoolLocal;
    protected global::UserControls_Config_ConfigRowControl ConfigRowGreenSwitch;
    protected global::UserControls_AnimatedListElements SelectionGreenSwitchTurnOff;
    protected global::UserControls_Config_ConfigRowControl ConfigRowDimValueStartEndMin;
    protected global::UserControls_Slider SliderDimValueStart;
    protected global::UserControls_Slider SliderDimValueEnd;
    protected global::UserControls_Config_ConfigSubRowControl ConfigSubRowSliderDimValueMin;
    protected global::UserControls_Slider SliderDimValueMin;
    protected global::UserControls_Config_ConfigSubRowControl ConfigSubRowSliderDimOnValue;
    protected global::UserControls_Slider SliderDimOnValue;
    protected global::UserControls_Config_ConfigRowControl ConfigRowDimSpeed;
    protected global::System.Web.UI.WebControls.DropDownList ListBoxDimSpeed;
    protected global::UserControls_Config_ConfigTabVisualisation ConfigTabVisu;
    protected global::UserControls_Config_ConfigTabPrg ConfigTabPrg;
    protected global::UserControls_Config_ConfigTabInterface ConfigTabInterface;
    protected global::UserControls_Config_ConfigTabShare ConfigTabShare;
    protected global::UserControls_Config_ConfigTabFunctionDescriptionControl ConfigTabFunctionDesc;
}
