/// <summary>
/// The controls of ~/Panels/Computer/Assistants/Scenes/ConfigScene.aspx (119), whose markup is
/// written plainest in Site/ (the code-behind declares none).
/// </summary>
public partial class Panels_Computer_Assistants_Scenes_ConfigScene
{
    protected global::System.Web.UI.WebControls.HiddenField HiddenFieldisLive;
    protected global::System.Web.UI.WebControls.TextBox DescriptionTextBox;
    protected global::UserControls_RoomAssign RoomAssign;
    protected global::UserControls_Button ButtonDelete;
    protected global::UserControls_Config_PrgEditControl ScenePrgOn;
    protected global::UserControls_Config_PrgEditControl ScenePrgOff;
    protected global::UserControls_MultiButtonControl SelectButtons;
    protected global::System.Web.UI.WebControls.Panel PanelAddElementToScene;
    protected global::System.Web.UI.WebControls.DropDownList SelectDropdown;
    protected global::System.Web.UI.WebControls.PlaceHolder ApiShareBoolPlaceHolder;
    protected global::System.Web.UI.WebControls.PlaceHolder ScenePlaceHolder;
    protected global::Panels_Computer_Assistants_IdentityManagement_RoundButtonControl newLive;
    protected global::System.Web.UI.WebControls.Label LiveLabel;
}
