/// <summary>
/// The controls of ~/Panels/Computer/Assistants/Sharing/Sharing.aspx (006_part/src/Sharing.aspx).
/// </summary>
public partial class PanelsComputerAssistantsSubscriptionSharing
{
    protected global::Panels_Computer_Assistants_Sharing_SharingApiControl ShareApiControl;
}
