/// <summary>
/// Control declarations of ~/Panels/Computer/Assistants/Rooms/MapEntry.ascx (113): the controls its
/// markup holds.
/// </summary>
public partial class Panels_Computer_Assistants_Rooms_MapEntry
{
    protected global::UserControls_BootstrapButton ButtonShowHideRooms;
    protected global::System.Web.UI.UpdatePanel MapUpdatePanel;
    protected global::System.Web.UI.WebControls.PlaceHolder RoomPlaceHolder;
    protected global::System.Web.UI.WebControls.TextBox NewRoomTextBox;
    protected global::System.Web.UI.WebControls.Button HiddenAddNewRoomBtn;
    protected global::UserControls_BootstrapButton AddNewRoom;
}
