/// <summary>
/// Control declarations of ~/Panels/Computer/Assistants/Rooms/PopupMap.ascx (113): the controls its
/// markup holds.
/// </summary>
public partial class Panels_Computer_Assistants_Rooms_PopupMap
{
    protected global::System.Web.UI.WebControls.Label mapTitle;
    protected global::System.Web.UI.WebControls.PlaceHolder RoomPlaceHolder;
}
