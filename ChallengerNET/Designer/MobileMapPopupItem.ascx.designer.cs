/// <summary>
/// The controls of ~/mobile/UserControls/MobileMapPopupItem.ascx (103's code-behind declares none):
/// the item's picture, name, position button and the box that links to the positioning page.
/// </summary>
public partial class Mobile_UserControls_MobileMapPopupItem
{
    protected global::System.Web.UI.HtmlControls.HtmlImage Image;
    protected global::System.Web.UI.WebControls.Label LabelTitle;
    protected global::System.Web.UI.HtmlControls.HtmlButton ButtonGps;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivItem;
}
