/// <summary>
/// The controls of ~/UserControls/AnimatedListElements.ascx (083), which its generated class
/// (App_Code/ASP/W9b/usercontrols_animatedlistelements_ascx.cs) builds: the list's panels, the
/// place of its elements and the selected element.
/// </summary>
public partial class UserControls_AnimatedListElements
{
    protected global::System.Web.UI.WebControls.Panel MainPanel;
    protected global::System.Web.UI.WebControls.Panel ElementPanel;
    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolderElements;
    protected global::System.Web.UI.WebControls.HiddenField ActValue;
}
