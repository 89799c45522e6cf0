/// <summary>
/// The controls of ~/mobile/Assistants/Timeswitch/TimeswitchEntryTime.ascx
/// (064_part/src/TimeswitchEntryTime.ascx) that its code-behind uses.
/// </summary>
public partial class mobile_Assistants_Timeswitch_TimeswitchEntryTime
{
    protected global::System.Web.UI.WebControls.Panel Left;
    protected global::System.Web.UI.WebControls.Label LabelLeft;
    protected global::System.Web.UI.WebControls.Panel Right;
    protected global::System.Web.UI.WebControls.Label LabelRight;
}
