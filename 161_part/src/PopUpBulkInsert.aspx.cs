/*
 * Lists every new zero-config device returned by HBZeroConfigNewDevice.GetAllNewDevices as one
 * BulkInsertControl row and creates the ticked ones in a single step. Page_Load rebuilds the rows
 * on every request, so the click and checkbox handlers, which run after it, find the same rows
 * with their posted values. ButtonInsertAll_OnClick first flags ticked rows that lack a
 * description and stops. Otherwise it instantiates each ticked device with its map and a default
 * position, lays the new devices out per map and group, and registers script that reopens the
 * new-devices popup and shows the map. Page_PreRender then sets the select-all box from the rows'
 * final state.
 */
using System;
using System.Linq;
using System.Collections;
using System.Collections.Generic;
using System.Web;
using HouseBaseData;
using HouseBaseData.Controls;
using HouseBaseData.Enum;
using UserControls.ZeroConfig;
using System.Web.UI;
using System.Web.UI.WebControls;

public partial class Panels_Computer_ZeroConfig_PopUpBulkInsert : Visi2PageBase
{
    #region Profile Property

    protected new System.Web.Profile.DefaultProfile Profile
    {
        get { return (System.Web.Profile.DefaultProfile)Context.Profile; }
    }

    protected new ASP.global_asax ApplicationInstance
    {
        get { return (ASP.global_asax)Context.ApplicationInstance; }
    }

    #endregion Profile Property

    #region Master Page Property

    public new MasterPages_PopUpMain Master
    {
        get { return (MasterPages_PopUpMain)base.Master; }
    }

    #endregion Master Page Property

    private static string _referer = string.Empty;

    protected void Page_Load(object sender, EventArgs e)
    {
        if (!IsPostBack)
        {
            // The referrer is captured only on the first GET, because on postbacks it would point
            // at this page.
            _referer = Request.UrlReferrer != null ? Request.UrlReferrer.ToString() : string.Empty;
        }

        DivError.InnerText = !string.IsNullOrEmpty(Request.QueryString["error"]) ? Visi2Helper.UrlDecode(Request.QueryString["error"]) : string.Empty;
        DivMsg.InnerText = !string.IsNullOrEmpty(Request.QueryString["msg"]) ? Visi2Helper.UrlDecode(Request.QueryString["msg"]) : string.Empty;

        // Rows must exist before the select-all box is synced and the title count is read, because
        // both use the placeholder's contents.
        InitNewDevices();

        LabelTitle.Text = Resources.Resource.ZERO_CONFIG_NEW_DEVICES + " (" + PlaceHolderNewDevices.Controls.Count + ")";
        Master.SetDefaultButton(ButtonInsertAll);

        ScriptManager.RegisterStartupScript(this, GetType(), "initTooltips", "initTooltips();", true);
    }

    private void InitNewDevices()
    {
        string map = string.Empty;
        if (!string.IsNullOrEmpty(Visi2Helper.ReadCookie(Request, "Visi2TabTopoId")))
        {
            // The cookie value carries a "Topo" prefix that is stripped, e.g. "Topo12" gives map
            // "12"; the query string is the fallback when the cookie is absent or blank.
            map = Visi2Helper.ReadCookie(Request, "Visi2TabTopoId").Substring("Topo".Length);
        }

        if (string.IsNullOrWhiteSpace(map))
        {
            map = Request.QueryString["map"];
        }

        var hbZeroConfigNewDevices = HBZeroConfigNewDevice.GetAllNewDevices(false);
        foreach (var device in hbZeroConfigNewDevices)
        {
            var bulkInsertControl = (UserControls_ZeroConfig_BulkInsertControl)LoadControl("~/UserControls/ZeroConfig/BulkInsertControl.ascx");
            // IDs built from the entry name stay stable across postbacks, so each row gets back
            // its own posted state.
            bulkInsertControl.ID = Visi2Helper.GetStringWithoutSpecialChars(device.EntryName);
            bulkInsertControl.NewDevice = device;
            bulkInsertControl.DefaultMap = map;
            PlaceHolderNewDevices.Controls.Add(bulkInsertControl);
        }
    }

    protected void Page_PreRender(object sender, EventArgs e)
    {
        // On a first GET the box stays unchecked; on postback it is checked only if every row is
        // ticked, and All() is true when there are no rows.
        SelectAllCheckBox.Checked = IsPostBack && PlaceHolderNewDevices.Controls.Cast<UserControls_ZeroConfig_BulkInsertControl>().All(bulkInsert => bulkInsert.ShouldInsert);
    }

