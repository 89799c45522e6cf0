/// <summary>
/// The controls of ~/Panels/Computer/Assistants/Sharing/SharingEntryControl.ascx (039_part/src/SharingEntryControl.ascx).
/// </summary>
public partial class Panels_Computer_Assistants_Sharing_SharingEntryControl
{
    protected global::System.Web.UI.WebControls.Label DescriptionLabel;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl entryNameDiv;
    protected global::System.Web.UI.WebControls.Label EntryNameLabel;
    protected global::System.Web.UI.WebControls.PlaceHolder ApiShareBoolPlaceHolder;
}
