/// <summary>
/// The controls of ~/Panels/Computer/PopUps/PopUpDisplayReferences.ascx (075_part/src/PopUpDisplayReferences.ascx).
/// </summary>
public partial class Panels_Computer_PopUps_PopUpDisplayReferences
{
    protected global::System.Web.UI.WebControls.Panel ContentBlocker;
    protected global::System.Web.UI.HtmlControls.HtmlImage AniamtedLoading;
    protected global::System.Web.UI.WebControls.Panel PopUpSimple;
    protected global::System.Web.UI.WebControls.Label PopUpTitle;
    protected global::System.Web.UI.WebControls.Label DescriptionLabel;
    protected global::System.Web.UI.WebControls.Label DescriptionLabel2;
    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolderLinks;
    protected global::ASP.usercontrols_button_ascx DiscardClicked;
}
