/*
 * Adds a queued zero-config device, chosen by the "Name" query value, to a map from a popup page.
 * Page_Init loads the queued device and fills the labels, image and map list. InitMaps preselects
 * the map whose entry name matches the tab cookie. On insert, the chosen map, or a newly named one
 * built by CreateNewMap, is written to the node's PosP with a fixed 50px position, and a startup
 * script closes the popup and shows that map. Exceptions raised during insert appear in DivError
 * instead of escaping the page.
 */
using System;
using System.IO;
using System.Web.UI;
using System.Web.UI.WebControls;
using HouseBaseData;
using HouseBaseData.Controls;
using HouseBaseData.Maps;
using InterfacesAndClasses;

public partial class Panels_Computer_ZeroConfig_PopUpSingleInsert : Visi2PageBase, System.Web.SessionState.IRequiresSessionState
{
    /// <summary>
    /// Resolved in Page_Init on every request; the insert handler relies on it being non-null,
    /// because Page_Init throws otherwise.
    /// </summary>
    private HBZeroConfigNewDevice _newDevice;

    protected void Page_Init(object sender, EventArgs e)
	{
		if (!String.IsNullOrEmpty(Request.QueryString["Name"]))
		{
			_newDevice = HBZeroConfigNewDevice.GetNewDeviceInQueue(Visi2Helper.UrlDecode(Request.QueryString["Name"]));
		}

        Master.SetDefaultButton(ButtonInsert);

		// A missing or empty Name leaves _newDevice null and stops the page here; a name whose
		// device no longer exists stops at the next check.
		if (_newDevice == null)
		{
			throw new ArgumentException("Name must be defined!");
		}
		if (!_newDevice.Exists())
		{
			throw new Exception("New device " + Visi2Helper.UrlDecode(Request.QueryString["Name"]) + " cannot be found");
		}

        ImageController.Attributes["style"] = "cursor:pointer;height:185px;max-width:300px;width: expression(this.width > 300 ? 300: true);";
		ImageController.ImageUrl = Visi2Helper.GetImageUrl(_newDevice.DisplayPictureFullPath);
		ImageController.Attributes["onclick"] = Visi2Helper.GetScriptShowImageFullscreen(_newDevice.DisplayPictureFullPath);

        LabelTitle.Text = Resources.Resource.CONFIG_ZERO_CONFIG_CREATE_DEVICE;
		LabelDevice.Attributes["style"] = "font-weight:bold";
        LabelDevice.Text = _newDevice.DisplayHeader + " " + _newDevice.DisplayTitle;
		LabelAddress.Attributes["style"] = "font-weight:bold";
        LabelAddress.Text = _newDevice.DeviceIdString;
		// The prefilled title becomes the default description, which the insert handler passes to
		// InstantiateDevice and uses in the success message.
		TextBoxDesc.Text = _newDevice.DisplayTitle;
        InitMaps();

        Master.SetDefaultButton(ButtonInsert);
    }

    private void InitMaps()
    {
        string tabTopoId = String.Empty;
        if (!String.IsNullOrEmpty(Visi2Helper.ReadCookie(Request, "Visi2TabTopoId")))
        {
            // The cookie holds a tab id such as "TopoHall"; stripping the "Topo" prefix leaves
            // "Hall" to compare with map entry names, matching the "Topo" + posP value written
            // after a new map is created.
            tabTopoId = Visi2Helper.ReadCookie(Request, "Visi2TabTopoId").Substring("Topo".Length);
        }

        foreach (HBMap mapEntry in HBMap.FindAll())
        {
            ListItem mapItem = new ListItem(mapEntry.LocalizedDescription, mapEntry.EntryName);
            // The comparison ignores case; if no map matches, no item is preselected.
            if (mapItem.Value.Equals(tabTopoId, StringComparison.CurrentCultureIgnoreCase))
            {
                mapItem.Selected = true;
            }
            ListBoxMaps.Items.Add(mapItem);
        }
        // An empty value marks this entry; both the insert handler and
        // ListBoxMaps_OnSelectedIndexChanged treat an empty selection as a request for a new
        // building section.
        ListBoxMaps.Items.Add(new ListItem ("<" + Resources.Resource.CONFIG_CHOICE_CREATE_NEW_BUILDING_SECTION + ">", ""));
    }

