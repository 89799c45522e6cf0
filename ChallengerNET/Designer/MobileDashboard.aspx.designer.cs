/// <summary>
/// The controls of ~/mobile/Dashboard.aspx (markup in Site/mobile/Dashboard.aspx).
/// </summary>
public partial class mobile_Dashboard
{
    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolderMenus;
    // An HtmlGenericControl: Mono 6.8 has no HtmlIframe and makes the iframe so.
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl IFrame;
}
