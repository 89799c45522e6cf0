/// <summary>
/// The controls of ~/Panels/Computer/Main/PopUpUnlicensed.aspx that its generated class (023)
/// builds.
/// </summary>
public partial class Panels_Computer_Main_PopUpUnlicensed
{
    protected global::ASP.usercontrols_button_ascx ButtonBuyLicense;
    protected global::ASP.usercontrols_button_ascx ButtonBuyServer;
    protected global::ASP.usercontrols_button_ascx ButtonSearchIntegrator;
    protected global::ASP.usercontrols_button_ascx ButtonClose;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivClose;
}
