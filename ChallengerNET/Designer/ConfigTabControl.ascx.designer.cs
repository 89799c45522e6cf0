/// <summary>
/// The controls of ~/UserControls/Config/ConfigTabControl.ascx (092_ASP/src/ConfigTabControl.ascx).
/// </summary>
public partial class UserControls_Config_ConfigTabControl
{
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivTab;
    protected global::System.Web.UI.UpdatePanel UpdatePanelMain;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivHeader;
    protected global::System.Web.UI.WebControls.Panel topBarTitlePanel;
    protected global::System.Web.UI.WebControls.Literal LiteralTitle;
    protected global::System.Web.UI.WebControls.Literal LiteralSubtitle;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl SpanButtonRefresh1;
    protected global::ASP.usercontrols_button_ascx ButtonUpdate1;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl SpanButtonBack1;
    protected global::ASP.usercontrols_button_ascx ButtonBack1;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl SpanButtonSave1;
    protected global::ASP.usercontrols_button_ascx ButtonSave1;
    protected global::System.Web.UI.WebControls.PlaceHolder placeHolderContent;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivFooter;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl SpanButtonRefresh2;
    protected global::ASP.usercontrols_button_ascx ButtonUpdate2;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl SpanButtonBack2;
    protected global::ASP.usercontrols_button_ascx ButtonBack2;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl SpanButtonSave2;
    protected global::ASP.usercontrols_button_ascx ButtonSave2;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivAnim;
    protected global::System.Web.UI.HtmlControls.HtmlImage AniamtedLoading;
}
