/*
 * Sets up a settings page with four tabs, one per house type (dimmer, relais, shutter, media).
 * Each tab gets that type's groups and its devices, minus those flagged DontShowInGroups. The
 * master page's save button is wired to every tab only when the user has the edit right. A static
 * web method takes a JSON object and replaces one device's group list.
 */
using System;
using System.Linq;
using System.Web;
using System.Web.SessionState;
using System.Web.UI;
using System.Web.UI.WebControls;
using HouseBaseData;
using HouseBaseData.Controls;
using HouseBaseData.Enum;
using Newtonsoft.Json.Linq;

public partial class Panels_Computer_Assistants_Groups_Groups : Visi2PageBase, IRequiresSessionState
{
    protected void Page_Init(object sender, EventArgs e)
    {
        SecurityHelper.CheckRight(Assistants.Group, false, UserRightCategory.Show);
        // Without the edit right, no save handler is attached and each tab's save button is
        // hidden, so nothing on the page can trigger a save.
        if (SecurityHelper.HasRight(Assistants.Group, false, UserRightCategory.Edit))
            Master.SaveClicked += MasterOnSaveClicked;
        else
        {
            DimmerTab.HideSave = true;
            RelaisTab.HideSave = true;
            ShutterTab.HideSave = true;
            MediaTab.HideSave = true;
        }

        Master.DontShowMessageOnSave = true;
        InitTabs();
    }

    /// <summary>
    /// Forwards the single master save click to all four tabs in a fixed order.
    /// </summary>
    private void MasterOnSaveClicked(object sender, EventArgs eventArgs)
    {
        DimmerTab.RequestSave();
        RelaisTab.RequestSave();
        ShutterTab.RequestSave();
        MediaTab.RequestSave();
    }

    /// <summary>
    /// Init of all tabs
    /// </summary>
    protected void InitTabs()
    {
        DimmerTab.Groups = HBGroup.FindByHouseBaseType(HouseBaseType.Dimmer);
        DimmerTab.HouseBaseDevices = HBDevice.FindByHouseBaseType(HouseBaseType.Dimmer).Where(device => !device.DontShowInGroups).ToList();
        DimmerTab.ParentUpdatePanel = MainUpdatePanel;

        RelaisTab.Groups = HBGroup.FindByHouseBaseType(HouseBaseType.Relais);
        RelaisTab.HouseBaseDevices = HBDevice.FindByHouseBaseType(HouseBaseType.Relais).Where(device => !device.DontShowInGroups).ToList();
        RelaisTab.ParentUpdatePanel = MainUpdatePanel;

        ShutterTab.Groups = HBGroup.FindByHouseBaseType(HouseBaseType.Shutter);
        ShutterTab.HouseBaseDevices = HBDevice.FindByHouseBaseType(HouseBaseType.Shutter).Where(device => !device.DontShowInGroups).ToList();
        ShutterTab.ParentUpdatePanel = MainUpdatePanel;

        MediaTab.Groups = HBGroup.FindByHouseBaseType(HouseBaseType.MediaTube);
        MediaTab.HouseBaseDevices = HBDevice.FindByHouseBaseType(HouseBaseType.MediaTube).Where(device => !device.DontShowInGroups).ToList();
        MediaTab.ParentUpdatePanel = MainUpdatePanel;

        // After the redirect the URL carries selectedTab, so this check stops the redirect from
        // repeating on the next load.
        if (IsPostBack || !SecurityHelper.HasRight(Assistants.Group, false, UserRightCategory.Show) || Request.RawUrl.Contains("selectedTab")) return;
        // Jumps to the first non-empty tab after the dimmer tab, by index. For example, if there
        // are no dimmers and no relais but there are shutters, selectedTab is set to 2.
        if (!DimmerTab.HouseBaseDevices.Any() && RelaisTab.HouseBaseDevices.Any()) Response.Redirect(Visi2Helper.ReplaceQueryStringValue(Request.RawUrl, "selectedTab", "1"));
        else if (!DimmerTab.HouseBaseDevices.Any() && ShutterTab.HouseBaseDevices.Any()) Response.Redirect(Visi2Helper.ReplaceQueryStringValue(Request.RawUrl, "selectedTab", "2"));
        else if (!DimmerTab.HouseBaseDevices.Any() && MediaTab.HouseBaseDevices.Any()) Response.Redirect(Visi2Helper.ReplaceQueryStringValue(Request.RawUrl, "selectedTab", "3"));
    }

    [System.Web.Services.WebMethod(EnableSession = true)]

    public static void UpdateGrouEntry(object data)
    {
        // The terminal's rights the page asks for to save; the free version's limit stays with the page.
        if (!SecurityHelper.HasRight("CallFunction_Group") || !SecurityHelper.HasRight("Group_Edit"))
            return;

        var pars = JObject.Parse(data.ToString());

        var entrytoken = pars["entry"];
        var groupstoken = pars["groups"];
        var typetoken = pars["type"];

        if (entrytoken == null || groupstoken == null || typetoken == null)
            return;

        var entry = entrytoken.ToString();
        var groups = groupstoken.ToString();
        // The groups value is a comma-separated list with empty parts dropped, so "a,,b" gives
        // ["a","b"]. A blank value gives an empty list, which removes the device from all groups.
        var groupArr = !string.IsNullOrWhiteSpace(groups) ? groups.Split(new [] {","}, StringSplitOptions.RemoveEmptyEntries) : new string[] {};
        HouseBaseType houseBaseType;

        // The type name is matched without regard to case. An unknown name leaves the device
        // unchanged.
        if (Enum.TryParse(typetoken.ToString(), true, out houseBaseType))
        {
            var deviceList = HBDevice.FindByHouseBaseType(houseBaseType);
            // First throws if no device's EntryName matches the entry, ignoring case.
            deviceList.First(o => o.EntryName.Equals(entry, StringComparison.CurrentCultureIgnoreCase)).InGroups = groupArr.ToList();
        }
    }
}
