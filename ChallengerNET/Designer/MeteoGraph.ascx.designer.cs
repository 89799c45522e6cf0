/// <summary>
/// The controls of ~/Panels/Computer/Assistants/SetMeteo/MeteoGraph.ascx (151), whose designer
/// file is missing.
/// </summary>
public partial class Panels_Computer_Assistants_SetMeteo_MeteoGraph
{
    protected global::System.Web.UI.WebControls.HiddenField HiddenMeteo;
    protected global::UserControls_GraphControl Graph;
}
