// The control declarations of ~/Panels/Computer/InfoPanel/ShowInfoPanel.aspx (020's code-behind has no designer file).
public partial class Panels_Computer_InfoPanel_ShowInfoPanel
{
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl title;
    protected global::ASP.usercontrols_button_ascx ButtonConfig;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl div_siteurl;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl iframe_siteurl;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl div_sitescript;
    protected global::System.Web.UI.HtmlControls.HtmlImage img_content;
}
