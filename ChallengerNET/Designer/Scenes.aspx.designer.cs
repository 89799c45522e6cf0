/// <summary>
/// The controls of ~/Panels/Computer/Assistants/Scenes/Scenes.aspx (033_part/src/Scenes.aspx).
/// </summary>
public partial class Panels_Computer_Assistants_Scenes_Scenes
{
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivShowTitle;
    protected global::System.Web.UI.UpdatePanel MainUpdatePanel;
    protected global::System.Web.UI.WebControls.Panel SceneContainer;
    protected global::System.Web.UI.WebControls.PlaceHolder ScenePlaceHolder;
    protected global::Panels_Computer_Assistants_Scenes_SceneControl SceneControlAdd;
}
