/// <summary>
/// The controls of ~/Panels/Computer/Main/PopUpLanguage.aspx (070_part/src/PopUpLanguage.aspx).
/// </summary>
public partial class Panels_Computer_Main_PopUpLanguage
{
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl divbuttons;
    protected global::ASP.usercontrols_button_ascx ButtonClose;
}
