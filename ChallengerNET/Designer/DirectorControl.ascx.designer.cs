/// <summary>
/// The controls of ~/UserControls/Config/DirectorControl.ascx (as 092's generated class builds them).
/// </summary>
public partial class UserControls_Config_DirectorControl
{
    protected global::System.Web.UI.WebControls.HiddenField ActualValue;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl ContentPreset;
    protected global::System.Web.UI.WebControls.Label LabelValue;
    protected global::System.Web.UI.WebControls.Label LabelUnit;
    protected global::UserControls_Button ButtonUp;
    protected global::UserControls_Button ButtonUp2;
    protected global::UserControls_Button ButtonDown;
    protected global::UserControls_Button ButtonDown2;
}
