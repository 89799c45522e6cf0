/// <summary>
/// The controls of ~/Panels/Computer/Assistants/SetDirector/ConfigDirector.aspx (129's code-behind; markup in Site/,
/// after 129's generated class).
/// </summary>
public partial class Panels_Computer_Assistants_SetDirector_ConfigDirector
{
    protected global::UserControls_Config_ConfigTabCommon ConfigTabCommon;
    protected global::UserControls_Config_ConfigTabControl ConfigTabDiretor;
    protected global::UserControls_Config_ConfigRowControl ConfigRowShortDesc;
    protected global::System.Web.UI.WebControls.TextBox TextBoxShortDesc;
    protected global::UserControls_Config_ConfigRowControl ConfigRowValue;
    protected global::UserControls_Config_DirectorControl DirectorValue;
    protected global::System.Web.UI.UpdatePanel UpdatePanelPresets;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivButtonPresets;
    protected global::UserControls_Button ButtonPresets;
    protected global::UserControls_Config_ConfigRowControl ConfigRowUnit;
    protected global::System.Web.UI.WebControls.TextBox TextBoxUnit;
    protected global::UserControls_Config_ConfigRowControl ConfigRowRoomSize;
    protected global::System.Web.UI.WebControls.TextBox TextBoxArea;
    protected global::ASP.usercontrols_button_ascx ButtonJumpToEcology;
    protected global::UserControls_Config_ConfigRowControl ConfigRowEISDataType;
    protected global::System.Web.UI.WebControls.ListBox ListBoxEISDataType;
    protected global::UserControls_Config_ConfigRowControl ConfigRowValueFormat;
    protected global::System.Web.UI.WebControls.ListBox ListBoxValueFormat;
    protected global::UserControls_Config_ConfigRowControl ConfigRowMeteo;
    protected global::System.Web.UI.WebControls.TextBox TextBoxMeteo;
    protected global::System.Web.UI.UpdatePanel UpdatePanelConfigMeteo;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivButtonConfigMeteo;
    protected global::UserControls_Button ButtonConfigMeteo;
    protected global::UserControls_Config_ConfigRowControl ConfigRowMinMaxValue;
    protected global::UserControls_Config_ConfigSubRowControl ConfigSubRowMinValue;
    protected global::UserControls_Config_FloatControl FloatMinValue;
    protected global::UserControls_Config_ConfigSubRowControl ConfigSubRowMaxValue;
    protected global::UserControls_Config_FloatControl FloatMaxValue;
    protected global::UserControls_Config_ConfigRowControl ConfigRowSteps;
    protected global::UserControls_Config_ConfigSubRowControl ConfigSubRowFastSteps;
    protected global::UserControls_Config_FloatControl FloatFastSteps;
    protected global::UserControls_Config_ConfigSubRowControl ConfigSubRowSlowSteps;
    protected global::UserControls_Config_FloatControl FloatSlowSteps;
    protected global::UserControls_Config_ConfigRowControl ConfigRowRuleInput;
    protected global::UserControls_Config_PrgEditControl PrgRuleInput;
    protected global::UserControls_Config_ConfigRowControl ConfigRowRuleOutput;
    protected global::UserControls_Config_PrgEditControl PrgRuleOutput;
    protected global::UserControls_Config_ConfigRowControl ConfigRowNonEcoMode;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl EcoModeDiv;
    protected global::UserControls_Config_ConfigSubRowControl ConfigSubNonEcoMode;
    protected global::UserControls_Config_BoolControl BoolEcoMode;
    protected global::UserControls_Config_ConfigRowControl ConfigRowLocalFunction;
    protected global::UserControls_Config_ConfigSubRowControl ConfigSubRowIsCooling;
    protected global::UserControls_Config_BoolControl BoolIsCooling;
    protected global::UserControls_Config_ConfigSubRowControl ConfigSubRowIsAutoCooling;
    protected global::System.Web.UI.WebControls.Label LabelIsAutoCooling;
    protected global::UserControls_Config_ConfigSubRowControl ConfigSubRowLocal;
    protected global::UserControls_Config_BoolControl BoolLocal;
    protected global::UserControls_Config_ConfigSubRowControl ConfigSubRowTemperatureSet;
    protected global::System.Web.UI.WebControls.TextBox TextBoxTemperatureSet;
    protected global::UserControls_Config_ConfigTabControl ConfigTabCustomParameters;
    protected global::UserControls_Config_ConfigRowCustomParametersControl ConfigRowCustomParameters;
    protected global::UserControls_Config_ConfigTabVisualisation ConfigTabVisu;
    protected global::UserControls_Config_ConfigTabPrg ConfigTabPrg;
    protected global::UserControls_Config_ConfigTabInterface ConfigTabInterface;
    protected global::UserControls_Config_ConfigTabShare ConfigTabShare;
    protected global::UserControls_Config_ConfigTabControl ConfigTabGraphics;
    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolderGraphics;
    protected global::UserControls_Config_ConfigTabFunctionDescriptionControl ConfigTabFunctionDesc;
    protected global::UserControls_Button ButtonIsCoolingSingle;
    protected global::UserControls_Button ButtonIsCoolingAll;
}
