/// <summary>
/// The controls of ~/Panels/Computer/Assistants/SetMeteo/MeteoTriggers.ascx (096_part/src/MeteoTriggers.ascx).
/// </summary>
public partial class Panels_Computer_Assistants_SetMeteo_MeteoTriggers
{
    protected global::System.Web.UI.WebControls.Label TopLabel;
    protected global::System.Web.UI.WebControls.Label BotLabel;
    protected global::System.Web.UI.WebControls.Button addTriggerButton;
    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolderTriggers;
}
