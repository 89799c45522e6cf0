/// <summary>
/// The controls of ~/Panels/Computer/Assistants/SetMeteo/MeteoTrigger.ascx (151_ASP/src/MeteoTrigger.ascx).
/// </summary>
public partial class Panels_Computer_Assistants_SetMeteo_MeteoTrigger
{
    protected global::System.Web.UI.WebControls.HiddenField TriggerName;
    protected global::System.Web.UI.WebControls.HiddenField ValueUpThreshold;
    protected global::System.Web.UI.WebControls.HiddenField ValueDownThreshold;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivMain;
    protected global::System.Web.UI.WebControls.Panel upperLimitPanel;
    protected global::System.Web.UI.WebControls.Panel DragArea;
    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolderIcons;
    protected global::System.Web.UI.WebControls.Panel LowerDisPanel;
    protected global::System.Web.UI.WebControls.Button newEditButtonClick;
}
