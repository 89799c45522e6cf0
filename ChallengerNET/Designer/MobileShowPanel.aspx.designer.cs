/// <summary>
/// The controls of ~/mobile/ShowPanel.aspx (markup in Site/mobile/ShowPanel.aspx).
/// </summary>
public partial class Panels_Mobile_ShowPanel
{
    protected global::System.Web.UI.WebControls.HiddenField HiddenFieldLoadingTime;
    protected global::System.Web.UI.WebControls.HiddenField HiddenFieldSelectedMenuId;
    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolderMenus;
    // An HtmlGenericControl: Mono 6.8 has no HtmlIframe and makes the iframe so.
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl IFrame;
}
