/// <summary>
/// The controls of ~/Panels/Computer/Assistants/TimeSwitch/ConfigTimeSwitch.aspx (056's code-behind; markup
/// written in Site/).
/// </summary>
public partial class Panels_Computer_Assistants_TimeSwitch_ConfigTimeSwitch
{
    protected global::UserControls_Config_ConfigTabControl ConfigTabTimeSwitch;
    protected global::System.Web.UI.WebControls.TextBox TextBoxDescription;
    protected global::Panels_Computer_Assistants_TimeSwitch_WeekControl Week;
    protected global::UserControls_Button ButtonAlways;
    protected global::System.Web.UI.WebControls.DropDownList MonthFrom;
    protected global::System.Web.UI.WebControls.DropDownList DayFrom;
    protected global::System.Web.UI.WebControls.DropDownList MonthTo;
    protected global::System.Web.UI.WebControls.DropDownList DayTo;
    protected global::System.Web.UI.WebControls.TextBox textBoxIndex;
    protected global::System.Web.UI.UpdatePanel UpdatePanelEntries;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivEntriesHeader;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivEntriesNone;
    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolderEntries;
    protected global::System.Web.UI.WebControls.Label LabelErrorEntries;
    protected global::UserControls_Button ButtonNewEntry;
    protected global::UserControls_Button ButtonDeleteAllEntries;
    protected global::mobile_Assistants_Timeswitch_TimeAssistant TimeAssistant;
    protected global::UserControls_Button ButtonDeleteTimeSwitch;
    protected global::System.Web.UI.WebControls.TextBox URL_TextBox;

    public new global::MasterPages_Config Master
    {
        get { return (global::MasterPages_Config)base.Master; }
    }
}
