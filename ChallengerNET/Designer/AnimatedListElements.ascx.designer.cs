// The controls the generated class ASP.usercontrols_animatedlistelements_ascx (App_Code/ASP)
// builds; the code-behind (083_ASP/src/AnimatedListElements.ascx.cs) has no designer file.
public partial class UserControls_AnimatedListElements
{
    protected global::System.Web.UI.WebControls.Panel MainPanel;
    protected global::System.Web.UI.WebControls.Panel ElementPanel;
    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolderElements;
    protected global::System.Web.UI.WebControls.HiddenField ActValue;
    protected global::System.Web.UI.WebControls.Button ButtonClick;
}
