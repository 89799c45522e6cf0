/// <summary>
/// The controls of ~/Panels/Computer/Assistants/Metering/MeterTrigger.ascx (066's markup) that its
/// code-behind uses; the part has no designer file.
/// </summary>
public partial class Panels_Computer_Assistants_Metering_MeterTrigger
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
