/// <summary>
/// The controls of ~/mobile/Energy.aspx (107_ASP/src/Energy.aspx).
/// </summary>
public partial class Panels_Mobile_Energy
{
    protected global::System.Web.UI.UpdatePanel UpdatePanelMain;
    protected global::System.Web.UI.WebControls.HiddenField HiddenFieldLoadingTime;
    protected global::System.Web.UI.WebControls.HiddenField HiddenFieldSelectedMenuId;
    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolderMenus;
    protected global::System.Web.UI.UpdatePanel UpdatePanelContent;
    // An HtmlGenericControl: Mono 6.8 has no HtmlIframe and makes the iframe so.
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl IFrame;
}
