/*
 * Fills a popup with the map title and one PopupRoom control per entry in RoomNames, passing each
 * control its room name and MapName. All three properties must be set before Page_Load, and the
 * names are used unfiltered.
 */
using System;
using System.Collections.Generic;


public partial class Panels_Computer_Assistants_Rooms_PopupMap : System.Web.UI.UserControl
{
    protected void Page_Load(object sender, EventArgs e)
    {
        mapTitle.Text = MapDisplayName;
        foreach (var item in RoomNames)
        {
            Panels_Computer_Assistants_Rooms_PopupRoom uc = (Panels_Computer_Assistants_Rooms_PopupRoom)this.LoadControl("PopupRoom.ascx");
            uc.Name = item;
            uc.MapName = this.MapName;
            RoomPlaceHolder.Controls.Add(uc);
        }
    }

    public string MapName { get; set; }

    public string MapDisplayName { get; set; }

    public List<string> RoomNames { get; set; }
}
