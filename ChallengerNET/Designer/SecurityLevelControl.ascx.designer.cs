/// <summary>
/// The level buttons of ~/UserControls/Config/SecurityLevelControl.ascx, which its generated class
/// (092_ASP/src/ASP/SecurityLevelControl.ascx.cs) sets and whose designer file is not in the tree.
/// </summary>
public partial class UserControls_Config_SecurityLevelControl
{
    protected global::ASP.usercontrols_button_ascx ButtonLevel0;
    protected global::ASP.usercontrols_button_ascx ButtonLevel1;
    protected global::ASP.usercontrols_button_ascx ButtonLevel2;
    protected global::ASP.usercontrols_button_ascx ButtonLevel3;
    protected global::ASP.usercontrols_button_ascx ButtonLevel4;
    protected global::ASP.usercontrols_button_ascx ButtonLevel5;
    protected global::ASP.usercontrols_button_ascx ButtonLevel6;
    protected global::ASP.usercontrols_button_ascx ButtonLevel7;
    protected global::ASP.usercontrols_button_ascx ButtonLevel8;
    protected global::ASP.usercontrols_button_ascx ButtonLevel9;
}
