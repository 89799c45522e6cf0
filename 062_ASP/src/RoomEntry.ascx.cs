/*
 * Loads a room name into the edit box and into a hidden copy, tags the buttons with the map, and
 * sets up the delete confirmation.
 */
using System;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using HouseBaseData;

public class Panels_Computer_Assistants_Rooms_RoomEntry : System.Web.UI.UserControl
{
    protected HiddenField HiddenOrig;
    protected TextBox RoomTextBox;
    protected ASP.usercontrols_bootstrapbutton_ascx DeleteRoom;
    protected ASP.usercontrols_bootstrapbutton_ascx ChangeRoomName;

    public string RoomName { get; set; }

    public string Map { get; set; }

    protected void Page_Load(object sender, EventArgs e)
    {
        // There is no postback check, so every load resets both the text box and the hidden copy
        // to RoomName.
        RoomTextBox.Text = RoomName;
        HiddenOrig.Value = RoomName;

        ChangeRoomName.SetAttribute("map", Map);
        
        DeleteRoom.SetAttribute("map", Map);
        // Replaces the empty declared handler. It passes the resourced confirmation text,
        // removeRoom and the button to a client-side confirm callback.
        DeleteRoom.ClientClick = "altavioConfirmClientCallback(this, '" + Resources.Resource.CONFIG_ROOM_CONFIRM_DELETE + "', false, removeRoom, $(this));";
    }

}
