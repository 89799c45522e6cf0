/*
 * Shows one map as a button whose label is the map's description and room count, with a RoomEntry
 * child control for each distinct, non-blank room name in Map.Rooms. Map must be set before
 * Page_Load, because both Page_Load and Page_PreRender read it. Page_Load builds the initial room
 * controls. If a postback such as AddNewRoomBtn_OnClick adds rooms, Page_PreRender adds controls
 * for the new rooms. It then registers a script that rewrites the visible label on the client.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Web;
using System.Web.UI;
using HouseBaseData.Maps;

public partial class Panels_Computer_Assistants_Rooms_MapEntry : System.Web.UI.UserControl
{
    protected void Page_Load(object sender, EventArgs e)
    {
        ButtonShowHideRooms.Text = Map.LocalizedDescription;
        foreach (string item in Map.Rooms)
        {
            // Blank names and repeats are skipped, so ["Kitchen", "", "Kitchen"] gives one control
            // and a count of 1.
            if (!string.IsNullOrWhiteSpace(item) && !_rooms.Contains(item))
            {
                this._rooms.Add(item);
                Panels_Computer_Assistants_Rooms_RoomEntry uc = (Panels_Computer_Assistants_Rooms_RoomEntry)this.LoadControl("RoomEntry.ascx");
                uc.RoomName = item;
                uc.Map = this.Map.EntryName;
                RoomPlaceHolder.Controls.Add(uc);
            }
        }
        this.ButtonShowHideRooms.Text += " (" + _rooms.Count + ")";
    }
    protected void Page_PreRender(object sender, EventArgs e)
    {
        // A mismatch means rooms were added after Page_Load in this request, for example by
        // AddNewRoomBtn_OnClick.
        if (Map.Rooms.Count != _rooms.Count)
        {
            foreach (string item in Map.Rooms)
            {
                if (!string.IsNullOrWhiteSpace(item) && !_rooms.Contains(item))
                {
                    this._rooms.Add(item);
                    Panels_Computer_Assistants_Rooms_RoomEntry uc = (Panels_Computer_Assistants_Rooms_RoomEntry)this.LoadControl("RoomEntry.ascx");
                    uc.RoomName = item;
                    uc.Map = this.Map.EntryName;
                    RoomPlaceHolder.Controls.Add(uc);
                }
            }
            var miao = this.Map.DisplayName + " (" + _rooms.Count + ")"; 
            // The name is HTML-encoded and then JavaScript-encoded so it can sit inside the
            // single-quoted .html() argument.
            string script = "$('#" + this.ButtonShowHideRooms.ClientID+  "_bootbtn').closest('.mainMapDiv').find('.mapEntryDiv').find('.spanDivLabel').html('"+ HttpUtility.JavaScriptStringEncode(HttpUtility.HtmlEncode(miao)) +"');if(console)console.log('here: "+ ButtonShowHideRooms.ClientID +"');";
            this.ButtonShowHideRooms.SetText(this.Map.DisplayName + " (" + _rooms.Count + ") after");
          // Registering against MapUpdatePanel lets the script run after a partial update as well.
          ScriptManager.RegisterStartupScript(MapUpdatePanel, GetType(), "changeMainText", script, true);
        }
    }

    /// <summary>
    /// Holds the room names that already have controls in this request; it starts empty on each
    /// request.
    /// </summary>
    private List<string> _rooms = new List<string>();

    public HouseBaseData.Maps.HBMap Map { get; set; }

    public List<HouseBaseData.HBDevice> AllElements { get; set; }
    protected void AddNewRoomBtn_OnClick(object sender, EventArgs e)
    {
        Map.AddRoomToMap(NewRoomTextBox.Text);
        // Refreshes the panel so the controls added in PreRender reach the browser.
        MapUpdatePanel.Update();
    }
}
