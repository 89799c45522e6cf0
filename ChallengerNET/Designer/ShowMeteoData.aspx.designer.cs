/// <summary>
/// The controls of ~/Panels/Computer/Assistants/SetMeteo/ShowMeteoData.aspx (096), whose designer
/// file is missing.
/// </summary>
public partial class Panels_Computer_Assistants_SetMeteo_ShowMeteoData
{
    protected global::ASP.usercontrols_button_ascx buttonBack;
    protected global::System.Web.UI.WebControls.Label Desc;
    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolderShowMeteoData;
    protected global::Panels_Computer_Assistants_SetMeteo_MeteoGraph Graph;
}
