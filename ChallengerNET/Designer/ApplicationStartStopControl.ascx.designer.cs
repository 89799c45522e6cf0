/// <summary>
/// The controls of ~/UserControls/Config/ApplicationStartStopControl.ascx, which has neither markup
/// nor a generated class in the tree (App_Code/ASP builds the plainest); the common tab (178)
/// reads UpdatePanel from outside.
/// </summary>
public partial class UserControls_Config_ApplicationStartStopControl
{
    public global::System.Web.UI.UpdatePanel UpdatePanel;
    protected global::ASP.usercontrols_button_ascx StartStop;
}
