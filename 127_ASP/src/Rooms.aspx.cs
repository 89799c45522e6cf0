using System;
using System.Web.SessionState;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using HouseBaseData;
using HouseBaseData.Maps;

/// <summary>
/// The rooms assistant: lists the rooms of every map and assigns the devices that have no room yet
/// to one.
/// </summary>
public class Panels_Computer_Assistants_Rooms_Rooms : Visi2PageBase, IRequiresSessionState
{
    protected UserControls_BootstrapButton AutoAddAllRooms;
    protected PlaceHolder MainPlaceHolder;
    protected UserControls_BootstrapButton ShowMIssingElements;
    protected Button HiddenBtnToShowMissingElements;
    protected HtmlGenericControl MissingElementDiv;
    protected PlaceHolder MissingPlaceHolder;
    protected Button SaveRoomAssignments;
    protected HtmlGenericControl PopUpMissing;
    protected HiddenField HiddenEntries;

    protected void Page_Load(object sender, EventArgs e)
    {
        // One map entry per map: its rooms (RoomEntry rows) and the box for a new room.
        foreach (HBMap map in HBMap.FindAll())
        {
            var entry = (Panels_Computer_Assistants_Rooms_MapEntry)LoadControl("MapEntry.ascx");
            entry.Map = map;
            MainPlaceHolder.Controls.Add(entry);
        }

        LoadMissingElements();
    }

    /// <summary>
    /// One room picker for each device without a room.
    /// </summary>
    private void LoadMissingElements()
    {
        MissingPlaceHolder.Controls.Clear();
        foreach (HBDevice device in HBDevice.FindAll())
        {
            if (!string.IsNullOrWhiteSpace(device.ReadText("Room", "", false)))
                continue;

            var assign = (Panels_Computer_Assistants_Rooms_AsignDeviceToRoom)LoadControl(typeof(ASP.panels_computer_assistants_rooms_asigndevicetoroom_ascx), null);
            assign.ID = "Missing" + MissingPlaceHolder.Controls.Count;
            assign.Node = device;
            MissingPlaceHolder.Controls.Add(assign);
        }
    }

    protected void ShowMIssingElements_OnClick(object sender, EventArgs e)
    {
        PopUpMissing.Attributes["class"] = "popUpMissing p-5 w-100";
    }

    protected void SaveRoomAssignments_OnClick(object sender, EventArgs e)
    {
        foreach (Panels_Computer_Assistants_Rooms_AsignDeviceToRoom assign in MissingPlaceHolder.Controls)
        {
            string room = assign.RoomControl.CurrentSelected;
            if (!string.IsNullOrEmpty(room))
                assign.Node.WriteText("Room", room, false);
        }

        LoadMissingElements();
    }
}
