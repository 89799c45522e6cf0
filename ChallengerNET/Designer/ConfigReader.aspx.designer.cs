/// <summary>
/// The controls of ~/Panels/Computer/Assistants/SetReader/ConfigReader.aspx (markup in Site/, after 187's
/// generated class).
/// </summary>
public partial class Panels_Computer_Assistants_SetReader_ConfigReader
{
    protected global::UserControls_Config_ConfigTabCommon ConfigTabCommon;
    protected global::UserControls_Config_ConfigRowCustomParametersControl ConfigRowCustomParameters;
    protected global::System.Web.UI.WebControls.Panel ConfigRowSyncDescription;
    protected global::System.Web.UI.WebControls.Label ConfigRowSyncDescriptionLabel;
    protected global::UserControls_Button ButtonSync;
    protected global::UserControls_Config_ConfigRowControl ConfigRowSyncType;
    protected global::System.Web.UI.WebControls.Label LabelStatus;
    protected global::UserControls_Button ButtonUpdate;
    protected global::System.Web.UI.UpdatePanel UpdatePanelStatus;
    protected global::UserControls_Config_ConfigRowControl ConfigRowSyncStatus;
    protected global::UserControls_Button ButtonJumpToPersons;
    protected global::UserControls_Config_ConfigRowControl ConfigRow1;
    protected global::UserControls_Config_ConfigTabControl ConfigTabReader;
    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolderKeys;
    protected global::System.Web.UI.WebControls.TextBox TextBoxNewKey;
    protected global::System.Web.UI.WebControls.Label LabelError;
    protected global::UserControls_Button ButtonNewKey;
    protected global::System.Web.UI.WebControls.Button ButtonRefreshKeys;
    protected global::UserControls_Config_ConfigRowControl ConfigRowNewKey;
    protected global::UserControls_Config_ConfigTabControl ConfigTabKeys;
    protected global::UserControls_Config_ConfigTabVisualisation ConfigTabVisu;
    protected global::UserControls_Config_ConfigTabPrg ConfigTabPrg;
    protected global::UserControls_Config_ConfigTabInterface ConfigTabInterface;
    protected global::UserControls_Config_ConfigTabFunctionDescriptionControl ConfigTabFunctionDesc;
}
