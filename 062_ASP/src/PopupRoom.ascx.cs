/*
 * Shows a room name and, on load, tags its toggle button with the map and room name.
 */
using System;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using HouseBaseData;

public class Panels_Computer_Assistants_Rooms_PopupRoom : System.Web.UI.UserControl
{
    protected Label RoomLabel;
    protected ASP.usercontrols_bootstrapbutton_ascx popRoom;

    public string Name { get; set; }
    public string MapName { get; set; }

    protected void Page_Load(object sender, EventArgs e)
    {
        RoomLabel.Text = Name;
        // For MapName Ground and Name Kitchen, the attribute value is Ground|Kitchen.
        popRoom.SetAttribute("name", MapName + "|" + Name);
    }
}
