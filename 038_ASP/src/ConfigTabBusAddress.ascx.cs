/*
 * Fills a diagnosis tab with one device row per bus address of an interface's actors and sensors,
 * and marks addresses that occur more than once. Page_Init labels the tab from InterfaceHb and
 * then handles the actors first and the sensors second. For each group, CheckDevicesForDuplicates
 * resets the Addresses list and sets _duplicates, and only after that does AddBusControls create
 * DeviceControl rows. The rows of each group are added to the placeholder sorted by address.
 * Duplicates are counted within one group only, so an address used once by an actor and once by a
 * sensor is not marked.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using HouseBaseData;
using HouseBaseData.Interface;

public class Panels_Computer_Assistants_Diagnosis_ConfigTabBusAddress : System.Web.UI.UserControl {
    protected System.Web.UI.WebControls.PlaceHolder DevicePlaceHolder;
    protected System.Web.UI.WebControls.Panel NoElementsPanel;
    protected global::ASP.usercontrols_config_configrowcontrol_ascx NoELemntsRow;
    protected global::ASP.usercontrols_config_configtabcontrol_ascx BusTab;

    /// <summary>
    /// Must be set before Init, because Page_Init dereferences it without a null check.
    /// </summary>
    public HBInterface InterfaceHb;
    public List<string> Addresses;
    /// <summary>
    /// Holds the addresses that occur more than once in the current group, and it is replaced for
    /// each group. AddBusControls reads it, so it must be computed first.
    /// </summary>
    private IEnumerable<string> _duplicates; 

    protected new System.Web.Profile.DefaultProfile Profile { get { return (System.Web.Profile.DefaultProfile)Context.Profile; } }
    protected ASP.global_asax ApplicationInstance { get { return (ASP.global_asax)Context.ApplicationInstance; } }

    protected void Page_Init(object sender, EventArgs e) {
        BusTab.Tab = InterfaceHb.DisplayName;
        // For example, a display name "Bus1" with entry name "knx" gives the title "Bus1 (knx)".
        BusTab.Title = InterfaceHb.DisplayName + " (" + InterfaceHb.EntryName + ")";
        BusTab.Subtitle = InterfaceHb.Type;

        // For example, two actors with Address "1/2/3" and one extra Address_2 of "1/2/4" give a
        // duplicate list of ["1/2/3"]. Both rows for "1/2/3" are then marked.
        _duplicates = CheckDevicesForDuplicates(InterfaceHb.Actors);

        var actors = new List<Panels_Computer_Assistants_Diagnosis_DeviceControl>();
        foreach (var item in InterfaceHb.Actors) {
            AddBusControls(item, true, actors);
        }
        AddControlsToPage(actors);

        _duplicates = CheckDevicesForDuplicates(InterfaceHb.Sensors);

        var sensors = new List<Panels_Computer_Assistants_Diagnosis_DeviceControl>();
        foreach (var item in InterfaceHb.Sensors) {
            AddBusControls(item, false, sensors);
        }
        AddControlsToPage(sensors);

        // Only device controls go into the placeholder, so a count of zero means neither group
        // produced an address.
        if(DevicePlaceHolder.Controls.Count == 0) {
            NoELemntsRow.Title = Resources.Resource.CONFIG_NO_ENTRIES;
            NoELemntsRow.Visible = true;
            NoElementsPanel.Visible = true;
        }
    }

    //search for identical addresses, every address is unique
    private IEnumerable<string> CheckDevicesForDuplicates(List<HBDevice> devices) {
        Addresses = new List<string>();
        foreach (var dev in devices) {
            Addresses.Add(dev.ReadText("Address", "",false));
            foreach (var item in dev.FindAttributes("*.txt", true)) {
                // Extra addresses are the attributes matched by "*.txt" whose names contain
                // "Address_"; other attributes are ignored.
                string extraAddress = item.Contains("Address_") ? dev.ReadText(item, "", false) : null;
                if (!String.IsNullOrEmpty(extraAddress)) {
                    Addresses.Add(extraAddress);
                }
            }
        }

        //From Addresses-list select items with addresses item that have 
        //a count of more than 1. generate new list with one item per address
        var duplicates = from i in Addresses
            group i by i
            into g
            where g.Count() > 1
            select g.Key;

        // The query is evaluated once here, so addresses appended later by AddBusControl do not
        // change the result.
        return duplicates.ToList();
    }

    /// <summary>
    /// Adds one row for the default Address when it is not empty. It also adds one row for each
    /// non-empty "Address_" attribute, and each row is flagged if its address is in _duplicates.
    /// </summary>
    public void AddBusControls(HBDevice deviceStruct, bool isActor, List<Panels_Computer_Assistants_Diagnosis_DeviceControl> devices) {
        //is there a default address for this device?
        if(!String.IsNullOrEmpty(deviceStruct.ReadText("Address", "", false))) {
            AddBusControl(deviceStruct.ReadText("Address", "", false), deviceStruct.EntryName, deviceStruct.DisplayName, isActor, deviceStruct.ParentNode.EntryName,
                _duplicates.Contains(deviceStruct.ReadText("Address", "", false)), devices);
        }

        //are there any other addresses?
        var attr = deviceStruct.FindAttributes("*.txt",true);
        foreach (var item in attr) {
            if (item.Contains("Address_") && !String.IsNullOrEmpty(deviceStruct.ReadText(item, "", false))) { //check if others adresses exist
                // Substring(8) removes the first eight characters, the length of "Address_", so
                // "Address_2" gives the description suffix "[2]". Extra rows use Description,
                // while the default row uses DisplayName.
                AddBusControl(deviceStruct.ReadText(item, "", false), deviceStruct.EntryName, deviceStruct.Description + " [" + item.Substring(8) + "]", isActor, deviceStruct.ParentNode.EntryName,
                    _duplicates.Contains(deviceStruct.ReadText(item, "", false)), devices);
            }
        }
    }

    public void AddBusControl(string address, string name, string desc, bool isActor, string deviceType, bool isDuplicate, List<Panels_Computer_Assistants_Diagnosis_DeviceControl> devices) {
        // If the loaded control is not a DeviceControl, the cast throws InvalidCastException.
        var busControl = (Panels_Computer_Assistants_Diagnosis_DeviceControl)LoadControl("DeviceControl.ascx"); //Create device control form user control (file)
        busControl.Address = address;
        // Appends to the Addresses list; the duplicate result was already evaluated.
        Addresses.Add(address);
        busControl.DeviceDescription = desc;
        busControl.DeviceName = name;
        busControl.IsActor = isActor;
        busControl.DeviceType = deviceType;
        busControl.IsDuplicate = isDuplicate;
        devices.Add(busControl);
    }

    private void AddControlsToPage(List<Panels_Computer_Assistants_Diagnosis_DeviceControl> devices) {
        // Addresses are compared as strings, so "10" sorts before "9". OrderBy is stable, so rows
        // with the same address keep the order in which they were created.
        foreach (var o in devices.OrderBy(o => o.Address)) {
            DevicePlaceHolder.Controls.Add(o);
        }
    }

}
