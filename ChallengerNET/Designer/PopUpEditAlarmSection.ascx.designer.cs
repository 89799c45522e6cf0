// The controls of 067_part/src/PopUpEditAlarmSection.ascx; its code-behind
// (067_part/src/PopUpEditAlarmSection.ascx.cs) has no designer file.
public partial class Panels_Computer_Assistants_Alarm_PopUpEditAlarmSection
{
    protected global::System.Web.UI.WebControls.Panel ContentBlocker;
    protected global::System.Web.UI.WebControls.Panel PopUpSimple;
    protected global::System.Web.UI.WebControls.Label PopUpTitle;
    protected global::System.Web.UI.WebControls.Label DescriptionLabel;
    protected global::System.Web.UI.WebControls.TextBox InputTextbox;
    protected global::System.Web.UI.WebControls.Label DescriptionLabelAutoReset;
    protected global::System.Web.UI.WebControls.TextBox AutoResetTextBox;
    protected global::System.Web.UI.WebControls.Label DescriptionLabelTwo;
    protected global::System.Web.UI.WebControls.CheckBox CheckBoxAlwaysOn;
    protected global::System.Web.UI.WebControls.Label DescriptionLabelDelete;
    protected global::UserControls_Button DeleteAlarmSection;
    protected global::UserControls_Button SaveClicked;
    protected global::UserControls_Button DiscardClicked;
}
