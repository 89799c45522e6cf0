/// <summary>
/// The controls of ~/mobile/Assistants/Timeswitch/TimeSwitchTime.ascx (064's code-behind and markup).
/// </summary>
public partial class mobile_Assistants_Timeswitch_TimeSwitchTime
{
    protected global::System.Web.UI.WebControls.HiddenField hiddenFieldIndex;
    protected global::System.Web.UI.WebControls.HiddenField hiddenFieldName;
    protected global::UserControls_BootstrapButton timeBtn;
    protected global::UserControls_BootstrapButton DeleteBtn;
}
