/// <summary>
/// The controls 174_part/src/PopUpDuplicate.aspx declares, which have no designer file in the tree.
/// </summary>
public partial class Panels_Computer_Assistants_Common_PopUpDuplicate
{
    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolderTitle;
    protected global::System.Web.UI.WebControls.Literal LiteralOldName;
    protected global::System.Web.UI.WebControls.TextBox TextBoxNewName;
    protected global::System.Web.UI.WebControls.CustomValidator cusCustom;
    protected global::ASP.usercontrols_button_ascx ButtonDuplicate;
    protected global::ASP.usercontrols_button_ascx ButtonClose;
}
