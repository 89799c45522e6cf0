/*
 * Builds a sharing settings panel that lists dimmers, relays, shutters, meteo sensors, directors
 * and scenes, each grouped under room headings, with one entry control per item showing which APIs
 * it is allowed on. Page_Load reads each category sorted by room and name, then passes each item
 * to SetupDevice with that category's own room list and header flag. SetupDevice picks the
 * category's placeholder, adds a room or "no room" header when needed, and appends a
 * SharingEntryControl carrying the item's per-API allowed states from HBSharing. Apis must be
 * assigned before the control loads, because SetupDevice iterates it for every item.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using HouseBaseData;
using HouseBaseData.Actors;
using HouseBaseData.Controls;
using HouseBaseData.Enum;
using HouseBaseData.Controls.Sharing;
using HouseBaseData.Sensors;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using Resources;

public class Panels_Computer_Assistants_Sharing_SharingApiControl : UserControl
{
    #region Controls

    protected Label ShareTitle;
    protected ASP.usercontrols_bootstrapbutton_ascx ButtonToggleShowOnlyEnabled;
    protected ASP.usercontrols_bootstrapbutton_ascx ButtonShowHideDimmer;
    protected PlaceHolder DimmerPlaceHolder;
    protected ASP.usercontrols_bootstrapbutton_ascx ButtonShowHideRelais;
    protected PlaceHolder RelaisPlaceHolder;
    protected ASP.usercontrols_bootstrapbutton_ascx ButtonShowHideShutter;
    protected PlaceHolder ShutterPlaceHolder;
    protected ASP.usercontrols_bootstrapbutton_ascx ButtonShowHideMeteo;
    protected PlaceHolder MeteoPlaceHolder;
    protected ASP.usercontrols_bootstrapbutton_ascx ResponsiveButton2;
    protected PlaceHolder DirectorPlaceHolder;
    protected ASP.usercontrols_bootstrapbutton_ascx ResponsiveButton1;
    protected PlaceHolder ScenePlaceHolder;

    #endregion

    #region Properties

    /// <summary>
    /// A reference to the page's profile object.
    /// </summary>
    // ReSharper disable once InconsistentNaming
    protected new global::System.Web.Profile.DefaultProfile Profile
    {
        get { return (global::System.Web.Profile.DefaultProfile)Context.Profile; }
    }

    /// <summary>
    /// A reference to the global.asax file's Application object.
    /// </summary>
    // ReSharper disable once InconsistentNaming
    protected ASP.global_asax ApplicationInstance
    {
        get { return (ASP.global_asax)Context.ApplicationInstance; }
    }

    /// <summary>
    /// API names paired with a flag that SetupDevice passes to HBSharing.GetElement for each item;
    /// it is read during Page_Load, so the host page must set it first.
    /// </summary>
    public List<KeyValuePair<string, bool>> Apis { get; set; }

    /// <summary>
    /// Created in Page_Load before any SetupDevice call and used by SetupDevice to look up each
    /// item's allowed state per API.
    /// </summary>
    private HBSharing HbSharing { get; set; }

    #endregion

    #region Protected methods

    protected void Page_Load(object sender, EventArgs e)
    {
        ShareTitle.Text = Resource.CONFIG_SHARING_TITLE;

        // This must only be called once an HB instance is either created or loaded. In this particular case, we assume
        // that the caller is Sharing.aspx, that the HB instance is created automatically in Default.aspx, and that
        // Default.aspx is always loaded before Sharing.aspx. Therefore, creating a new HB instance here is obsolete as
        // an instance already exists at this stage.
        HbSharing = new HBSharing(null);

        // Meteo items are gated by the sensor right and scenes by the scene programming right;
        // every other category uses this actor edit right.
        var hasEditRight = SecurityHelper.HasRight("ActorSettings_Edit", null);
        var hasSensorRight = SecurityHelper.HasRight("SensorSettings_Edit", null);
        var hasPrgRight = SecurityHelper.HasRight("Scene_Prg", null);
        var deviceRooms = new List<string>();
        var previousWasRoom = false;

        #region Dimmers / Spots / Leds

        // Sorting on PosRoom == "" puts items with a room first (false orders before true), then
        // by room and display name, so each room's items are contiguous and roomless items come
        // last; SetupDevice depends on this order to emit each header once.
        var devices = HBDimmer.FindAll().OrderBy(o => o.PosRoom == "").ThenBy(o => o.PosRoom).ThenBy(o => o.DisplayName).ToList();
        foreach (var dimmer in devices)
        {
            previousWasRoom = SetupDevice(dimmer, HouseBaseType.Dim, dimmer.PosRoom, deviceRooms, previousWasRoom, hasEditRight);
        }

        #endregion

        #region Relais / Switches

        // Reset per category so room headers are tracked separately for each placeholder and a
        // room seen among dimmers still gets its own header among relays.
        deviceRooms = new List<string>();
        previousWasRoom = false;

        var relaisList = HBRelais.FindAll((HBRoot)null, "").OrderBy(o => o.PosRoom == "").ThenBy(o => o.PosRoom).ThenBy(o => o.DisplayName).ToList();
        foreach (var relais in relaisList)
        {
            previousWasRoom = SetupDevice(relais, HouseBaseType.Relais, relais.PosRoom, deviceRooms, previousWasRoom, hasEditRight);
        }

        #endregion

        #region Shutters

        deviceRooms = new List<string>();
        previousWasRoom = false;

        var shutterList = HBShutter.FindAll((HBRoot)null).OrderBy(o => o.PosRoom == "").ThenBy(o => o.PosRoom).ThenBy(o => o.DisplayName).ToList();
        foreach (var shutter in shutterList)
        {
            previousWasRoom = SetupDevice(shutter, HouseBaseType.Shutter, shutter.PosRoom, deviceRooms, previousWasRoom, hasEditRight);
        }

        #endregion

        #region Meteo

        deviceRooms = new List<string>();
        previousWasRoom = false;

        var meteoList = HBMeteo.FindAll().OrderBy(o => o.PosRoom == "").ThenBy(o => o.PosRoom).ThenBy(o => o.DisplayName).ToList();
        foreach (var meteo in meteoList)
        {
            previousWasRoom = SetupDevice(meteo, HouseBaseType.Temperature, meteo.PosRoom, deviceRooms, previousWasRoom, hasSensorRight);
        }

        #endregion

        #region Director

        deviceRooms = new List<string>();
        previousWasRoom = false;

        var directorList = HBDirector.FindAll().OrderBy(o => o.PosRoom == "").ThenBy(o => o.PosRoom).ThenBy(o => o.DisplayName).ToList();
        foreach (var director in directorList)
        {
            previousWasRoom = SetupDevice(director, HouseBaseType.Director, director.PosRoom, deviceRooms, previousWasRoom, hasEditRight);
        }

        #endregion

        #region Scene

        deviceRooms = new List<string>();
        previousWasRoom = false;

        // Scenes are grouped by Room rather than PosRoom but follow the same ordering as the other
        // categories.
        var sceneList = HBScene.FindAll().OrderBy(o => o.Room == "").ThenBy(o => o.Room).ThenBy(o => o.DisplayName).ToList();
        foreach (var scene in sceneList)
        {
            previousWasRoom = SetupDevice(scene, HouseBaseType.Scene, scene.Room, deviceRooms, previousWasRoom, hasPrgRight);
        }

        #endregion
    }

    #endregion

    #region Private methods

    /// <summary>
    /// Returns the updated header flag for the caller to feed into the next call. Example with
    /// rooms "Kitchen", "kitchen", "": the first adds a Kitchen header and returns true, the second
    /// matches case-insensitively and adds no header, and the third adds the "no room assigned"
    /// header and returns false, so later roomless items get no further header.
    /// </summary>
    private bool SetupDevice(HBNode device, HouseBaseType hbType, string room, List<string> deviceRooms, bool previousWasRoom, bool hasEditRight)
    {
        var placeHolder = GetPlaceHolderOfType(hbType);
        // The containment check ignores case under the current culture, so rooms differing only by
        // letter case share one header.
        if (!string.IsNullOrWhiteSpace(room) && !deviceRooms.Contains(room, StringComparer.CurrentCultureIgnoreCase))
        {
            deviceRooms.Add(room);

            var panel = new Panel
            {
                CssClass = "b-bot-1-gray text-center",
                Attributes = { ["style"] = "margin-top:15px;margin-bottom:15px" }
            };
            // The room name is HTML-encoded before being placed in raw markup, whereas the
            // resource text used for the no-room header is inserted as is.
            panel.Controls.Add(new LiteralControl("<span style='font-size:18px'>" + HttpUtility.HtmlEncode(room) + "</span>"));
            placeHolder.Controls.Add(panel);

            previousWasRoom = true;
        }
        else if (!string.IsNullOrWhiteSpace(room))
        {
            // An already-seen room still sets the flag, so a following roomless item triggers the
            // no-room header.
            previousWasRoom = true;
        }
        else if (previousWasRoom)
        {
            // Clearing the flag limits the no-room header to the first roomless item after a run
            // of roomed items.
            previousWasRoom = false;

            var panel = new Panel
            {
                CssClass = "b-bot-1-gray text-center",
                Attributes = { ["style"] = "margin-top:15px;margin-bottom:15px" }
            };
            panel.Controls.Add(new LiteralControl("<span style='font-size:18px'>" + Resource.CONFIG_ROOMS_NO_ROOM_ASSIGNED + "</span>"));
            placeHolder.Controls.Add(panel);
        }

        // A fresh entry control is loaded for every item and added after any header, so the header
        // sits directly above the first entry of its group.
        var control = (Panels_Computer_Assistants_Sharing_SharingEntryControl)LoadControl("SharingEntryControl.ascx");
        control.Title = device.DisplayName;
        control.EntryName = device.EntryName;

        var apis = new List<KeyValuePair<string, bool>>();
        foreach (var kv in Apis)
        {
            var api = kv.Key;
            var enabled = kv.Value;
            // The allowed state comes from HBSharing for this API, item and flag; the entry
            // control receives these results rather than the flags from Apis.
            var status = HbSharing.GetElement(api, device, enabled).Allowed;
            apis.Add(new KeyValuePair<string, bool>(api, status));
        }

        control.Apis = apis;
        control.Type = HbTypeToTypeString(hbType);
        // Despite its name, this value is whichever right Page_Load chose for the category, such
        // as the sensor right for meteo items.
        control.Hasrights = hasEditRight;

        placeHolder.Controls.Add(control);

        return previousWasRoom;
    }

    /// <summary>
    /// Maps each category type to the placeholder its headers and entries go into; Page_Load only
    /// calls SetupDevice with the six types handled here.
    /// </summary>
    private PlaceHolder GetPlaceHolderOfType(HouseBaseType hbType)
    {
        switch (hbType)
        {
            case HouseBaseType.Relais:
                return RelaisPlaceHolder;
            case HouseBaseType.Dim:
                return DimmerPlaceHolder;
            case HouseBaseType.Shutter:
                return ShutterPlaceHolder;
            case HouseBaseType.Temperature:
                return MeteoPlaceHolder;
            case HouseBaseType.Director:
                return DirectorPlaceHolder;
            case HouseBaseType.Scene:
                return ScenePlaceHolder;
            default:
                return null; // We should never reach this point
        }
    }

    /// <summary>
    /// Converts a category type to the short code assigned to each entry control's Type; it is
    /// public and static, so it can be called without an instance.
    /// </summary>
    public static string HbTypeToTypeString(HouseBaseType hbType)
    {
        switch (hbType)
        {
            case HouseBaseType.Relais:
                return "r";
            case HouseBaseType.Dim:
                return "d";
            case HouseBaseType.Shutter:
                return "s";
            case HouseBaseType.Temperature:
                return "Me";
            case HouseBaseType.Director:
                return "Dir";
            case HouseBaseType.Scene:
                return "Sc";
            default:
                return null; // We should never reach this point
        }
    }

    #endregion
}
