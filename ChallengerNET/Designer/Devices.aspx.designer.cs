/// <summary>
/// The controls of ~/Panels/Computer/Assistants/Devices/Devices.aspx (146_part/src/Devices.aspx).
/// </summary>
public partial class Panels_Computer_Assistants_Devices_Devices
{
    protected global::System.Web.UI.UpdatePanel UpdatePanel;
    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolderTableContent;
    protected global::UserControls_Button ButtonNew;
}
