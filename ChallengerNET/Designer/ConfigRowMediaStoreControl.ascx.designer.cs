/// <summary>
/// The controls of ~/Panels/Computer/Media/Config/ConfigRowMediaStoreControl.ascx (167's markup).
/// </summary>
public partial class Panels_Computer_Media_Config_ConfigRowMediaStoreControl
{
    protected global::UserControls_Config_ConfigRowControl ConfigRowMediaStore;
    protected global::UserControls_Config_ConfigSubRowControl ConfigSubRowFilePath;
    protected global::System.Web.UI.WebControls.TextBox TextBoxFilePath;
    protected global::System.Web.UI.WebControls.Literal LiteralLastIndexDone;
    protected global::UserControls_Config_BoolControl BoolAutoScan;
    protected global::System.Web.UI.WebControls.TextBox TextBoxScanWaitAfterChangeInMin;
    protected global::System.Web.UI.WebControls.TextBox TextBoxDailyIndexHour;
    protected global::UserControls_Config_BoolControl BoolDailyIndexEnabled;
    protected global::UserControls_Config_ConfigSubRowControl ConfigSubRowDailyIndexHour;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivDeleteIndex;
    protected global::UserControls_Button ButtonDeleteMediaStore;
}
