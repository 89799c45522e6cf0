/// <summary>
/// The controls of ~/Panels/Computer/Assistants/Status/Status.aspx (050_ASP/src/Status.aspx).
/// </summary>
public partial class Panels_Computer_Assistants_Status_Status
{
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivShowTitle;
    protected new global::System.Web.UI.WebControls.Label Title;
    protected global::System.Web.UI.UpdatePanel UpdatePanelMain;
    protected global::System.Web.UI.WebControls.PlaceHolder StatePlaceholder;
    protected global::System.Web.UI.WebControls.Panel EditPanel;
    protected global::System.Web.UI.WebControls.Button newEditButtonClick;
    protected global::ASP.usercontrols_bootstrapbutton_ascx ShowAllBtn;
    protected global::System.Web.UI.WebControls.PlaceHolder HiddenStates;
    protected global::System.Web.UI.UpdatePanel UpdatePanelAutoPostBack;
    protected global::System.Web.UI.Timer TimerAutoPostBack;
}
