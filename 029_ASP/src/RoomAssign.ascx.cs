/*
 * Fills a list box with rooms from all maps, or from the one map whose `EntryName` equals
 * `LimitToMap` ignoring case, plus a "none" entry and, unless disallowed, an add-new entry. The
 * chosen room is kept in a hidden field exposed as `CurrentRoom`. `OnClick` resolves the choice:
 * typed text wins, and "{new}" only reveals the add-room panel. With `AutoSave` the handler runs
 * on every selection change and writes the room to `Node`.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Web;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using HouseBaseData;
using Maps = HouseBaseData.Maps;

public class UserControls_RoomAssign : System.Web.UI.UserControl {
	protected HiddenField HiddenSelectedRoom;
	protected Button BtnSaveRoom;
	protected ListBox RoomDropDownList;
	protected TextBox NewRoomTxtBox;
	protected HtmlGenericControl SaveDiv;
	protected HtmlGenericControl resetDiv;
	protected HtmlGenericControl AddNewRoom;

	public String LimitToMap { get; set; }


	public string CurrentRoom {
		get{ return HiddenSelectedRoom.Value; }
		set{ HiddenSelectedRoom.Value = value; }
	}

	public string CurrentSelected {
		get{ return RoomDropDownList.SelectedValue; }
		set{ RoomDropDownList.SelectedValue = value; }
	}


	public HBNode Node{ get; set; }
	public Boolean AutoSave{ get; set; }
	public Boolean DisallowAddNew{ get; set; }




	protected void Page_Load(object sender, EventArgs e) {
		// Items survive postbacks, so each addition in `Page_Load` first checks for an existing
		// entry to avoid duplicates.
		if( RoomDropDownList.Items.FindByValue(string.Empty) == null ) {
			RoomDropDownList.Items.Add(new ListItem(Resources.Resource.CHOICE_NONE, string.Empty));
		}


		List<Maps.HBMap> maps = Maps.HBMap.FindAll();


		if( String.IsNullOrWhiteSpace(LimitToMap) ) {
			foreach( Maps.HBMap map in Maps.HBMap.FindAll() ) {
				foreach( String room in map.Rooms ) {
					// `ListItem` equality compares both text and value, so a room that appears in
					// maps with different display names gets one entry per map.
					ListItem item = new ListItem(room + " (" + map.LocalizedDisplayName + ")", room);
					if( !RoomDropDownList.Items.Contains(item) ) {
						RoomDropDownList.Items.Add(item);
					}
				}
			}
		}
		else if( maps.Any(o => o.EntryName.Equals(LimitToMap, StringComparison.CurrentCultureIgnoreCase)) ) {
			Maps.HBMap map = maps.First(o => o.EntryName.Equals(LimitToMap, StringComparison.CurrentCultureIgnoreCase));
			foreach( String room in map.Rooms ) {
				ListItem item = new ListItem(room);
				if( !RoomDropDownList.Items.Contains(item) ) {
					RoomDropDownList.Items.Add(item);
				}
			}
		}


		// Only on first load is the stored room applied; on postback the list keeps the user's
		// selection.
		if( !IsPostBack ) {
			string selectedValue = HiddenSelectedRoom.Value;

			Visi2Helper.ListBoxSelectOrInsertValue(RoomDropDownList, selectedValue);
		}


		if( !DisallowAddNew ) {
			ListItem addNewItem = new ListItem(Resources.Resource.CONFIG_ROOMS_NEW_ROOM, "{new}");
			if( !RoomDropDownList.Items.Contains(addNewItem) ) {
				RoomDropDownList.Items.Add(addNewItem);
			}
		}
		// Event wiring is not persisted across requests, so the handler is attached on every load;
		// it must happen before change events fire.
		if( AutoSave ) {
			RoomDropDownList.AutoPostBack = true;
			RoomDropDownList.SelectedIndexChanged += new EventHandler(OnClick);
		}
	}





	protected void OnClick(Object sender, EventArgs e) {
		string newRoomText = NewRoomTxtBox.Text;

		string selectedRoom = newRoomText;

		if( String.IsNullOrWhiteSpace(newRoomText) ) {
			selectedRoom = RoomDropDownList.SelectedValue;
			// Shows the new-room input and returns without saving, so "{new}" never becomes the
			// current room.
			if( selectedRoom == "{new}" ) {
				AddNewRoom.Visible = true;
				AddNewRoom.Style.Remove("display");
				return;
			}
		}
		else {
			string posp = Node.ReadText("PosP", "", false);

			// The room is added to a map only when the node has a "PosP" value; otherwise it is
			// still selected below.
			if( !String.IsNullOrWhiteSpace(posp) ) {
				Maps.HBMap.AddRoomToMap(posp, newRoomText);
			}
		}

		NewRoomTxtBox.Text = "";
		AddNewRoom.Visible = false;

		CurrentRoom = selectedRoom;
		if( AutoSave ) {
			Node.WriteText("Room", selectedRoom, false);
		}

		// Ensures a newly typed room is present as a plain item before it is selected.
		if( !RoomDropDownList.Items.Contains(new ListItem(selectedRoom)) ) {
			RoomDropDownList.Items.Add(new ListItem(selectedRoom));
		}

		Visi2Helper.ListBoxSelectOrInsertValue(RoomDropDownList, selectedRoom);
	}
}