    protected void ButtonInsert_OnClick(object sender, EventArgs e)
    {
        try
        {
            bool createMap = false;
            string posP = ListBoxMaps.SelectedValue;
            if (String.IsNullOrEmpty(posP))
            {
                // new building section to be created
                if (String.IsNullOrEmpty(TextBoxNewMap.Text))
                {
                    throw new Exception(Resources.Resource.MSG_ERROR_INSERT_NAME_FOR_BUILDING_SECTION);
                }
                // The cleaned name serves both as the folder name under Maps and as the device's
                // PosP, so the existence check below stops a second section from taking the same
                // folder.
                posP = Visi2Helper.GetStringWithoutSpecialChars(TextBoxNewMap.Text);
                HouseBaseAccess hbMapToFree = new HouseBaseAccess(Path.Combine(Visi2Helper.HouseBasePath, Path.Combine("Maps", posP)));
                if (hbMapToFree.Exists())
                {
                    throw new Exception(String.Format (Resources.Resource.MSG_ERROR_BUILDING_SECTION_0_EXISTS, posP));
                }
                createMap = true;
            }
            // The device node is instantiated and positioned before any new map folder is created.
            HBNode newDevice = _newDevice.InstantiateDevice(TextBoxDesc.Text, _newDevice.EntryNameSuggestion);
            newDevice.WriteText("PosP", posP);
            newDevice.WriteText("PosX", "50px");
            newDevice.WriteText("PosY", "50px");
            if (createMap)
            {
                CreateNewMap (posP, TextBoxNewMap.Text);
            }
            string msg = String.Format (Resources.Resource.MSG_0_WAS_CREATED, TextBoxDesc.Text);
            Session["MapElements"] = null;
            if (createMap)
            {
                // These cookies make the reloaded top page open the Topo tab on the new map, and
                // InitMaps later strips the "Topo" prefix back off the tab id.
                Visi2Helper.WriteCookie(Response, "Visi2MainTab", "Topo");
                Visi2Helper.WriteCookie(Response, "Visi2TabTopo", ResolveUrl("~") + "Panels/Computer/Map/ShowMap.aspx" + Visi2Helper.UrlEncode("?map=" + posP + "&Standalone=false"));
                Visi2Helper.WriteCookie(Response, "Visi2TabTopoId", "Topo" + posP);
                string functionAfterHideCallback = "top.parent.hideMainPopUp();";
                functionAfterHideCallback += "top.location.href = '" + ResolveUrl("~") + "';";
                // For a new map, the whole top page reloads at the application root instead of
                // just switching tabs.
                ScriptManager.RegisterStartupScript(this, GetType(), "refreshMainPage", functionAfterHideCallback, true);
            }
            else
            {
                // For an existing map, the popup closes and the Topo tab loads that map without a
                // full reload.
                ScriptManager.RegisterStartupScript(this, GetType(), "hidePopupAndShowTopo", GetHidePopupAndShowTopo(posP, msg), true);
            }
        }
        catch (Exception ex)
        {
            DivError.InnerText = ex.Message;
        }
    }

    private string GetHidePopupAndShowTopo(string map, string msg)
    {
        string functionAfterHideCallback = "top.parent.hideMainPopUp();";
        // This URL is built under a fixed "/Visi2" root, whereas the new-map branch resolves its
        // root with ResolveUrl.
        functionAfterHideCallback += "top.setTab('Topo'); top.setTab2('Topo', '/Visi2/Panels/Computer/Map/ShowMap.aspx?map=" + Visi2Helper.UrlEncode (map) + "&Standalone=false', '', false, false, true);";
        return functionAfterHideCallback;
    }

    private void CreateNewMap (string posP, string desc)
    {
        HouseBaseAccess hbMap = new HouseBaseAccess( Path.Combine(Visi2Helper.HouseBasePath, Path.Combine ("Maps", posP)));
        // The folder must exist before the Description, TextLink and ViewMode keys are written
        // into it.
        HouseBaseData.IOAccess.DirectoryCreate(hbMap.HauseBasePath);
        hbMap.WriteText("Description", desc);
        hbMap.WriteText("TextLink", desc);
        hbMap.WriteText("ViewMode", "Simple");
    }

    protected void ListBoxMaps_OnSelectedIndexChanged(object sender, EventArgs e)
    {
        // The new-section name box is shown only while the empty-valued entry, or nothing, is
        // selected.
        DivNewMap.Visible = String.IsNullOrEmpty(ListBoxMaps.SelectedValue);
    }
}