    protected void ButtonInsertAll_OnClick(object sender, EventArgs e)
    {
        var count = 0;
        var map = string.Empty;
        var description = string.Empty;

        DivError.InnerText = string.Empty;

        bool insertError = false;
        // Cast works because only BulkInsertControl rows are added to the placeholder.
        foreach (var bulkInsert in PlaceHolderNewDevices.Controls.Cast<UserControls_ZeroConfig_BulkInsertControl>().Where(bulkInsertCheckError => bulkInsertCheckError.ShouldInsert && string.IsNullOrEmpty(bulkInsertCheckError.Description)))
        {
            bulkInsert.InsertError = true;
            insertError = true;
        }

        // This message is set before the check; it stays only when a row was flagged, otherwise it
        // is cleared once the devices are created.
        DivError.InnerText = Resources.Resource.ZERO_CONFIG_MSG_ERROR_NO_DESCRIPTION;

        if (insertError)
        {
            return;
        }

        var newElements = new List<HBDevice>();
        foreach (UserControls_ZeroConfig_BulkInsertControl bulkInsert in PlaceHolderNewDevices.Controls)
        {
            if (!bulkInsert.ShouldInsert || string.IsNullOrEmpty(bulkInsert.Description))
            {
                continue;
            }

            count++;
            // Map and description keep the values of the last ticked row; they feed the
            // single-device success text and the map shown afterwards.
            map = bulkInsert.Map;
            description = bulkInsert.Description;

            var node = bulkInsert.NewDevice.InstantiateDevice(description, bulkInsert.NewDevice.EntryNameSuggestion);
            var device = new HBDevice(node.HouseBasePath);
            // PosP holds the target map and is the key used later to group devices per map; the
            // 50px values are placeholders until the layout pass overwrites them.
            device.WriteText("PosP", map, false);
            device.WriteText("PosX", "50px", false);
            device.WriteText("PosY", "50px", false);

            newElements.Add(device);
        }

        UpdatePosXYForNewElements(newElements);

        DivError.InnerText = string.Empty;

        if (count == 0)
        {
            DivError.InnerText = Resources.Resource.ZERO_CONFIG_MSG_ERROR_DEVICE_NEEDS_DESCRIPTION;
            return;
        }
        
        Session["MapElements"] = null;

        var msg = count == 1 ? description + " " + Resources.Resource.ZERO_CONFIG_MSG_SUCCESS_DEVICE_CREATED : string.Format(Resources.Resource.ZERO_CONFIG_SUCCESS_X_DEVICES_CREATED, count);
        ScriptManager.RegisterStartupScript(this, GetType(), "showTopoAndPopup", GetShowTopoAndMsg(map, msg), true);
    }

    /// <summary>
    /// Groups the new devices by map (PosP) so each map is laid out on its own.
    /// </summary>
    private void UpdatePosXYForNewElements(List<HBDevice> newElements)
    {
        var hash = new Hashtable();
        foreach (var el in newElements)
        {
            if (!hash.ContainsKey(el.PosP))
            {
                hash.Add(el.PosP, new List<HBDevice>());
            }
            ((List<HBDevice>)hash[el.PosP]).Add(el);
        }

        foreach (string key in hash.Keys)
        {
            UpdatePosXYForNewElements2((List<HBDevice>)hash[key]);
        }
    }

    /// <summary>
    /// Within one map, devices are grouped by PosG and each group gets a column 100px right of the
    /// previous one, so the first is at x=100 and the second at x=200. Hashtable order decides
    /// which group gets which column. A device with a grid position is offset by it, e.g. a
    /// FUNCTION with PosGx=2 in the first column lands at 100+2*20=140px. Devices without one are
    /// stacked downward from y=50 by the grid size, e.g. 50, 82, 114 for non-logic types.
    /// </summary>
    private void UpdatePosXYForNewElements2(List<HBDevice> newElements)
    {
        int y = 0; 
        int x = 0;
        const int xsize = 100;

        var hash = new Hashtable();
        foreach (var el in newElements)
        {
            if (!hash.ContainsKey(el.PosG))
            {
                hash.Add(el.PosG, new List<HBDevice>());
            }
            ((List<HBDevice>)hash[el.PosG]).Add(el);
        }

        foreach (string key in hash.Keys)
        {
            y = 50;
            x += xsize;
            foreach (HBDevice el in (List<HBDevice>)hash[key])
            {
                int gridSize = (el.HouseBaseType == HouseBaseType.LOGIC) || (el.HouseBaseType == HouseBaseType.FUNCTION) ? 20 : 32;

                if (el.PosGx >= 0)
                {
                    el.PosX = (x + (el.PosGx * gridSize)) + "px";
                }
                else
                {
                    el.PosX = x + "px";
                }

                if (el.PosGy >= 0)
                {
                    el.PosY = (y + (el.PosGy * gridSize)) + "px";
                }
                else
                {
                    el.PosY = y + "px";
                    y = y + gridSize; // for new elements not in line to prevent overlapping
                }                
            }
        }
    }

    /// <summary>
    /// Builds client script that reopens the new-devices popup with the URL-encoded message and
    /// switches the Topo tab to the map page for the given map.
    /// </summary>
    private string GetShowTopoAndMsg(string map, string msg)
    {
        var result = "top.showMainPopUp('../ZeroConfig/PopUpNewDevices.aspx?msg=" + Visi2Helper.UrlEncode(msg) + "', 330, 600);";
        result += "top.setTab('Topo'); top.setTab2('Topo', '/Visi2/Panels/Computer/Map/ShowMap.aspx?map=" + Visi2Helper.UrlEncode(map) + "&Standalone=false', '', false, false, true);";

        return result;
    }

    /// <summary>
    /// Ticking selects every row. Unticking clears them only when all rows were ticked, so rows
    /// ticked one by one are kept when the box was not fully checked.
    /// </summary>
    protected void SelectAllCheckBox_OnCheckedChanged(object sender, EventArgs e)
    {
        var checkBox = sender as CheckBox;
        if (checkBox == null)
        {
            return;
        }

        if (checkBox.Checked)
        {
            foreach (UserControls_ZeroConfig_BulkInsertControl bulkInsert in PlaceHolderNewDevices.Controls)
            {
                bulkInsert.ShouldInsert = true;
            }
        }
        else if (PlaceHolderNewDevices.Controls.Cast<UserControls_ZeroConfig_BulkInsertControl>().All(bulkInsert => bulkInsert.ShouldInsert))
        {
            foreach (UserControls_ZeroConfig_BulkInsertControl bulkInsert in PlaceHolderNewDevices.Controls)
            {
                bulkInsert.ShouldInsert = false;
            }
        }
    }
}
