/*
 * Builds a building-plan page that lists plans and rooms as menu entries and renders the device
 * buttons of one chosen plan or room. Page_Init reads the desktopmode and chainmode query flags,
 * registers scripts and stylesheets, then loads devices, plans and the room list in that order,
 * since the room list is derived from the devices and also fills _hbMaps. Page_Load then runs
 * desktop mode, which renders one requested plan and hides the mobile menu, or mobile mode, which
 * resolves a selection, renders it, and emits the menu. Menu entries share the ItemIndex counter,
 * and each rendered selection is stored in a cookie and the most-used list.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Web;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using HouseBaseData;
using HouseBaseData.Maps;
using HouseBaseData.Sensors;
using HouseBaseData.Actors;
using System.Security.Cryptography;
using System.Data;
using System.Web.UI.WebControls.WebParts;
using HouseBaseData.Enum;
using HouseBaseData.Controls;

public partial class Panels_Mobile_ShowMap : Visi2PageBase
{
    /// <summary>
    /// Filled only by FindAllRooms, with plans that exist and that the user has rights to, at most
    /// one per EntryName compared case-insensitively; InitMobileMode renders nothing when it stays
    /// empty.
    /// </summary>
    private readonly List<HBMap> _hbMaps = new List<HBMap>();
    /// <summary>
    /// One entry per distinct room name and plan pair, built from _allElements in Page_Init.
    /// </summary>
    private List<RoomInfo> _roomList = new List<RoomInfo>();
    /// <summary>
    /// Sorted by PosI, so buttons are created in PosI order.
    /// </summary>
    private List<HBDevice> _allElements = new List<HBDevice>();
    private List<HBMap> _allMaps = new List<HBMap>();
    private bool _isDesktopMode;
    private bool _isInChainMode;
    protected HiddenField HiddenFieldLoadingTime;
    protected HiddenField HiddenFieldSelectedMenuId;
    protected PlaceHolder PlaceHolderMenus;
    protected PlaceHolder PlaceHolderContent;
    protected UpdatePanel UpdatePanelContent;
    protected HiddenField ImageRefreshTimerInitial;
    protected HiddenField ImageRefreshTimer;
    protected HiddenField ImageRefreshTimerId;
    /// <summary>
    /// Held per page instance, so each request has its own counter; Page_Init resets it to 0, and
    /// the data-menuindex values it hands out come in the order the menu entries are visited.
    /// </summary>
    private int ItemIndex { get; set; }

    #region Page overrides

    protected void Page_Init(object sender, EventArgs e)
    {
        // Response.Redirect with a single argument ends the response, so no scripts or data are
        // loaded for users without the building right.
        if (!SecurityHelper.HasRight(TopLevelCategories.Building))
            Response.Redirect("Assistants.aspx");

        string dm = Request.QueryString["desktopmode"];
        // Accepts "true" in any case or "1"; a missing or any other value leaves desktop mode off.
        _isDesktopMode = !string.IsNullOrEmpty(dm) && (dm.Equals("true", StringComparison.CurrentCultureIgnoreCase) || dm.Equals("1", StringComparison.CurrentCultureIgnoreCase));
        string cm = Request.QueryString["chainmode"];
        _isInChainMode = _isDesktopMode && !string.IsNullOrEmpty(cm) && (cm.Equals("true", StringComparison.CurrentCultureIgnoreCase) || cm.Equals("1", StringComparison.CurrentCultureIgnoreCase));

        ItemIndex = 0;

        ScriptManager sm = ScriptManager.GetCurrent(Page);
        AddScriptReference(sm, "~/mobile/scripts/mobile-maps.js?rev16382");
        AddScriptReference(sm, "~/mobile/scripts/mobile-map-popups.js?rev16382");

        AddScriptReference(sm, "~/scripts/altavio-icons.js?rev16382");
        AddScriptReference(sm, "~/scripts/positioning/positions.js?rev16382");
        AddScriptReference(sm, "~/scripts/jquery.mousewheel/jquery.mousewheel.min.js?rev16382");
        AddScriptReference(sm, "~/scripts/animation/animated.list.js?rev16382");
        AddScriptReference(sm, "~/scripts/graph/raphael-min.js?rev16382");
        AddScriptReference(sm, "~/scripts/graph/morris.min.js?rev16382");
        AddScriptReference(sm, "~/scripts/altavio-graph.js?rev16382");
        AddScriptReference(sm, "~/scripts/altavio-newmedia.js?rev16382");
        AddScriptReference(sm, "~/scripts/altavio-newslider.js?rev16382");
        AddScriptReference(sm, "~/scripts/altavio-dragdrop.js?rev16382");

        AddScriptReference(sm, "~/mobile/scripts/roundslider.min.js?rev16382");

        Page.Header.Controls.Add(new LiteralControl("<link rel=\"stylesheet\" type=\"text/css\" href=\"" + ResolveUrl("~/mobile/css/roundslider.min.css?rev16382") + "\" />" ));
        Page.Header.Controls.Add(new LiteralControl("<link rel=\"stylesheet\" type=\"text/css\" href=\"" + ResolveUrl("~/mobile/css/mobile-roundslider.css?rev16382") + "\" />"));
        Page.Header.Controls.Add(new LiteralControl("<link rel=\"stylesheet\" type=\"text/css\" href=\"" + ResolveUrl("~/css/altavio-newslider.css?rev16382") + "\" />"));

        // Order matters: FindAllElements reads _isInChainMode set above, and FindAllRooms walks
        // _allElements, so it must run after it.
        _allElements = FindAllElements();
        _allMaps = HBMap.FindAll();
        _roomList = FindAllRooms();
    }

    protected void Page_Load(object sender, EventArgs e)
    {
        Visi2Helper.WriteCookie(Response, "Visi2MobileMainTab", "Topo");

        if (_isDesktopMode)
            InitDesktopMode();
        else
            InitMobileMode();
    }

    #endregion

    /// <summary>
    /// Collects distinct rooms and, as a side effect, the permitted existing plans in _hbMaps.
    /// nameList caches each plan's display name, or the marker "{NO}" once the user lacks rights to
    /// that plan, so later elements on a refused plan are skipped without another rights check. For
    /// example, two devices in "Kitchen" on plan "Ground" yield one RoomInfo, while a "Kitchen" on
    /// plan "First" yields a second one.
    /// </summary>
    private List<RoomInfo> FindAllRooms()
    {
        List<KeyValuePair<string, string>> nameList = new List<KeyValuePair<string, string>>();
        List<RoomInfo> rooms = new List<RoomInfo>();
        foreach (HBDevice element in _allElements)
        {
            // A pair already seen can be skipped entirely, because its plan was already handled by
            // the _hbMaps step the first time.
            if (rooms.Any(o => o.Name.Equals(element.PosRoom, StringComparison.CurrentCultureIgnoreCase) && o.PosP.Equals(element.PosP, StringComparison.CurrentCultureIgnoreCase))
                || element.DontShowOnPda)
                continue;

            string pospName = "";
            // This cache lookup uses a case-sensitive Equals, unlike the case-insensitive room and
            // plan checks.
            if (nameList.Any(o => o.Key.Equals(element.PosP)))
            {
                if (nameList.First(o => o.Key.Equals(element.PosP)).Value.Equals("{NO}"))
                    continue;
                pospName = nameList.First(o => o.Key.Equals(element.PosP)).Value;
            }

            // Only elements with both a room and a plan create a RoomInfo; elements with a plan
            // but no room still reach the plan step below.
            if (!string.IsNullOrWhiteSpace(element.PosRoom) && !string.IsNullOrWhiteSpace(element.PosP))
            {
                if (!SecurityHelper.HasRight(TopLevelCategories.Building, new HBMap(element.PosP).EntryName))
                {
                    nameList.Add(new KeyValuePair<string, string>(element.PosP, "{NO}"));
                    continue;
                }
                if (string.IsNullOrWhiteSpace(pospName))
                {
                    pospName = new HBMap(element.PosP).LocalizedDisplayName;
                    nameList.Add(new KeyValuePair<string, string>(element.PosP, pospName));
                }
                if (!rooms.Any(o => o.Name.Equals(element.PosRoom, StringComparison.CurrentCultureIgnoreCase) && o.PosP.Equals(element.PosP, StringComparison.CurrentCultureIgnoreCase)))
                {
                    rooms.Add(new RoomInfo()
                    {
                        PosP = element.PosP,
                        Name = element.PosRoom,
                        DisplayPosP = pospName
                    });
                }
            }
            // Each plan is checked once; plans that exist but are not permitted are cached as
            // "{NO}", and plans that fail Exists are not added.
            if (!string.IsNullOrWhiteSpace(element.PosP)
                && !_hbMaps.Any(o => o.EntryName.Equals(element.PosP, StringComparison.CurrentCultureIgnoreCase)))
            {
                if (SecurityHelper.HasRight(TopLevelCategories.Building, new HBMap(element.PosP).EntryName))
                {
                    HBMap map = new HBMap(element.PosP);
                    if (map.Exists())
                        _hbMaps.Add(map);
                    
                }
                else
                    nameList.Add(new KeyValuePair<string, string>(element.PosP, "{NO}"));
            }
        }
        return rooms;
    }

    /// <summary>
    /// Gathers devices of every listed type into one list; switches are included only in chain
    /// mode. OrderBy is stable, so elements with equal PosI keep the order of the type queries
    /// above.
    /// </summary>
    private List<HBDevice> FindAllElements()
    {
        var hbElements = new List<HBDevice>();
        hbElements.AddRange(HBRelais.FindAll((HBRoot)null, ""));
        hbElements.AddRange(HBDimmer.FindAll());
        hbElements.AddRange(HBShutter.FindAll((HBRoot)null));
        hbElements.AddRange(HBMediaTube.FindAll(false, null, ""));
        hbElements.AddRange(HBCamera.FindAll());
        hbElements.AddRange(HBDirector.FindAll());
        hbElements.AddRange(HBMeteo.FindAll());
        hbElements.AddRange(HBAlarm.FindAll());
        hbElements.AddRange(HBItem.FindAll());
        if (_isInChainMode)
        {
            hbElements.AddRange(HBSwitch.FindAll());
        }

        hbElements = hbElements.OrderBy(o => o.PosI).ToList();
        return hbElements;
    }

    /// <summary>
    /// Adds the reference only when Scripts.Contains does not already report it, so repeated
    /// registrations of one path are avoided.
    /// </summary>
    private void AddScriptReference(ScriptManager sm, string path)
    {
        ScriptReference sr = new ScriptReference(path);
        if (!sm.Scripts.Contains(sr))
        {
            sm.Scripts.Add(sr);
        }
    }

    /// <summary>
    /// Needs a "map" query value naming an existing plan the user may see; otherwise it throws
    /// AccessViolationException. All non-hidden devices on that plan are rendered, whether or not
    /// they sit in a room.
    /// </summary>
    private void InitDesktopMode()
    {
        string mapRequest = Request.QueryString["map"];
        HBMap requestedMap = string.IsNullOrEmpty(mapRequest) ? null : new HBMap(mapRequest);
        if (requestedMap == null || !requestedMap.Exists() || !SecurityHelper.HasRight(TopLevelCategories.Building, requestedMap.EntryName))
            throw new AccessViolationException("Not enough user rights to show map or map does not exist");

        WriteCookieAndMostUsed(requestedMap.EntryName, false);

        foreach (HBDevice element in _allElements)
        {
            if (element.PosP.Equals(requestedMap.EntryName, StringComparison.CurrentCultureIgnoreCase))
            {
                // InitElement returns the button's container so CSS classes can be appended to it.
                HtmlControl hc = InitElement(element);
                if (hc != null)
                    InitElementPrgMode(element, hc);
            }
        }

        // Runs on the client after load and hides the menu container and title bar, leaving only
        // the plan's buttons.
        ScriptManager.RegisterStartupScript(this.Page, this.Page.GetType(), "desktopMode", "$('.ib_mobile_menuContainer').hide(); $('.ib_mobile_TitleBar').hide();", true);
    }

    /// <summary>
    /// Appends drag-and-drop or moveable CSS classes to the icon's class attribute when the user
    /// holds the matching right and the corresponding local mode flag is set.
    /// </summary>
    private void InitElementPrgMode(HBNode node, HtmlControl smartIcon)
    {
        bool dragDropMode = false;
        bool prgMode = false;
        if (SecurityHelper.HasRight("Maps_DragDrop", null) && dragDropMode)
        {
            if (node.IsDragAndDropActor())
            {
                smartIcon.Attributes["class"] = smartIcon.Attributes["class"] + " actor-draggable actor-droppable";
            }
            if (node.IsDragAndDropSensor())
            {
                smartIcon.Attributes["class"] = smartIcon.Attributes["class"] + " sensor-draggable sensor-droppable";
            }
        }
        else if (SecurityHelper.HasRight("Maps_Prg", null))
        {
            if (prgMode)
            {
                smartIcon.Attributes["class"] = smartIcon.Attributes["class"] + " moveable";
            }
        }
    }

    private void InitMobileMode()
    {
        DateTime start = DateTime.Now;
        string selectedRoom = "";
        RoomInfo info = null;
        HBMap requestedMap = null;

        // Without any permitted plan the method returns before setting the loading time or
        // building the menu.
        if (_hbMaps.Count == 0)
            return;

        // On the first request the selection comes, in this order, from the Room query (plus "|"
        // and Map when given), the Map query, the Visi2MobileTabTopo cookie, or the first
        // permitted plan. On postbacks the hidden field keeps the value posted by the client.
        if (!IsPostBack)
        {
            HiddenFieldSelectedMenuId.Value = "";
            if (!string.IsNullOrEmpty(Request.QueryString["Room"]))
            {
                HiddenFieldSelectedMenuId.Value = Visi2Helper.UrlDecode(Request.QueryString["Room"]);
                if (!string.IsNullOrEmpty(Request.QueryString["Map"]))
                    HiddenFieldSelectedMenuId.Value += "|" + Visi2Helper.UrlDecode(Request.QueryString["Map"]);
            }
            else if (!string.IsNullOrEmpty(Request.QueryString["Map"]))
            {
                HiddenFieldSelectedMenuId.Value = Visi2Helper.UrlDecode(Request.QueryString["Map"]);
            }
            else if (!string.IsNullOrEmpty(Visi2Helper.ReadCookie(Request, "Visi2MobileTabTopo")))
            {
                HiddenFieldSelectedMenuId.Value = Visi2Helper.ReadCookie(Request, "Visi2MobileTabTopo");
            }
            else
            {
                HiddenFieldSelectedMenuId.Value = _hbMaps[0].EntryName;
            }
        }

        // Accepted forms: "map=X" sets only the plan; "room=R|map=M" or "R|M" set both, with
        // typeUnknown false; a bare "X" is tried as both a room and a plan. "room=R" without "|"
        // leaves both requests empty.
        bool typeUnknown = true;
        string selectedItemId = HiddenFieldSelectedMenuId.Value;
        string mapRequest = "";
        string roomRequest = "";
        if (selectedItemId.StartsWith("map="))
            mapRequest = selectedItemId.Substring("map=".Length);
        else if (!selectedItemId.StartsWith("room=") || selectedItemId.Contains("|"))
        {
            if (selectedItemId.Contains("|"))
            {
                // For a value like "Kitchen|Ground", if GetBetween hands back the whole string,
                // the fallback takes the text before the first '|', giving "Kitchen"; the plan
                // part below works the same way after the '|'.
                roomRequest = EnumHelper.GetBetween(selectedItemId, "room=", "|", true, true, false);
                if (roomRequest.Equals(selectedItemId))
                    roomRequest = selectedItemId.Substring(0, selectedItemId.IndexOf('|'));
                mapRequest = EnumHelper.GetBetween(selectedItemId, "map=", "", true, true, false);
                if (mapRequest.Equals(selectedItemId))
                    mapRequest = selectedItemId.Substring(selectedItemId.IndexOf('|') + 1);
                typeUnknown = false;
            }
            else
            {
                mapRequest = selectedItemId;
                roomRequest = selectedItemId;
            }
        }

        bool isRoomDone = false;
        // typeUnknown lets a bare name match a room on any plan. With an explicit plan the room
        // must sit on that plan.
        if (!string.IsNullOrEmpty(roomRequest))
        {
            info = _roomList.FirstOrDefault(o => o.Name.Equals(roomRequest, StringComparison.CurrentCultureIgnoreCase) && (typeUnknown || o.PosP.Equals(mapRequest, StringComparison.CurrentCultureIgnoreCase)));
            if (info != null)
            {
                // The selection is kept as NameWithPosp, e.g. "Kitchen (Ground floor)", so the
                // menu loop later recognises the entry InitRoom just created and only gives it an
                // index.
                selectedRoom = info.NameWithPosp;
                InitRoom(info, String.Empty, true);
                isRoomDone = true;
            }
        }
        // With no room match, the value is treated as a plan name.
        if (!isRoomDone)
        {
            requestedMap = new HBMap(mapRequest);
            if (!requestedMap.Exists() || !SecurityHelper.HasRight(TopLevelCategories.Building, requestedMap.EntryName))
            {
                // When the plan does not exist or is not permitted and the value names no room, the user is redirected
                // to the first plan they have rights to, with the query string replaced by
                // "?map=".
                if (!_roomList.Any(o => o.Name.Equals(HiddenFieldSelectedMenuId.Value, StringComparison.CurrentCultureIgnoreCase))
                    && !_roomList.Any(o => (o.NameWithPosp.Equals(HiddenFieldSelectedMenuId.Value, StringComparison.CurrentCultureIgnoreCase))))
                {
                    foreach (HBMap p in _allMaps)
                    {
                        if (SecurityHelper.HasRight(TopLevelCategories.Building, p.EntryName))
                        {
                            Response.Redirect(Request.RawUrl.Split(new [] { '?' })[0] + "?map=" + p.EntryName);
                            return;
                        }
                    }
                    // Reached only when no plan in _allMaps is permitted; the exception follows if
                    // the requested plan is not permitted either.
                    if (requestedMap == null || !SecurityHelper.HasRight(TopLevelCategories.Building, requestedMap.EntryName))
                        throw new AccessViolationException("Not enough user rights to show any map");
                }
            }

            // The hidden value may hold a bare room name or a NameWithPosp label, as written into
            // data-menuid; a bare name is tried first, and the first room in _roomList with that
            // name wins when it occurs on several plans.
            if (_roomList.Any(o => o.Name.Equals(HiddenFieldSelectedMenuId.Value, StringComparison.CurrentCultureIgnoreCase))
                || _roomList.Any(o => o.NameWithPosp.Equals(HiddenFieldSelectedMenuId.Value, StringComparison.CurrentCultureIgnoreCase)))
            {
                if (_roomList.Any(o => o.Name.Equals(HiddenFieldSelectedMenuId.Value, StringComparison.CurrentCultureIgnoreCase)))
                {
                    selectedRoom = _roomList.First(o => o.Name.Equals(HiddenFieldSelectedMenuId.Value, StringComparison.CurrentCultureIgnoreCase)).NameWithPosp;
                    InitRoom(_roomList.First(o => o.Name.Equals(HiddenFieldSelectedMenuId.Value, StringComparison.CurrentCultureIgnoreCase)), String.Empty, true);
                }
                else
                {
                    selectedRoom = _roomList.First(o => o.NameWithPosp.Equals(HiddenFieldSelectedMenuId.Value, StringComparison.CurrentCultureIgnoreCase)).NameWithPosp;
                    InitRoom(_roomList.First(o => o.NameWithPosp.Equals(HiddenFieldSelectedMenuId.Value, StringComparison.CurrentCultureIgnoreCase)), String.Empty, true);
                }
            }
            else
            {
                // Renders only the plan's devices that are not in a room; room devices appear when
                // their room is selected.
                if (requestedMap.Exists())
                    InitMap(requestedMap, null, true);
            }
        }

        // Menu order: each visible plan by Index, then by name, followed by its rooms sorted by
        // name. InitRoom with a map marks those rooms IsAdded, so the final loop appends only
        // rooms whose plan was not listed.
        foreach (HBMap currMap in _hbMaps.Where(o => o.DisplayOnMobile && !o.IsHidden).OrderBy(o => o.Index).ThenBy(o => o.LocalizedDisplayName))
        {
            // For the plan already rendered above, InitMap only gives its existing entry the next
            // index instead of adding a second entry.
            InitMap(currMap, requestedMap);
            foreach (RoomInfo room in _roomList.OrderBy(o => o.Name))
            {
                InitRoom(room, selectedRoom, false, currMap);
            }
        }
        foreach (RoomInfo room in _roomList.OrderBy(o => o.Name))
        {
            InitRoom(room, selectedRoom);
        }

        // Elapsed milliseconds with one decimal, e.g. "12.3ms".
        HiddenFieldLoadingTime.Value = DateTime.Now.Subtract(start).TotalMilliseconds.ToString("0.0") + "ms";
    }

    /// <summary>
    /// The cookie stores the bare value, while the most-used entry gets a "room=" or "map=" prefix.
    /// A room is passed as "Kitchen|map=Ground", giving "room=Kitchen|map=Ground", which
    /// InitMobileMode splits back into room and plan.
    /// </summary>
    private void WriteCookieAndMostUsed(string name, bool isRoom)
    {
        Visi2Helper.WriteCookie(Response, "Visi2MobileTabTopo", name);
        HBFavorites.AddPageToMostUsed(TopLevelCategories.Building, (isRoom ? "room=" : "map=") + name, "");
    }

    /// <summary>
    /// When hbMap is currMap, its entry was already created during rendering, so it only receives
    /// the next data-menuindex. Otherwise a new menu entry is added; with showElements it gets no
    /// index yet, because the menu loop supplies it later, and the plan's room-less, non-hidden
    /// devices are rendered.
    /// </summary>
    private void InitMap(HBMap hbMap, HBMap currMap, bool showElements = false)
    {
        if (currMap != null && hbMap.EntryName.Equals(currMap.EntryName, StringComparison.CurrentCultureIgnoreCase))
        {
            foreach (HtmlGenericControl control in PlaceHolderMenus.Controls)
            {
                if (control.Attributes["data-menuid"].Equals(currMap.EntryName, StringComparison.CurrentCultureIgnoreCase))
                {
                    control.Attributes["data-menuindex"] = ItemIndex++ + string.Empty;
                }
            }
            return;
        }

        HtmlGenericControl hgc = new HtmlGenericControl("div");
        hgc.Attributes["class"] = "TitleTextContent tmi-house";
        hgc.InnerText = " " + hbMap.LocalizedDescription;
        hgc.Attributes["data-menuid"] = hbMap.EntryName;
        if (!showElements)
            hgc.Attributes["data-menuindex"] = ItemIndex++ + string.Empty;
        PlaceHolderMenus.Controls.Add(hgc);

        if (showElements)
        {
            WriteCookieAndMostUsed(hbMap.EntryName, false);

            foreach (HBDevice element in _allElements)
            {
                if (!element.DontShowOnPda && element.PosP.Equals(hbMap.EntryName, StringComparison.CurrentCultureIgnoreCase) && string.IsNullOrWhiteSpace(element.PosRoom))
                {
                    InitElement(element);
                }
            }
        }
    }

    
    /// <summary>
    /// If the room is the selected one, its entry already exists and receives an index once, only
    /// when map is null or matches the room's plan, after which IsAdded blocks repeats. Otherwise,
    /// with a map only rooms on that plan continue and are marked IsAdded; without a map, rooms
    /// already added are skipped. Called with showElements, it creates the entry without an index
    /// and renders the room's devices.
    /// </summary>
    private void InitRoom(RoomInfo room, string selectedRoom, bool showElements = false, HBMap map = null)
    {
        if (!string.IsNullOrWhiteSpace(selectedRoom) && selectedRoom.Equals(room.NameWithPosp, StringComparison.CurrentCultureIgnoreCase))
        {
            foreach (HtmlGenericControl control in PlaceHolderMenus.Controls)
            {
                if (control.Attributes["data-menuid"].Equals(room.NameWithPosp, StringComparison.CurrentCultureIgnoreCase) && !showElements && !room.IsAdded)
                {
                    bool addRoom = false;
                    if (map != null)
                    {
                        if (room.PosP.Equals(map.EntryName, StringComparison.CurrentCultureIgnoreCase))
                            addRoom = true;
                    }
                    else
                    {
                        addRoom = true;
                    }
                    if (addRoom)
                    {
                        control.Attributes["data-menuindex"] = ItemIndex++ + string.Empty;
                        room.IsAdded = true;
                    }
                }				
            }
        }
        else
        {
            if (map != null)
            {
                if (room.PosP.Equals(map.EntryName, StringComparison.CurrentCultureIgnoreCase))
                    room.IsAdded = true;
                else
                    return;
            }
            else
            {
                if (room.IsAdded)
                    return;
            }
            // A name on more than one plan is labelled with its plan, e.g. "Kitchen (Ground)" and
            // "Kitchen (First)"; a unique name shows alone. This count uses a case-sensitive
            // Equals.
            bool roomInDouble = _roomList.Count(o => o.Name.Equals(room.Name)) > 1;
            HtmlGenericControl hgc = new HtmlGenericControl("div");
            hgc.InnerText = roomInDouble ? room.NameWithPosp : room.Name;
            hgc.Attributes["data-menuid"] = room.NameWithPosp;
            hgc.Attributes["class"] = "TitleTextContent";
            if (!showElements)
                hgc.Attributes["data-menuindex"] = ItemIndex++ + string.Empty;
            PlaceHolderMenus.Controls.Add(hgc);

            if (showElements)
            {
                WriteCookieAndMostUsed(room.Name + "|map=" + room.PosP, true);

                foreach (HBDevice element in _allElements)
                {
                    // Devices must match both room and plan, so a room name reused on another plan
                    // does not pull in that plan's devices.
                    if (!element.DontShowOnPda && element.PosRoom.Equals(room.Name, StringComparison.CurrentCultureIgnoreCase) && element.PosP.Equals(room.PosP, StringComparison.CurrentCultureIgnoreCase))
                    {
                        InitElement(element);
                    }
                }
            }
        }
    }

    /// <summary>
    /// Picks a user control by HouseBaseType: Meteo, Director and Switch get dedicated controls
    /// built from the element's HouseBasePath, and every other type gets the generic button holding
    /// the node itself. The control is added to PlaceHolderContent and its container is returned
    /// for callers that add classes.
    /// </summary>
    private HtmlControl InitElement(HBNode element)
    {
        HtmlControl container = null;
        if (element.HouseBaseType == HouseBaseType.Meteo)
        {
            Mobile_UserControls_MobileMapButtonMeteo mapButton = (Mobile_UserControls_MobileMapButtonMeteo)LoadControl("~/mobile/UserControls/MobileMapButtonMeteo.ascx");
            container = mapButton.ContainerHtmlControl;
            mapButton.HbMeteo = new HBMeteo(element.HouseBasePath);
            PlaceHolderContent.Controls.Add(mapButton);
        }
        else if (element.HouseBaseType == HouseBaseType.Director)
        {
            Mobile_UserControls_MobileMapButtonDirector mapButton = (Mobile_UserControls_MobileMapButtonDirector)LoadControl("~/mobile/UserControls/MobileMapButtonDirector.ascx");
            container = mapButton.ContainerHtmlControl;
            mapButton.HbDirector = new HBDirector(element.HouseBasePath);
            PlaceHolderContent.Controls.Add(mapButton);
        }
        else if (element.HouseBaseType == HouseBaseType.Switch)
        {
            Mobile_UserControls_MobileMapButtonSwitch mapButton = (Mobile_UserControls_MobileMapButtonSwitch)LoadControl("~/mobile/UserControls/MobileMapButtonSwitch.ascx");
            container = mapButton.ContainerHtmlControl;
            mapButton.HbSwitch = new HBSwitch(element.HouseBasePath);
            PlaceHolderContent.Controls.Add(mapButton);
        }
        else
        {
            Mobile_UserControls_MobileMapButton mapButton = (Mobile_UserControls_MobileMapButton)LoadControl("~/mobile/UserControls/MobileMapButton.ascx");
            container = mapButton.ContainerHtmlControl;
            mapButton.HbNode = element;
            PlaceHolderContent.Controls.Add(mapButton);
        }
        return container;
    }

    /// <summary>
    /// A room is identified by Name plus PosP; NameWithPosp uses the display name instead, e.g.
    /// Name "Kitchen" with DisplayPosP "Ground floor" gives "Kitchen (Ground floor)", which serves
    /// as menu id and selection key. IsAdded records that the room's menu entry was already placed
    /// while this request built the menu.
    /// </summary>
    public class RoomInfo
    {
        public string Name { get; set; }
        public string NameWithPosp { get { return Name + " (" + DisplayPosP + ")"; } }
        public string PosP { get; set; }
        public string DisplayPosP { get; set; }
        public bool IsAdded { get; set; }

    }
}
