/// <summary>
/// The controls of ~/UserControls/Config/ConfigRowControl.ascx (092_ASP/src/configrowcontrol.ascx).
/// </summary>
public partial class UserControls_Config_ConfigRowControl
{
    protected global::System.Web.UI.HtmlControls.HtmlTableCell TdTitle;
    protected global::System.Web.UI.WebControls.Literal LiteralTitle;
    protected global::System.Web.UI.WebControls.Literal LiteralSubtitle;
    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolderHeader;
    protected global::System.Web.UI.HtmlControls.HtmlTableCell TdContent;
    protected global::System.Web.UI.WebControls.PlaceHolder placeHolderContent;
}
