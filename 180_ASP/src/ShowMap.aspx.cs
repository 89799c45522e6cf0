/*
 * Renders one floor map as a page: the map picture, one positioned icon per device assigned to the
 * map, embedded frames, layer toggles and edit modes for adding, moving, chaining, reordering and
 * deleting map elements. Page_Init removes controls the user has no right to, then Page_Load
 * resolves the map from the query string, builds a per-session cache of all device entries and
 * groups, and measures the map picture, offset and browser view area before InitMap draws the
 * picture, icons and frames with shared zoom and flip math. Postback handlers write positions,
 * indices or deletions to the device folders, then rebuild the session cache; mode switches store
 * panel parameters and reload the page. A shop flow creates device folders from templates at the
 * clicked point and adds them to a cart.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Text.RegularExpressions;
using System.Web;
using System.Web.Configuration;
using System.Web.Profile;
using System.Web.UI.WebControls;
using System.Web.UI.HtmlControls;
using System.Web.UI;
using HouseBaseData;
using HouseBaseData.Actors;
using HouseBaseData.Controls;
using HouseBaseData.Enum;
using HouseBaseData.Maps;
using InterfacesAndClasses;
using InterfacesAndClasses2;
using Helper = HouseBaseData.Helper;
using HBA = InterfacesAndClasses2.HBA;

public partial class Panels_Computer_Map_ShowMap : Visi2PageBase, System.Web.SessionState.IRequiresSessionState
{
    /// <summary>
    /// Read once in Page_Load; each element div gets data-nointeractivity true when this right is
    /// missing, whatever the query string says.
    /// </summary>
    private bool _hasRightShowPopups;
    /// <summary>
    /// Pixel size of map.png, or of map.jpg when no png exists, or 0x0 when neither exists; a zero
    /// size makes IsZoomEnabled false.
    /// </summary>
    private Size _mapDimension;
    /// <summary>
    /// Browser view area taken from the session; each axis is -1 while its session value is unset,
    /// and that also turns zoom off.
    /// </summary>
    private Size _viewAreaDimension;
    /// <summary>
    /// Top-left corner of the map picture in page pixels, from GetMapOffset; the zoom factor and
    /// the flip mirroring both depend on it.
    /// </summary>
    private Point _mapOffset;
    /// <summary>
    /// Set in Page_Load from panel parameters unless the map has DontFlip; the picture and the
    /// icons use them only in normal mode, never in Add, Move or Chain mode.
    /// </summary>
    private bool _flipHorizontal;
    private bool _flipVertical;

    /// <summary>
    /// Fixed page position of the map picture before per-map offsets; with an OffsetX of 20 the
    /// picture's left edge ends up at 53 + 20 = 73px.
    /// </summary>
    private const int MAP_TOP = 63;
    private const int MAP_LEFT = 53;

    protected Visi2Helper visi2Helper;

    /// <summary>
    /// Set from the Map query value in Page_Load, which throws when no existing map is found, so
    /// every later member can use it without a null check.
    /// </summary>
    private HBMap _hbMap;

    protected DefaultProfile Profile
    {
        get { return (DefaultProfile)Context.Profile; }
    }

    protected ASP.global_asax ApplicationInstance
    {
        get { return (ASP.global_asax)Context.ApplicationInstance; }
    }

    /// <summary>
    /// The value is read from the BaseUrl app setting and kept in a static field that all requests
    /// share; while the setting is blank it is read again on each call and a built-in default is
    /// returned instead. ClickNewBuyElement passes it to the shop URL builder.
    /// </summary>
    public static string BaseUrl
    {
        get
        {
            if (string.IsNullOrWhiteSpace(_baseUrl))
            {
                _baseUrl = WebConfigurationManager.AppSettings["BaseUrl"];
            }
            return string.IsNullOrWhiteSpace(_baseUrl) ? "https://www.shop.example" : _baseUrl;
        }
    }

    private static string _baseUrl { get; set; }

    /// <summary>
    /// Runs before Page_Load, so the controls for missing rights are taken out of the control tree
    /// and are not rendered at all, instead of just being hidden.
    /// </summary>
    protected void Page_Init(object sender, EventArgs e)
    {
        // Created here and not in Page_Load because the zoom-icon check below already needs panel
        // parameters.
        visi2Helper = new Visi2Helper(Request);

        // remove edit menu add elements if user has no right to modify maps
        if (!SecurityHelper.HasRight("Maps_Prg")) DivEditMenuAdd.Parent.Controls.Remove(DivEditMenuAdd);

        // remove edit menu move if user has no right to modify maps
        if (!SecurityHelper.HasRight("Maps_Prg")) DivEditMenuMove.Parent.Controls.Remove(DivEditMenuMove);

        // remove edit menu Chain if user has no right
        if (!SecurityHelper.HasRight("Maps_DragDrop")) DivEditMenuChain.Parent.Controls.Remove(DivEditMenuChain);

        // remove config icon, if no right
        if (!SecurityHelper.HasRight("Maps_Edit")) DivAdditionalIconConfig.Parent.Controls.Remove(DivAdditionalIconConfig);

        // remove zoom icon, if zoomMode not switchable (on or off)
        if (visi2Helper.GetPanelParameter("TopoZoomMode", "Switchable") != "Switchable") DivAdditionalIconZoom.Parent.Controls.Remove(DivAdditionalIconZoom);

        // Adds the marquee script to the page's ScriptManager, then links the map and button style
        // sheets in the page header.
        var sm = ScriptManager.GetCurrent(Page);
        AddScriptReference(sm, "~/mobile/scripts/jquery.marquee.js?rev16382");
        
        Page.Header.Controls.Add(new LiteralControl("<link rel=\"stylesheet\" type=\"text/css\" href=\"" + ResolveUrl("~/mobile/css/mobile-maps.css?rev16382") + "\" />"));
        Page.Header.Controls.Add(new LiteralControl("<link rel=\"stylesheet\" type=\"text/css\" href=\"" + ResolveUrl("~/css/altavio-newbutton.css?rev16382") + "\" />"));

        // Cloud installs keep the help container and mark it with a data-cloud attribute; other
        // installs hide it. Page_Load can still set data-display to none for maps that turned it
        // off.
        if (CloudDataStoreHelper.IsCloud) CanWeHelpYouContainer.Attributes["data-cloud"] = "iB";
        else CanWeHelpYouContainer.Visible = false;
    }

    /// <summary>
    /// Wraps the path in a ScriptReference and adds it only if the manager's script collection does
    /// not report it as already contained.
    /// </summary>
    private void AddScriptReference(ScriptManager sm, string path)
    {
        var sr = new ScriptReference(path);
        if (!sm.Scripts.Contains(sr)) sm.Scripts.Add(sr);
    }

    /// <summary>
    /// The order of steps matters: the map must be resolved first, the element cache and the map
    /// measurements must exist before InitMap, and PrgMode and ZoomMode must be settled before any
    /// IsZoomEnabled or IsPrgMode check.
    /// </summary>
    protected void Page_Load(object sender, EventArgs e)
    {
        Visi2Helper.SetLastAccessed(Page, Session);
        if (!string.IsNullOrEmpty(Request.QueryString["Map"]))
        {
            _hbMap = new HBMap(Request.QueryString["Map"]);
        }

        // When the Map query value is missing or names no existing map, the request goes to the
        // first map the user may show, with only the Map query value replaced. Response.Redirect
        // ends the request, so the return is a guard.
        if (_hbMap == null || !_hbMap.Exists())
        {
            foreach (var hbMap in HBMap.FindAll())
            {
                if (!SecurityHelper.HasRight("Maps_Show", hbMap.EntryName)) continue;
                Response.Redirect(Visi2Helper.ReplaceQueryStringValue(Request.RawUrl, "Map", hbMap.EntryName));
                return;
            }
        }

        // Reached only when no map exists or the user lacks Maps_Show on every map.
        if (_hbMap == null || !_hbMap.Exists())
        {
            throw new AccessViolationException("Not enough user rights to show any map or no map exists");
        }

        Map.Value = Request.QueryString["Map"];

        // True when CPPS.YesOrNoAdvanced returns false and the install is not cloud;
        // ShowMapElement then adds an "unlicensed" class to every element div.
        _unlicensed = !CPPS.YesOrNoAdvanced(Application) && !CloudDataStoreHelper.IsCloud;

        // This must run before InitMap: GetMapElements casts Session["MapElements"] and reads from
        // it without a null check.
        InitElementList();


        _hasRightShowPopups = SecurityHelper.HasRight("Maps_Popup_Show");

        if (!_hbMap.DontFlip)
        {
            bool flipHorizontal;
            if (bool.TryParse(visi2Helper.GetPanelParameter("TopoFlipHorizontal", "false"), out flipHorizontal))
            {
                _flipHorizontal = flipHorizontal;
            }
            bool flipVertical;
            if (bool.TryParse(visi2Helper.GetPanelParameter("TopoFlipVertical", "false"), out flipVertical))
            {
                _flipVertical = flipVertical;
            }
        }

        // These three fields feed IsZoomEnabled and CalculateZoomFactor, so they must be set
        // before InitMap runs.
        _mapDimension = GetMapDimension();
        _mapOffset = GetMapOffset();
        _viewAreaDimension = GetViewAreaDimension();
        LoadLayerSettings();

        // On the first GET the mode comes from the per-map panel parameter and is checked against
        // a whitelist: Add and Move need Maps_Prg, Chain needs Maps_DragDrop, and any other value
        // becomes empty, which is normal mode. On postbacks the posted hidden-field value is kept.
        if (!IsPostBack)
        {
            PrgMode.Value = visi2Helper.GetPanelParameter("MapPrgMode" + Request.QueryString["Map"], string.Empty);
            switch (PrgMode.Value)
            {
                case "Add":
                case "Move":
                    if (!SecurityHelper.HasRight("Maps_Prg")) PrgMode.Value = string.Empty;
                    break;
                case "Chain":
                    if (!SecurityHelper.HasRight("Maps_DragDrop")) PrgMode.Value = string.Empty;
                    break;
                default:
                    PrgMode.Value = string.Empty;
                    break;
            }
        }
            

        // set initial zoom
        bool zoom;
        // A TopoZoomMode of "true" or "false" forces zoom on or off. The default "Switchable"
        // fails bool parsing, so the per-map MapZoomEnabled value is used instead, and when that
        // is unset it reads "False". On postbacks the posted ZoomMode value is kept.
        if (!IsPostBack)
        {
            if (bool.TryParse(visi2Helper.GetPanelParameter("TopoZoomMode", "Switchable").Trim().ToLower(), out zoom))
            {
                ZoomMode.Value = zoom ? "1" : "0";
            }
            else
            {
                if (bool.TryParse(visi2Helper.GetPanelParameter("MapZoomEnabled" + Request.QueryString["Map"], "False").Trim().ToLower(), out zoom))
                {
                    ZoomMode.Value = zoom ? "1" : "0";
                }
            }
        }

        // show zoom mode button state
        DivAdditionalIconZoom.Attributes["class"] = "ZoomIcon";
        // ZoomMode is read only after it may have been set above, so on a first GET the icon state
        // matches the stored setting.
        if (ZoomMode.Value == "1") DivAdditionalIconZoom.Attributes["class"] += " ItemOn";

        InitFloorPlan();
        InitMap();
        // Client setup gets three values: the grid size for moving (default "5"), the simple-view
        // flag, which is always "false" because IsViewModeSimple returns false, and the view area
        // as "width;height", which is "-1;-1" when the session holds no size.
        ScriptManager.RegisterStartupScript(this, GetType(), "setmapparams", "setMapParams('" + visi2Helper.GetPanelParameter("PanelGridSizeMove", "5") + "', " + (IsViewModeSimple.ToString()).ToLower() + ", '" + _viewAreaDimension.Width + ";" + _viewAreaDimension.Height + "');", true);

        // Hides the upper-right controls and the floor plan button when the NoInteractivity query
        // value is set; see IsNoInteractivity.
        if (IsNoInteractivity())
        {
            DivUpperRight.Attributes["style"] = "display:none";
            FloorPlanButton.Attributes["style"] = "display:none";
        }

        visi2Helper.InitBackgroundIfStandalone(Request, Page, Server, PageBody, PageDiv);

        // The refresh interval defaults to 10000 ms when the map has no value and is raised to at
        // least 1000 ms, so a stored 500 becomes "1000".
        var refreshInMs = _hbMap.ReadIntegerText("RefreshInMs", 10000);
        if (refreshInMs < 1000) refreshInMs = 1000;
        ImageRefreshTimerInitial.Value = "" + refreshInMs;
        // The flag is written by DisablePopUpIntegrate_OnClick; on later requests it keeps the
        // help container hidden.
        if (_hbMap.ReadBooleanText("DisablePopUpIntegrate")) CanWeHelpYouContainer.Attributes["data-display"] = "none";
    }

    private void Page_PreRender(object sender, EventArgs e)
    {
    }

    /// <summary>
    /// Without an overview map the floor plan button is hidden and nothing else is set. Otherwise
    /// the overview picture gets this map's area coordinates and the clickable area markup.
    /// </summary>
    private void InitFloorPlan()
    {
        var overviewMap = MapHelper.GetOverviewMap();
        if (string.IsNullOrEmpty(overviewMap))
        {
            this.FloorPlanButton.Visible = false;
            return;
        }

        GebauedeMapImg2.Src = GetOverviewMapUrl(_hbMap.EntryName);
        Map_Schnitt.InnerHtml = MapHelper.ReadAllMapArea();
    }

    /// <summary>
    /// Starts from the overview href for the current theme and appends the map's stored area when
    /// it is not empty. An area at (10, 20) sized 300x200 appends
    /// "&amp;CoordX=10&amp;CoordY=20&amp;CoordWidth=300&amp;CoordHeight=200".
    /// </summary>
    private string GetOverviewMapUrl(string map)
    {
        var result = MapHelper.GetOverviewMapHref(visi2Helper.IsThemeInverted());

        // Append 4 Coordinates
        var rect = MapHelper.LoadMapArea(map);
        if (!rect.IsEmpty)
        {
            result += "&CoordX=" + rect.X;
            result += "&CoordY=" + rect.Y;
            result += "&CoordWidth=" + rect.Width;
            result += "&CoordHeight=" + rect.Height;
        }
        return result;
    }

    /// <summary>
    /// The Building right check for this map runs before anything is drawn. Then the titles, the
    /// map picture, the device icons and the frames are added in that order.
    /// </summary>
    private void InitMap()
    {
        SecurityHelper.CheckRight(TopLevelCategories.Building, Request.QueryString["Map"]);

        PanelName1.Text = _hbMap.LocalizedLongDescription;
        UpdateTitle();

        if (IsViewModeMap)
        {
            UpdateMapImage();
        }
        else
        {
            DivBody.Attributes["style"] = "padding-top:50px;";
        }

        LoadMapElements();

        ShowFrames();
    }

    /// <summary>
    /// At most one mode label is added, because Add, Move and Chain are distinct values of the
    /// single PrgMode field.
    /// </summary>
    private void UpdateTitle()
    {
        PanelName2.Text = _hbMap.LocalizedLongDescription;
        if (IsPrgModeMove)
        {
            PanelName2.Text += " <span style=\"color:lightblue\">(<b>" + Resources.Resource.BUTTON_MOVE_MODE_TOOLTIP + "</b>)</span>";
        }
        else if (IsPrgModeAdd)
        {
            PanelName2.Text += " <span style=\"color:red\">(<b>" + Resources.Resource.BUTTON_PROGRAM_MODE_TOOLTIP + "</b>)</span>";
        }
        else if (IsPrgModeChain)
        {
            PanelName2.Text += " <span style=\"color:green\">(<b>" + Resources.Resource.BUTTON_CHAIN_MODE_TOOLTIP + "</b>)</span>";
        }
    }

    /// <summary>
    /// Builds the src URL of the generated map picture and the inline style that places, scales and
    /// fades it. The position, zoom and flip math must match ShowMapElement so that icons stay on
    /// their spots.
    /// </summary>
    private void UpdateMapImage()
    {
        bool dontInvert;
        // The map parameter gives the default and a non-empty DontInvert query value overrides it.
        // A failed TryParse sets the flag to false, so an unreadable query value also means
        // "invert allowed". DontChangeTransparency below works the same way.
        bool.TryParse(visi2Helper.GetMapParameter(Request.QueryString["Map"], "DontInvert"), out dontInvert);
        if (!string.IsNullOrEmpty(Request.QueryString["DontInvert"]))
        {
            bool.TryParse(Request.QueryString["DontInvert"], out dontInvert);
        }

        bool dontChangeTransparency;
        bool.TryParse(visi2Helper.GetMapParameter(Request.QueryString["Map"], "DontChangeTransparency"), out dontChangeTransparency);
        if (!string.IsNullOrEmpty(Request.QueryString["DontChangeTransparency"]))
        {
            bool.TryParse(Request.QueryString["DontChangeTransparency"], out dontChangeTransparency);
        }

        var mapPath = System.IO.Path.Combine(Visi2Helper.HouseBasePath, "Maps", Request.QueryString["Map"]);
        imageMap.Src = "/Visi2/UserControls/ControlImageGenerator.aspx?Type=map&Map=" + Visi2Helper.UrlEncode(mapPath);

        // The map GUID, read from the map folder, is appended to the picture URL.
        imageMap.Src += "&MapGuid=" + MapHelper.GetMapGuid(new HouseBaseAccess(mapPath));

        if (visi2Helper.IsThemeInverted() && !dontInvert)
        {
            imageMap.Src += "&Theme=Inverted";
        }

        if (dontChangeTransparency)
        {
            imageMap.Src += "&DontChangeTransparency=true";
        }

        // The picture is flipped only in normal mode, the same condition under which
        // ShowMapElement mirrors icon positions.
        if (IsPrgModeNormal)
        {
            if (this.FlipHorizontal)
            {
                imageMap.Src += "&FlipHorizontal=true";
            }
            if (this.FlipVertical)
            {
                imageMap.Src += "&FlipVertical=true";
            }
        }

        // Only the offset is scaled here. With zoom 1.5 and an offset of (53, 63) the picture is
        // placed at left 79px, top 94px, because (int)(53 * 1.5) = 79 and (int)(63 * 1.5) = 94.
        var zoomFactor = CalculateZoomFactor();

        var mapPoint = GetMapOffset();
        if (IsZoomEnabled)
        {
            mapPoint.X = (int)(mapPoint.X * zoomFactor);
            mapPoint.Y = (int)(mapPoint.Y * zoomFactor);
        }
        imageMap.Attributes["style"] = "position:absolute;top:" + mapPoint.Y + "px;left:" + mapPoint.X + "px;";

        // Add and Move mode draw a 1px border, so the picture moves up and left by 1px to keep its
        // content where it was.
        if (IsPrgModeAdd || IsPrgModeMove)
        {
            imageMap.Attributes["style"] = "position:absolute;top:" + (mapPoint.Y - 1) + "px;left:" + (mapPoint.X - 1) + "px;" + "border-style:solid;border-width:1px;";
        }

        // Only the width is set; the browser scales the height in proportion. A 947px wide map at
        // zoom 1.5 becomes 1420px wide.
        if (IsZoomEnabled)
        {
            var newWidth = (int)(_mapDimension.Width * zoomFactor);
            imageMap.Attributes["style"] += "width:" + newWidth + "px;";
        }

        // hintergrund transparenz
        var opacity = _hbMap.BackgroundOpacity;
        // Opacity is clamped to 10..100 percent and written as a fraction, so a stored 5 gives
        // "opacity:0.1" and a stored 80 gives "opacity:0.8".
        if (opacity < 10) opacity = 10;
        else if (opacity > 100) opacity = 100;
        imageMap.Attributes["style"] += "opacity:" + (float)opacity / 100f + ";";
    }

    /// <summary>
    /// An absent or empty value means interactive. Any value bool.TryParse cannot read counts as
    /// true, so "1" or "yes" turn interactivity off, while only a readable "false" keeps it on.
    /// </summary>
    private bool IsNoInteractivity()
    {
        bool noInteractivity;
        if (!string.IsNullOrEmpty(Request.QueryString["NoInteractivity"]))
        {
            return bool.TryParse(Request.QueryString["NoInteractivity"], out noInteractivity) ? noInteractivity : true;
        }
        return false;
    }

    /// <summary>
    /// "ZoomMode" is answered from the hidden field. Any other name is read from the panel's
    /// ViewParameter node with "True" as default, so a missing entry counts as on; the comparison
    /// is case-insensitive and ignores surrounding blanks.
    /// </summary>
    private bool IsParameterOn(string parameter)
    {
        if (parameter == "ZoomMode")
        {
            return ZoomMode.Value == "1";
        }

        var visiParam = new HouseBaseAccess(Visi2Helper.HouseBasePath + "\\Sensors\\MMIs\\" + visi2Helper.Panel + "\\ViewParameter");
        return visiParam.ReadText(parameter, "True").ToLower().Trim().Equals("true");
    }

    /// <summary>
    /// Collects the elements of every listed device type for the current map. The last argument is
    /// the layer CSS class, and it matches the layer names handled by ClickShowHideLayer.
    /// Query-string keys are case-insensitive, so "map" reads the same value as "Map".
    /// </summary>
    public void LoadMapElements()
    {
        var mapElements = new List<MapElement>();
        mapElements.AddRange(GetMapElements(PopUpInfo.Get(PopUpType.Actor11Radio), Request.QueryString["map"], DivMapElements, "actor"));
        mapElements.AddRange(GetMapElements(PopUpInfo.Get(PopUpType.Actor19UniversalDimmer), Request.QueryString["map"], DivMapElements, "actor"));
        mapElements.AddRange(GetMapElements(PopUpInfo.Get(PopUpType.Actor20UniversalSwitch), Request.QueryString["map"], DivMapElements, "actor"));
        mapElements.AddRange(GetMapElements(PopUpInfo.Get(PopUpType.Actor21UniversalShutter), Request.QueryString["map"], DivMapElements, "actor"));
        mapElements.AddRange(GetMapElements(PopUpInfo.Get(PopUpType.Sensor1Meteo), Request.QueryString["map"], DivMapElements, "meteo"));
        mapElements.AddRange(GetMapElements(PopUpInfo.Get(PopUpType.Sensor2Temperature), Request.QueryString["map"], DivMapElements, "meteo"));
        mapElements.AddRange(GetMapElements(PopUpInfo.Get(PopUpType.Sensor3Relative), Request.QueryString["map"], DivMapElements, "sensor"));
        mapElements.AddRange(GetMapElements(PopUpInfo.Get(PopUpType.Sensor4Absolute), Request.QueryString["map"], DivMapElements, "sensor"));
        mapElements.AddRange(GetMapElements(PopUpInfo.Get(PopUpType.Sensor5Motion), Request.QueryString["map"], DivMapElements, "sensor"));
        mapElements.AddRange(GetMapElements(PopUpInfo.Get(PopUpType.Sensor6UniversalContact), Request.QueryString["map"], DivMapElements, "sensor"));
        mapElements.AddRange(GetMapElements(PopUpInfo.Get(PopUpType.Sensor7UniversalDoorWindow), Request.QueryString["map"], DivMapElements, "sensor"));
        mapElements.AddRange(GetMapElements(PopUpInfo.Get(PopUpType.Sensor8UniversalValue), Request.QueryString["map"], DivMapElements, "sensor"));
        mapElements.AddRange(GetMapElements(PopUpInfo.Get(PopUpType.Switch12Taster), Request.QueryString["map"], DivMapElements, "switch"));
        mapElements.AddRange(GetMapElements(PopUpInfo.Get(PopUpType.Switch13Button2), Request.QueryString["map"], DivMapElements, "switch"));
        mapElements.AddRange(GetMapElements(PopUpInfo.Get(PopUpType.Switch14Button4), Request.QueryString["map"], DivMapElements, "switch"));
        mapElements.AddRange(GetMapElements(PopUpInfo.Get(PopUpType.Switch15GenericButton), Request.QueryString["map"], DivMapElements, "switch"));
        mapElements.AddRange(GetMapElements(PopUpInfo.Get(PopUpType.AudioVideo17UniversalMiscControl), Request.QueryString["map"], DivMapElements, "audiovideo"));
        mapElements.AddRange(GetMapElements(PopUpInfo.Get(PopUpType.AudioVideo16UniversalRadio), Request.QueryString["map"], DivMapElements, "audiovideo"));
        // Indicators take a separate path that keeps only those without a LinkSwitch.
        mapElements.AddRange(GetMapIndicators(PopUpInfo.Get(PopUpType.Indicator16GenericMessage), Request.QueryString["map"], DivMapElements, "indicator"));
        // The map symbols draw cameras and vehicles too (MapControl); their pop-ups open from here alone.
        mapElements.AddRange(GetMapElements(PopUpInfo.Get(PopUpType.ConfigCamera), Request.QueryString["map"], DivMapElements, "sensor"));
        mapElements.AddRange(GetMapElements(PopUpInfo.Get(PopUpType.Popup_Vehicle), Request.QueryString["map"], DivMapElements, "sensor"));
        // Grouping and sorting must happen before rendering, because the divs are added to the
        // container in list order, which is ascending PosI.
        UpdateMapElements(mapElements);

        foreach (var mapElement in mapElements)
        {
            ShowMapElement(mapElement);
        }
    }

    /// <summary>
    /// Each subfolder of the map's Frames folder that has a Url becomes an absolutely positioned
    /// iframe. Position and size values may carry a "px" suffix.
    /// </summary>
    public void ShowFrames()
    {
        var frameRelativePath = Visi2Helper.HouseBasePath + "\\Maps\\" + Request.QueryString["map"] + "\\Frames\\";
        if (!Directory.Exists(frameRelativePath)) return;

        var zoomFactor = CalculateZoomFactor();

        foreach (var path in Directory.GetDirectories(frameRelativePath))
        {
            var hba = new HouseBaseAccess(path);
            if (string.IsNullOrEmpty(hba.ReadText("Url", string.Empty)))
            {
                continue;
            }

            var iframe = new HtmlGenericControl("iframe");

            int posX;
            var posXs = hba.ReadText("PosX", "0");
            // The "px" suffix is removed before parsing. A value that still cannot be parsed
            // leaves 0, even for Width and Height, whose defaults only apply when the entry is
            // missing.
            int.TryParse(posXs.Replace("px", string.Empty), out posX);

            int posY;
            var posYs = hba.ReadText("PosY", "0");
            int.TryParse(posYs.Replace("px", string.Empty), out posY);

            int w;
            var ws = hba.ReadText("Width", "300");
            int.TryParse(ws.Replace("px", string.Empty), out w);

            int h;
            var hs = hba.ReadText("Height", "100");
            int.TryParse(hs.Replace("px", string.Empty), out h);

            // The frame is scaled around its center, but its size stays the same. With PosX 100,
            // width 300 and zoom 1.5: 100 + 150 = 250, 250 * 1.5 = 375, 375 - 150 = 225.
            if (IsZoomEnabled)
            {
                posX += w/2;
                posX = (int)(posX*zoomFactor);
                posX -= w/2;
                posY += h/2;
                posY = (int)(posY*zoomFactor);
                posY -= h/2;
            }

            iframe.Attributes["style"] = "position:absolute;top:" + posY + "px;left:" + posX + "px";
            iframe.Attributes["src"] = hba.ReadText("Url", "about:nothing");
            iframe.Attributes["width"] = w + "px";
            iframe.Attributes["height"] = h + "px";
            iframe.Attributes["scrolling"] = hba.ReadText("Scrolling", "Auto");
            iframe.Attributes["frameborder"] = hba.ReadText("Border", "1");
            iframe.Attributes["allowtransparency"] = "true";
            DivFrames.Controls.Add(iframe);
        }
    }

    /// <summary>
    /// A non-empty TopoDisplayMode query value overrides the panel parameter, whose default is
    /// "Normal". ShowMapElement acts only on "positions", in any letter case.
    /// </summary>
    private string GetTopoDisplayMode()
    {
        var tdm = string.Empty;

        if (!string.IsNullOrEmpty(Request.QueryString["TopoDisplayMode"]))
        {
            tdm = Request.QueryString["TopoDisplayMode"];
        }
        else
        {
            tdm = visi2Helper.GetPanelParameter("TopoDisplayMode", "Normal");
        }
        return tdm;
    }

    /// <summary>
    /// The overlay is added when at least one of the three location numbers is set. Numbers that
    /// are missing show "###". The three lines are blue, red and green.
    /// </summary>
    private static void ShowPositions(HouseBaseAccess hba, Control container)
    {
        if (!string.IsNullOrEmpty(hba.ReadText("PDT_Loc_Location_Num", string.Empty)) ||
            !string.IsNullOrEmpty(hba.ReadText("PDT_Loc_Device_Num", string.Empty)) ||
            !string.IsNullOrEmpty(hba.ReadText("PDT_Loc_Ch_Num", string.Empty)))
        {
            var div = new HtmlGenericControl("div");
            div.Attributes["style"] = "position:absolute; left:0; top:0; font-size:x-small; font-weight:bold; line-height:1; background-repeat:repeat;background-image:url('/Visi2/_Library/MkElement.aspx?Type=BoxBlur&W=10&H=10&Color=FFFFFF&Opal=60')";
            var font1 = new HtmlGenericControl("font");
            font1.Attributes["color"] = "blue";
            font1.InnerText = hba.ReadText("PDT_Loc_Location_Num", "###");
            div.Controls.Add(font1);
            div.Controls.Add(new HtmlGenericControl("br"));

            var font2 = new HtmlGenericControl("font");
            font2.Attributes["color"] = "red";
            font2.InnerText = hba.ReadText("PDT_Loc_Device_Num", "###");
            div.Controls.Add(font2);

            var font3 = new HtmlGenericControl("font");
            font3.Attributes["color"] = "green";
            font3.InnerText = hba.ReadText("PDT_Loc_Ch_Num", "###");
            div.Controls.Add(font3);

            container.Controls.Add(div);
        }
    }

    /// <summary>
    /// Turns the cached entries for one device type and one map into MapElement objects. Entries
    /// whose folder is gone are skipped. Returns an empty list when the type has no sub-path, the
    /// floor is empty or the cache has no key for the pair.
    /// </summary>
    private List<MapElement> GetMapElements(PopUpInfo popUpInfo, string floor, Control container, string cssClass = null)
    {
        var result = new List<MapElement>();

        if (popUpInfo == null || string.IsNullOrEmpty(popUpInfo.HouseBaseSubPath) || string.IsNullOrEmpty(floor)) return new List<MapElement>();

        var devCount = 0;
        var type = popUpInfo.Type.ToString();

        // The factor is computed once and stored in every element; it is 1 whenever zoom is off.
        var zoomFactor = CalculateZoomFactor();

        // Cache keys are the type sub-path, "_" and the lower-cased, trimmed map name, the same
        // form InitElementList builds.
        var mapElements = (Hashtable)Session["MapElements"];

        if (!mapElements.ContainsKey(popUpInfo.HouseBaseSubPath + "_" + floor.Trim().ToLower()))
        {
            return new List<MapElement>();
        }

        var list = (List<string>)mapElements[popUpInfo.HouseBaseSubPath + "_" + floor.Trim().ToLower()];
        foreach (var element in list)
        {
            // Entry layout: folder;Xpx;Ypx;encoded description;encoded group;group column;group
            // row;index. Numeric fields that fail to parse become 0.
            var split = element.Split(new[] { ';' });
            var directory = split[0];
            int posX;
            int.TryParse(split[1].Replace("px", string.Empty), out posX);
            int posY;
            int.TryParse(split[2].Replace("px", string.Empty), out posY);
            // An empty description falls back to the device folder's own name.
            var desc = string.IsNullOrEmpty(split[3])
                ? Path.GetFileName(directory)
                : Visi2Helper.UrlDecode(split[3]);
            var posG = Visi2Helper.UrlDecode(split[4]);
            int posGx;
            int.TryParse(split[5], out posGx);
            int posGy;
            int.TryParse(split[6], out posGy);
            int posI;
            int.TryParse(split[7], out posI);

            // devCount grows only for folders that still exist, so the div ids of one type stay
            // contiguous, such as Sensor5Motion1, Sensor5Motion2.
            if (!System.IO.Directory.Exists(directory))
            {
                continue;
            }

            ++devCount;
            var mapElement = new MapElement(type, devCount, popUpInfo, directory, posX, posY, desc, posG, posGx, posGy, posI, zoomFactor, container, cssClass);
            result.Add(mapElement);
        }

        return result;
    }

    /// <summary>
    /// Filters GetMapElements down to indicators whose node exists and has no LinkSwitch. Element
    /// numbers are given before filtering, so the kept ids can have gaps.
    /// </summary>
    private List<MapElement> GetMapIndicators(PopUpInfo popUpInfo, string floor, Control container, string cssClass = null)
    {
        var result = new List<MapElement>();

        var mapElements = GetMapElements(popUpInfo, floor, container, cssClass);

        foreach (var mapElement in mapElements)
        {
            var hbIndicator = new HBIndicator(Path.Combine(popUpInfo.HouseBaseSubPath, mapElement.Directory));
            if (hbIndicator.Exists() && string.IsNullOrEmpty(hbIndicator.LinkSwitch))
            {
                result.Add(mapElement);
            }
        }

        return result;
    }

    /// <summary>
    /// Elements with the same PosG share one MapGroup instance and point back to it through Group.
    /// Elements without PosG get no group.
    /// </summary>
    private void UpdateMapElements(List<MapElement> list)
    {
        var hash = new Hashtable();

        for (var i = 0; i < list.Count; i++)
        {
            var mapElement = list[i];
            if (string.IsNullOrEmpty(mapElement.PosG)) continue;

            if (!hash.ContainsKey(mapElement.PosG))
            {
                hash.Add(mapElement.PosG, new MapGroup(mapElement.PosG));
            }

            var mapGroup = ((MapGroup) hash[mapElement.PosG]);
            mapGroup.AddElement(mapElement);
            mapElement.Group = mapGroup;
        }
        // Sorts ascending by PosI through MapElement.CompareTo. List.Sort is not stable, so
        // elements with equal PosI may come out in any order.
        list.Sort();
    }

    /// <summary>
    /// Forwards every stored field to the full overload.
    /// </summary>
    private void ShowMapElement(MapElement mapElement)
    {
        ShowMapElement(mapElement.Type, mapElement.DevCount, mapElement.PopUpInfo, mapElement.Directory, mapElement.PosX, mapElement.PosY, mapElement.Desc, mapElement.Group, mapElement.PosGx, mapElement.PosGy, mapElement.PosI, mapElement.ZoomFactor, mapElement.Container, mapElement.CssClass);
    }

    /// <summary>
    /// Builds one absolutely positioned div for a device and adds it to the container. Its position
    /// is first scaled for zoom, then mirrored for flip, and its data attributes carry what client
    /// script needs to open the pop-up.
    /// </summary>
    private void ShowMapElement(string type, int devCount, PopUpInfo popUpInfo, string directory, int posX, int posY, string desc, MapGroup mapGroup, int posGx, int posGy, int posI, double zoomFactor, Control container, string cssClass)
    {
        // The encoded relative path, type sub-path plus folder name, identifies the element in
        // postbacks. IsMapElementPath checks it against the cache.
        var hbPath = Visi2Helper.UrlEncode(popUpInfo.HouseBaseSubPath + "\\" + Path.GetFileName(directory));
        var hba = new HouseBaseAccess(directory);

        Control img = new HtmlGenericControl("img");
        var imgSrc = SmartIconHelper.CreateUrl(hba, Application);
        ((HtmlControl)img).Attributes["src"] = imgSrc;
        // The pop-up URL carries the element path, the div id and the icon URL.
        var popUpPage = popUpInfo.PopUpPage + "?path=" + hbPath + "&divid=" + type + devCount + "&imgsrc=" + Visi2Helper.UrlEncode(imgSrc);
        var tooltip = "<b>" + desc + "</b>";
        // Only these three types add program details to the tooltip.
        if (popUpInfo.Type == PopUpType.Switch13Button2 || popUpInfo.Type == PopUpType.Sensor4Absolute || popUpInfo.Type == PopUpType.Sensor3Relative)
        {
            tooltip += SmartIconHelper.PreparePrgTooltips(directory);
        }

        // For any type string other than the literal "Indicator", the plain img is replaced by the
        // MapControl user control bound to the device folder.
        if (type != "Indicator")
        {
            var ctrl = (UserControls_Map_MapControl)LoadControl("~/UserControls/Map/MapControl.ascx");
            ctrl.Directory = directory;
            img = ctrl;
        }
        else
        {
            ((HtmlControl)img).Attributes["info"] = "Indicator|" + hbPath;
        }

        var divElement = new HtmlGenericControl("div");
        divElement.Attributes["id"] = type + devCount;
        divElement.Attributes["class"] = "mapelement " + cssClass;
        if (_unlicensed) divElement.Attributes["class"] += " unlicensed";

        // The icon is scaled around its center. With PosX 100, an icon 32px wide and zoom 1.5: 100
        // + 16 = 116, 116 * 1.5 = 174, and (int)(32 * 1.5) / 2 = 24, so left becomes 150.
        if (IsPrgModeNormal && IsZoomEnabled && IsViewModeMap)
        {
            var sizeOfimage1 = SmartIconHelper.GetImageSize(hba);
            posX += sizeOfimage1.Width / 2;
            posX = (int)(posX * zoomFactor);
            posX -= (int)(sizeOfimage1.Width * zoomFactor) / 2;

            posY += sizeOfimage1.Height / 2;
            posY = (int)(posY * zoomFactor);
            posY -= (int)(sizeOfimage1.Height * zoomFactor) / 2;
        }

        // Mirrors the icon inside the map picture, which spans offset to offset + width. On a
        // 1000px map with offset 53, zoom 1, PosX 100 and a 32px icon: 1000 - 100 - 32 + 106 =
        // 974.
        if (IsPrgModeNormal)
        {
            if (this.FlipHorizontal || this.FlipVertical)
            {
                if (IsViewModeMap)
                {
                    var icon = SmartIconHelper.GetImageSize(hba);

                    if (this.FlipHorizontal)
                    {
                        posX = (int)(_mapDimension.Width * zoomFactor) - posX - icon.Width + (int)(2 * _mapOffset.X * zoomFactor);
                    }

                    if (this.FlipVertical)
                    {
                        posY = (int)(_mapDimension.Height * zoomFactor) - posY - icon.Height + (int)(2 * _mapOffset.Y * zoomFactor);
                    }
                }
            }
        }



        // Move and Chain mode show a move cursor; every other mode shows a pointer.
        divElement.Attributes["style"] = (IsPrgModeMove || IsPrgModeChain) ? "cursor:move;" : "cursor:pointer;";
        divElement.Attributes["style"] += "position:absolute;top:" + posY + "px;left:" + posX + "px;opacity:0";

        // The mode classes are set first. In Add, Move and Chain mode the div also gets the
        // tooltip class and a title with the description.
        InitElementPrgMode(hba, divElement);
        if (!IsPrgModeNormal)
        {
            divElement.Attributes["class"] += " tooltip";
            divElement.Attributes["title"] = tooltip;
        }

        divElement.Attributes["hbpath"] = hbPath;
        divElement.Attributes["data-type"] = type;
        // The node's single-click setting is passed to client script as "True" or "False".
        divElement.Attributes["data-hassingleclick"] = new HBActor(hba.HauseBasePath).HasPrgSingleClickAction.ToString();
        divElement.Attributes["data-hbpath"] = hbPath;
        divElement.Attributes["data-popuppage"] = popUpPage;
        divElement.Attributes["data-popupwidth"] = popUpInfo.Width.ToString();
        divElement.Attributes["data-popupheight"] = popUpInfo.Height.ToString();
        // True when the user lacks Maps_Popup_Show or the NoInteractivity query value asks for it.
        divElement.Attributes["data-nointeractivity"] = (!_hasRightShowPopups || IsNoInteractivity()).ToString();

        divElement.Controls.Add(img);

        // show element positions if topo display mode is positions
        if (GetTopoDisplayMode().ToLower() == "positions")
        {
            ShowPositions(hba, divElement);
        }

        container.Controls.Add(divElement);
    }

    /// <summary>
    /// Chain mode with Maps_DragDrop marks actors and sensors as drag and drop sources and targets,
    /// and a node can be both. Move mode with Maps_Prg marks the div "moveable". Chain mode is
    /// checked first.
    /// </summary>
    private void InitElementPrgMode(HouseBaseAccess hacc, HtmlControl smartIcon)
    {
        if (SecurityHelper.HasRight("Maps_DragDrop") && IsPrgModeChain)
        {
            var hbNode = new HBNode(hacc.HauseBasePath);
            if (hbNode.IsDragAndDropActor())
            {
                smartIcon.Attributes["class"] += " actor-draggable actor-droppable";
            }
            if (hbNode.IsDragAndDropSensor())
            {
                smartIcon.Attributes["class"] += " sensor-draggable sensor-droppable";
            }
        }
        else if (SecurityHelper.HasRight("Maps_Prg") && IsPrgModeMove)
        {
            smartIcon.Attributes["class"] += " moveable";
        }
    }

    /// <summary>
    /// Returns false on every call; its only use here is the flag passed to setMapParams.
    /// </summary>
    private bool IsViewModeSimple
    {
        get
        {
            return false;
        }
    }

    /// <summary>
    /// Returns true on every call, so every check on it passes.
    /// </summary>
    private bool IsViewModeMap
    {
        get { return true; }
    }

    /// <summary>
    /// Param1, Param2 and Param3 carry paths, X values and Y values as parallel semicolon lists. A
    /// row is skipped if any part is empty or its path is not a cached map element. The values are
    /// written as posted, for example "120px", and the cache is rebuilt afterwards.
    /// </summary>
    protected void ClickSavePosition(object sender, EventArgs e)
    {
        var regex = new Regex(";");
        var pathes = regex.Split(Param1.Value);
        var xPositons = regex.Split(Param2.Value);
        var yPositons = regex.Split(Param3.Value);

        // The right check comes after splitting the fields; without Maps_Prg nothing is written.
        if (!SecurityHelper.HasRight("Maps_Prg")) return;
        if (pathes.Length == 0 || pathes.Length != xPositons.Length && pathes.Length != yPositons.Length) return;

        for (var i = 0; i < pathes.Length; i++)
        {
            if (string.IsNullOrEmpty(pathes[i]) || string.IsNullOrEmpty(xPositons[i]) || string.IsNullOrEmpty(yPositons[i]))
            {
                continue;
            }
            var path = Visi2Helper.UrlDecode(pathes[i]);
            if (!IsMapElementPath(path)) continue;

            var hba = new HouseBaseAccess(Visi2Helper.HouseBasePath + path);
            hba.WriteText("PosX", xPositons[i]);
            hba.WriteText("PosY", yPositons[i]);
        }

        InitElementListForce();
    }

    /// <summary>
    /// The order of paths in Param1 becomes PosI, starting at 1: "a;b;c" writes 1, 2 and 3. Empty
    /// or unknown paths are skipped but still use up their number.
    /// </summary>
    protected void ClickSaveIndices(object sender, EventArgs e)
    {
        var regex = new Regex(";");
        var pathes = regex.Split(Param1.Value);
        if (!SecurityHelper.HasRight("Maps_Prg")) return;
        for (var i = 0; i < pathes.Length; i++)
        {
            if (string.IsNullOrEmpty(pathes[i]))
            {
                continue;
            }
            var path = Visi2Helper.UrlDecode(pathes[i]);
            if (!IsMapElementPath(path)) continue;

            var index = (i + 1).ToString();
            var hba = new HouseBaseAccess(Visi2Helper.HouseBasePath + path);
            hba.WriteText("PosI", index);

            // An element in a group passes its index to every member listed under PosP|PosG in the
            // session group table. Members whose folder is gone are skipped.
            var posG = hba.ReadText("PosG", string.Empty);
            if (!string.IsNullOrEmpty(posG))
            {
                var posP = hba.ReadText("PosP", string.Empty);

                var hashtable = (Hashtable)Session["MapGroups"];
                if (!hashtable.ContainsKey(posP + "|" + posG)) continue;

                var list = (List<string>)hashtable[posP + "|" + posG];
                foreach (var entry in list)
                {
                    var split = entry.Split(new[] { ';' });
                    var directory = split[0];

                    var hba2 = new HouseBaseAccess(directory);
                    if (!hba2.Exists()) continue;
                    hba2.WriteText("PosI", index);
                }
            }
        }

        InitElementListForce();
    }

    /// <summary>
    /// Accepts a relative path only if its resolved full path equals the folder of a cached entry,
    /// compared without letter case. Path.GetFullPath resolves "." and ".." segments before
    /// comparing. Returns false when the cache is empty.
    /// </summary>
    private bool IsMapElementPath(string relativePath)
    {
        var mapElements = (Hashtable)Session["MapElements"];
        if (mapElements == null) return false;
        var fullPath = Path.GetFullPath(Visi2Helper.HouseBasePath + relativePath);
        foreach (List<string> list in mapElements.Values)
        {
            foreach (var entry in list)
            {
                if (string.Equals(Path.GetFullPath(entry.Split(';')[0]), fullPath, StringComparison.OrdinalIgnoreCase)) return true;
            }
        }
        return false;
    }

    /// <summary>
    /// Opens the map editor with this page's URL as the return target.
    /// </summary>
    protected void ClickConfig(object sender, EventArgs e)
    {
        Response.Redirect("EditMap.aspx?map=" + Visi2Helper.UrlEncode(Request.QueryString["Map"]) + "&back=" + Visi2Helper.UrlEncode(Request.Url.ToString()));
    }

    /// <summary>
    /// Sends the browser to the element creation page via startup script. The URL carries the map
    /// and the clicked X and Y, and the value is JavaScript-encoded for the string literal.
    /// </summary>
    protected void ClickNewElement(object sender, EventArgs e)
    {
        var url = Page.ResolveUrl("~/Panels/Computer/Map/CreateNewElement.aspx?map=" + Request.QueryString["Map"] +
                  "&x=" + Param2.Value + "&y=" + Param3.Value) + "&BackAds=" + Visi2Helper.UrlEncode(Request.Url.ToString());
        ScriptManager.RegisterStartupScript(this, GetType(), "newelementpage", "this.location.href = '" + HttpUtility.JavaScriptStringEncode(url) + " ';", true);
    }

    /// <summary>
    /// map.png wins over map.jpg. When neither file exists the size is 0x0, and IsZoomEnabled then
    /// stays false.
    /// </summary>
    private Size GetMapDimension()
    {
        var pngPath = Path.Combine(Visi2Helper.HouseBasePath, "Maps", Request.QueryString["Map"], "map.png");
        if (!File.Exists(pngPath))
        {
            pngPath = Path.Combine(Visi2Helper.HouseBasePath, "Maps", Request.QueryString["Map"], "map.jpg");
        }

        if (!File.Exists(pngPath))
        {
            return new Size(0, 0);
        }

        // Image.FromFile keeps the file locked until the image is disposed, so it is disposed as
        // soon as its size is read.
        var image = System.Drawing.Image.FromFile(pngPath);
        var size = new Size(image.Width, image.Height);
        image.Dispose();
        return size;
    }

    /// <summary>
    /// The session values must be boxed ints, or the cast throws. A missing value becomes -1.
    /// </summary>
    private static Size GetViewAreaDimension()
    {
        var width = -1;
        var height = -1;

        if (HttpContext.Current.Session["ViewAreaWidth"] != null)
        {
            width = (int)HttpContext.Current.Session["ViewAreaWidth"];
        }
        if (HttpContext.Current.Session["ViewAreaHeight"] != null)
        {
            height = (int)HttpContext.Current.Session["ViewAreaHeight"];
        }

        return new Size(width, height);
    }

    /// <summary>
    /// Adds the per-map OffsetX and OffsetY to the base position when they parse as integers;
    /// otherwise the base stays. OffsetX "20" and OffsetY "-13" give (73, 50).
    /// </summary>
    private Point GetMapOffset()
    {
        var x = MAP_LEFT;
        var y = MAP_TOP;

        var offsetXstring = visi2Helper.GetMapParameter(Request.QueryString["Map"], "OffsetX");
        var offsetYstring = visi2Helper.GetMapParameter(Request.QueryString["Map"], "OffsetY");
        int offset;

        if (!string.IsNullOrEmpty(offsetXstring))
        {
            if (int.TryParse(offsetXstring, out offset))
            {
                x += offset;
            }
        }
        if (!string.IsNullOrEmpty(offsetYstring))
        {
            if (int.TryParse(offsetYstring, out offset))
            {
                y += offset;
            }

        }
        return new Point(x, y);
    }

    /// <summary>
    /// Fits the map plus its offset into the view area, less a 30px margin. A 1530x930 view with a
    /// 947x600 map at offset (53, 63) gives xzoom 1500 / 1000 = 1.5 and yzoom 900 / 663 ≈ 1.36.
    /// </summary>
    private double CalculateZoomFactor()
    {
        if (!IsZoomEnabled)
        {
            return 1;
        }

        var xzoom = (double)(_viewAreaDimension.Width - 30) / (_mapDimension.Width + _mapOffset.X);
        var yzoom = (double)(_viewAreaDimension.Height - 30) / (_mapDimension.Height + _mapOffset.Y);
        var zoomMode = visi2Helper.GetMapParameter(Request.QueryString["Map"], "ZoomMode");
        // The per-map ZoomMode selects the axis: "widthonly" or any unknown value use xzoom,
        // "heightonly" uses yzoom, "both" takes the smaller so the whole map fits, and "off" gives
        // 1. The comparison ignores letter case and blanks.
        if (zoomMode.Trim().ToLower() == "widthonly")
        {
            return xzoom;
        }
        else if (zoomMode.Trim().ToLower() == "heightonly")
        {
            return yzoom;
        }
        else if (zoomMode.Trim().ToLower() == "both")
        {
            return Math.Min(xzoom, yzoom);
        }
        else if (zoomMode.Trim().ToLower() == "off")
        {
            return 1;
        }
        else
        {
            return xzoom;
        }
    }

    /// <summary>
    /// Zoom needs the ZoomMode field not to be "0" (an empty value counts as on), normal mode, a
    /// known view area on both axes and a found map picture.
    /// </summary>
    private bool IsZoomEnabled
    {
        get { return ZoomMode.Value != "0" && IsPrgModeNormal && _viewAreaDimension.Width != -1 && _viewAreaDimension.Height != -1 && _mapDimension.Width != 0 && _mapDimension.Height != 0; }
    }

    private bool FlipHorizontal
    {
        get { return _flipHorizontal; }
    }

    private bool FlipVertical
    {
        get { return _flipVertical; }
    }

    /// <summary>
    /// Clears the session cache so InitElementList scans all device folders again; called after any
    /// change to positions, indices or folders.
    /// </summary>
    private void InitElementListForce()
    {
        Session["MapElements"] = null;
        InitElementList();
    }

    /// <summary>
    /// Builds the session cache once per session: "MapElements" maps type sub-path plus map to
    /// entry lists, and "MapGroups" maps map|group to member lists. Both are stored together, so
    /// they stay consistent with each other.
    /// </summary>
    private void InitElementList()
    {
        if (Session["MapElements"] == null)
        {
            var hashtable = new Hashtable();
            var hashtableGroup = new Hashtable();
            // Map names known now; elements that point to any other map are filed under
            // Lost_And_Found.
            var existingMaps = HBMap.FindAll().Select(hbMap => hbMap.EntryName).ToList();

            InitElementList(hashtable, hashtableGroup, PopUpInfo.Get(PopUpType.Sensor4Absolute).HouseBaseSubPath, existingMaps);
            InitElementList(hashtable, hashtableGroup, PopUpInfo.Get(PopUpType.Sensor5Motion).HouseBaseSubPath, existingMaps);
            InitElementList(hashtable, hashtableGroup, PopUpInfo.Get(PopUpType.Sensor3Relative).HouseBaseSubPath, existingMaps);
            InitElementList(hashtable, hashtableGroup, PopUpInfo.Get(PopUpType.Actor19UniversalDimmer).HouseBaseSubPath, existingMaps);

            InitElementList(hashtable, hashtableGroup, PopUpInfo.Get(PopUpType.Sensor2Temperature).HouseBaseSubPath, existingMaps);
            InitElementList(hashtable, hashtableGroup, PopUpInfo.Get(PopUpType.Switch12Taster).HouseBaseSubPath, existingMaps);
            InitElementList(hashtable, hashtableGroup, PopUpInfo.Get(PopUpType.Indicator16GenericMessage).HouseBaseSubPath, existingMaps);

            InitElementList(hashtable, hashtableGroup, PopUpInfo.Get(PopUpType.AudioVideo16UniversalRadio).HouseBaseSubPath, existingMaps);
            InitElementList(hashtable, hashtableGroup, PopUpInfo.Get(PopUpType.AudioVideo17UniversalMiscControl).HouseBaseSubPath, existingMaps);
            InitElementList(hashtable, hashtableGroup, PopUpInfo.Get(PopUpType.Sensor1Meteo).HouseBaseSubPath, existingMaps);
            InitElementList(hashtable, hashtableGroup, PopUpInfo.Get(PopUpType.Switch14Button4).HouseBaseSubPath, existingMaps);

            InitElementList(hashtable, hashtableGroup, PopUpInfo.Get(PopUpType.Switch15GenericButton).HouseBaseSubPath, existingMaps);
            InitElementList(hashtable, hashtableGroup, PopUpInfo.Get(PopUpType.Sensor6UniversalContact).HouseBaseSubPath, existingMaps);
            InitElementList(hashtable, hashtableGroup, PopUpInfo.Get(PopUpType.Actor11Radio).HouseBaseSubPath, existingMaps);
            InitElementList(hashtable, hashtableGroup, PopUpInfo.Get(PopUpType.Actor20UniversalSwitch).HouseBaseSubPath, existingMaps);

            InitElementList(hashtable, hashtableGroup, PopUpInfo.Get(PopUpType.Switch13Button2).HouseBaseSubPath, existingMaps);
            InitElementList(hashtable, hashtableGroup, PopUpInfo.Get(PopUpType.Actor21UniversalShutter).HouseBaseSubPath, existingMaps);
            InitElementList(hashtable, hashtableGroup, PopUpInfo.Get(PopUpType.Sensor7UniversalDoorWindow).HouseBaseSubPath, existingMaps);
            InitElementList(hashtable, hashtableGroup, PopUpInfo.Get(PopUpType.Sensor8UniversalValue).HouseBaseSubPath, existingMaps);
            InitElementList(hashtable, hashtableGroup, PopUpInfo.Get(PopUpType.ConfigCamera).HouseBaseSubPath, existingMaps);
            InitElementList(hashtable, hashtableGroup, PopUpInfo.Get(PopUpType.Popup_Vehicle).HouseBaseSubPath, existingMaps);


            Session["MapElements"] = hashtable;
            Session["MapGroups"] = hashtableGroup;
        }
    }

    /// <summary>
    /// Adds one cache entry for each subfolder of the type's sub-path and, for grouped devices, an
    /// entry in the group table.
    /// </summary>
    private void InitElementList(Hashtable hashtable, Hashtable hashtableGroup, string subPath, List<string> existingMaps)
    {
        HouseBaseAccess.CheckAndMake(Visi2Helper.HouseBasePath + subPath, true);

        foreach (var path in Directory.GetDirectories(Visi2Helper.HouseBasePath + subPath))
        {
            var hba = new HouseBaseAccess(path);
            var node = new HBNode(path);
            var posP = node.ReadText("PosP", string.Empty, false);
            // A missing PosP, or one naming no existing map, compared without letter case, sends
            // the element to "Lost_And_Found", so its cache key ends in "_lost_and_found".
            if (string.IsNullOrEmpty(posP) || !existingMaps.Contains(posP, StringComparer.CurrentCultureIgnoreCase))
            {
                posP = "Lost_And_Found";
            }

            var posXY = hba.ReadPosXY();
            var desc = node.LocalizedDisplayName;
            var posI = node.ReadIntegerText("PosI", 0);
            var posG = node.ReadText("PosG", string.Empty, false);
            var posGx = node.ReadIntegerText("PosGx", 0);
            var posGy = node.ReadIntegerText("PosGy", 0);
            // The key uses the lower-cased map name: sub-path S and PosP "Floor1" give S +
            // "_floor1". GetMapElements builds its lookup key the same way.
            var key = subPath + "_" + posP.Trim().ToLower();
            List<string> list;
            if (hashtable.ContainsKey(key))
            {
                list = (List<string>)hashtable[key];
            }
            else
            {
                list = new List<string>();
                hashtable[key] = list;
            }
            // The description and group are URL-encoded before joining. A device at (120, 80) in
            // no group with index 3 yields path;120px;80px;desc;;0;0;3.
            var entry = path + ";" + posXY.X + "px;" + posXY.Y + "px;" + Visi2Helper.UrlEncode(desc) + ";" + Visi2Helper.UrlEncode(posG) + ";" + posGx + ";" + posGy + ";" + posI;
            list.Add(entry);

            // add group data
            if (!string.IsNullOrEmpty(posG))
            {
                // Group keys keep the map name's original letter case, unlike element keys. Each
                // member entry is folder;column;row.
                if (hashtableGroup.ContainsKey(posP + "|" + posG))
                {
                    list = (List<string>)hashtableGroup[posP + "|" + posG];
                }
                else
                {
                    list = new List<string>();
                    hashtableGroup[posP + "|" + posG] = list;
                }
                var entry2 = path + ";" + posGx + ";" + posGy;
                list.Add(entry2);
            }
        }
    }

    /// <summary>
    /// Stores the mode chosen on the client for this map, then reloads with a GET, so Page_Load
    /// reads it back and checks it against the whitelist.
    /// </summary>
    protected void ClickPrgMode(object sender, EventArgs e)
    {
        visi2Helper.SetPanelParameter("MapPrgMode" + Request.QueryString["Map"], PrgMode.Value);
        Response.Redirect(Request.RawUrl);
    }

    /// <summary>
    /// Runs only on the first GET. Each per-map layer setting missing from the ViewParameter node
    /// ("**" is the missing marker) is copied from the panel-wide setting, or from its default when
    /// that is also missing; then each layer's toggle is marked LayerOn.
    /// </summary>
    private void LoadLayerSettings()
    {
        if (IsPostBack)
        {
            return;
        }

        var currentMap = Request.QueryString["Map"];
        var visiParam = new HouseBaseAccess(Visi2Helper.HouseBasePath + "\\Sensors\\MMIs\\" + visi2Helper.Panel + "\\ViewParameter");

        if (visiParam.ReadText("MapSingleClickEnabled" + currentMap, "**") == "**")
        {
            visiParam.WriteText("MapSingleClickEnabled" + currentMap, visiParam.ReadText("MapSingleClickEnabled", "False"));
        }
        if (visiParam.ReadText("ShowActors" + currentMap, "**") == "**")
        {
            visiParam.WriteText("ShowActors" + currentMap, visiParam.ReadText("ShowActors", "True"));
        }
        if (visiParam.ReadText("ShowMeteo" + currentMap, "**") == "**")
        {
            visiParam.WriteText("ShowMeteo" + currentMap, visiParam.ReadText("ShowMeteo", "True"));
        }
        if (visiParam.ReadText("ShowSensors" + currentMap, "**") == "**")
        {
            visiParam.WriteText("ShowSensors" + currentMap, visiParam.ReadText("ShowSensors", "True"));
        }
        if (visiParam.ReadText("ShowSwitches" + currentMap, "**") == "**")
        {
            visiParam.WriteText("ShowSwitches" + currentMap, visiParam.ReadText("ShowSwitches", "True"));
        }
        if (visiParam.ReadText("ShowIndicators" + currentMap, "**") == "**")
        {
            visiParam.WriteText("ShowIndicators" + currentMap, visiParam.ReadText("ShowIndicators", "True"));
        }
        if (visiParam.ReadText("ShowAudioVideo" + currentMap, "**") == "**")
        {
            visiParam.WriteText("ShowAudioVideo" + currentMap, visiParam.ReadText("ShowAudioVideo", "True"));
        }

        // IsParameterOn treats a value that is not "true" as off, so only the layers that are on
        // get the LayerOn class.
        if (IsParameterOn("ShowActors" + Request.QueryString["Map"]))
        {
            DivLayerActor.Attributes["class"] += " LayerOn";
        }
        if (IsParameterOn("ShowMeteo" + Request.QueryString["Map"]))
        {
            DivLayerMeteo.Attributes["class"] += " LayerOn";
        }
        if (IsParameterOn("ShowSensors" + Request.QueryString["Map"]))
        {
            DivLayerSensor.Attributes["class"] += " LayerOn";
        }
        if (IsParameterOn("ShowSwitches" + Request.QueryString["Map"]))
        {
            DivLayerSwitch.Attributes["class"] += " LayerOn";
        }
        if (IsParameterOn("ShowIndicators" + Request.QueryString["Map"]))
        {
            DivLayerIndicator.Attributes["class"] += " LayerOn";
        }
        if (IsParameterOn("ShowAudioVideo" + Request.QueryString["Map"]))
        {
            DivLayerAudioVideo.Attributes["class"] += " LayerOn";
        }
    }

    /// <summary>
    /// Saves one layer's visibility for this map without reloading. Param1 is the layer name and
    /// Param2 its new state.
    /// </summary>
    protected void ClickShowHideLayer(object sender, EventArgs e)
    {
        var visiParam = new HouseBaseAccess(Visi2Helper.HouseBasePath + "\\Sensors\\MMIs\\" + visi2Helper.Panel + "\\ViewParameter");
        var currentMap = Request.QueryString["Map"];

        var layer = Param1.Value;
        // bool.Parse accepts only "True" or "False", in any letter case, and throws on anything
        // else.
        var isOn = bool.Parse(Param2.Value);

        var param = "";
        switch (layer)
        {
            case "actor":
                param = "ShowActors" + currentMap;
                break;
            case "meteo":
                param = "ShowMeteo" + currentMap;
                break;
            case "sensor":
                param = "ShowSensors" + currentMap;
                break;
            case "switch":
                param = "ShowSwitches" + currentMap;
                break;
            case "indicator":
                param = "ShowIndicators" + currentMap;
                break;
            case "audiovideo":
                param = "ShowAudioVideo" + currentMap;
                break;
        }

        // An unknown layer name leaves param empty, so nothing is written.
        if (!string.IsNullOrEmpty(param))
        {
            visiParam.WriteText(param, isOn.ToString());
        }
    }

    /// <summary>
    /// Add, Move and Chain are exact, case-sensitive matches on PrgMode.
    /// </summary>
    private bool IsPrgModeAdd
    {
        get
        {
            return PrgMode.Value == "Add";
        }
    }

    private bool IsPrgModeMove
    {
        get
        {
            return PrgMode.Value == "Move";
        }
    }

    private bool IsPrgModeChain
    {
        get { return PrgMode.Value == "Chain"; }
    }

    /// <summary>
    /// Normal mode is any PrgMode value other than those three, including the empty string.
    /// </summary>
    private bool IsPrgModeNormal
    {
        get
        {
            return !IsPrgModeAdd && !IsPrgModeMove && !IsPrgModeChain;
        }
    }

    /// <summary>
    /// Opens the map editor the same way as ClickConfig.
    /// </summary>
    protected void ButtonCfg_OnClick(object sender, EventArgs e)
    {
        Response.Redirect("EditMap.aspx?map=" + Visi2Helper.UrlEncode(Request.QueryString["Map"]) + "&back=" + Visi2Helper.UrlEncode(Request.Url.ToString()));
    }

    /// <summary>
    /// Toggles zoom, stores it as this map's MapZoomEnabled value, and reloads. When TopoZoomMode
    /// is "true" or "false", the reload overrides it and the zoom icon is removed in Page_Init.
    /// </summary>
    protected void ZoomModeButton_OnClick(object sender, EventArgs e)
    {
        ZoomMode.Value = ZoomMode.Value == "0" ? "1" : "0";
        visi2Helper.SetPanelParameter("MapZoomEnabled" + Request.QueryString["Map"], (ZoomMode.Value == "1" ? "True" : "False"));
        Response.Redirect(Request.RawUrl);
    }

    /// <summary>
    /// Opens the mobile map page for the same map in desktop and chain mode.
    /// </summary>
    protected void ButtonGridMode_OnClick(object sender, EventArgs e)
    {
        var map = Visi2Helper.UrlEncode(Request.QueryString["Map"]);
        Response.Redirect("/Visi2/mobile/ShowMap.aspx?desktopmode=true&chainmode=true&map=" + map);
    }

    /// <summary>
    /// Scripts built by HandleAddModeAndGenerateScript and InitPlanBuyIntegrate click #DoNothingBtn
    /// to post back, so the page goes through its lifecycle again with no handler work.
    /// </summary>
    protected void DoNothingBtn_OnClick(object sender, EventArgs e)
    {
        //nothing here
    }

    /// <summary>
    /// Chooses the text that follows the mouse by the start of the product name, ignoring letter
    /// case; three prefix groups have their own text. With no product, a set NormalIntegrate shop
    /// flag gives a placement prompt; otherwise the result is empty.
    /// </summary>
    private string SetMouseTooltipText(string selectedProduct)
    {
        var tooltip = "";

        if (!string.IsNullOrWhiteSpace(selectedProduct))
        {
            if (selectedProduct.StartsWith("cello", StringComparison.CurrentCultureIgnoreCase))
            {
                tooltip = "Neuer Cello";
            }
            else if (selectedProduct.StartsWith("mystrom", StringComparison.CurrentCultureIgnoreCase))
            {
                tooltip = "Neuer MyStrom";

            }
            else if (selectedProduct.StartsWith("philips", StringComparison.CurrentCultureIgnoreCase) || selectedProduct.StartsWith("hue", StringComparison.CurrentCultureIgnoreCase))
            {
                tooltip = "Neue Farblampe";
            }
        }
        else
        {
            var currentState = visi2Helper.GetShopParameter("NormalIntegrate", "");
            if (!string.IsNullOrWhiteSpace(currentState))
            {
                tooltip = "Bitte platzieren";
            }
        }

        return tooltip;
    }

    private bool _unlicensed;

    /// <summary>
    /// Clears the three shop flags that drive the buy and place flow.
    /// </summary>
    private void ResetShopParameters()
    {
        visi2Helper.SetShopParameter("SelectedProduct", "");
        visi2Helper.SetShopParameter("ReturnToNormalMode", "");
        visi2Helper.SetShopParameter("NormalIntegrate", "");
    }

    /// <summary>
    /// With a product chosen, NormalIntegrate is cleared, AddMode becomes "BuyPlace" and a
    /// crosshair cursor with tooltip is shown. With only NormalIntegrate set, the same cursor is
    /// shown without a state change. Otherwise the integrate pop-up opens, AddMode becomes "Init"
    /// and a postback is triggered.
    /// </summary>
    private string HandleAddModeAndGenerateScript(string product, string tooltip)
    {
        string script;
        if (!string.IsNullOrWhiteSpace(product))
        {
            visi2Helper.SetShopParameter("NormalIntegrate", "");
            script = "$('#PageBody').css( 'cursor', 'crosshair' );"
                     + "ToolTipFollowMouse('" + tooltip + "')";
            AddMode.Value = "BuyPlace";
        }
        else if (!string.IsNullOrWhiteSpace(visi2Helper.GetShopParameter("NormalIntegrate", "")))
        {
            script = "$('#PageBody').css( 'cursor', 'crosshair' );"
                     + "ToolTipFollowMouse('" + tooltip + "')";
        }
        else
        {
            script = "top.showMainPopUp('../Map/PopUpPlanBuyIntegrate.aspx', 750, 600);"
                     + "$('#DoNothingBtn').trigger('click');";
            AddMode.Value = "Init";
            visi2Helper.SetShopParameter("NormalIntegrate", "");
        }

        return script;
    }

    /// <summary>
    /// Runs only when IsBeta is true. It drives the buy and integrate flow in Add mode through the
    /// AddMode hidden field. In normal mode it clears the shop flags.
    /// </summary>
    private void InitPlanBuyIntegrate()
    {
        if (!IsBeta) return;

        // handle init from Floor-Plan-Icon in menu bar
        if (!string.IsNullOrWhiteSpace(visi2Helper.GetShopParameter("ReturnToNormalMode", "")))
        {
            // "0" is not Add, Move or Chain, so the reload's whitelist turns it into normal mode.
            visi2Helper.SetPanelParameter("MapPrgMode" + Request.QueryString["Map"], "0");
            ResetShopParameters();
            // reload page so settings are applied
            Response.Redirect(Request.RawUrl);
        }

        var selectedProduct = visi2Helper.GetShopParameter("SelectedProduct", "");
        var text = SetMouseTooltipText(selectedProduct);

        string script = "";
        // AddMode values, ignoring letter case: empty starts the flow, "Init" reopens the
        // integrate pop-up, "buy" opens the buy pop-up, "BuyPlace" shows the placement cursor, and
        // "Plan" opens the plan pop-up.
        if (IsPrgModeAdd)
        {
            if (string.IsNullOrWhiteSpace(AddMode.Value))
            {
                script = HandleAddModeAndGenerateScript(selectedProduct, text);
            }
            else if (AddMode.Value.Equals("Init", StringComparison.CurrentCultureIgnoreCase))
            {
                script = "top.showMainPopUp('../Map/PopUpPlanBuyIntegrate.aspx', 750, 600);" + "$('#DoNothingBtn').trigger('click');";
            }
            else if (AddMode.Value.Equals("buy", StringComparison.CurrentCultureIgnoreCase))
            {
                script = "top.showMainPopUp('../../Computer/Map/PopUpBuy.aspx', 750, 600);";
            }
            else if (AddMode.Value.Equals("BuyPlace", StringComparison.CurrentCultureIgnoreCase))
            {
                script = "$('#PageBody').css( 'cursor', 'crosshair' );"
                         + "ToolTipFollowMouse('" + text + "')";
            }
            else if (AddMode.Value.Equals("Plan", StringComparison.CurrentCultureIgnoreCase))
            {
                script = "top.showMainPopUp('../../Computer/Map/PopUpPlan.aspx', 500, 280);";
            }
        }
        else if (string.IsNullOrWhiteSpace(PrgMode.Value))
        {
            ResetShopParameters();
        }

        if (!string.IsNullOrWhiteSpace(script))
        {
            // A script is registered only after the Building Prg right check has passed.
            SecurityHelper.CheckRight(TopLevelCategories.Building, UserRightCategory.Prg);

            ScriptManager.RegisterStartupScript(this, GetType(), "handlePlanBuyIntegrate", script, true);
        }
    }

    /// <summary>
    /// Creates device folders for the chosen shop product at the clicked point, adds a cart item,
    /// clears the element cache and tells the top frame to refresh the cart and the map tab.
    /// Returns at once when no product is chosen.
    /// </summary>
    protected void ClickNewBuyElement(object sender, EventArgs e)
    {
        var product = visi2Helper.GetShopParameter("SelectedProduct", "");
        if (string.IsNullOrWhiteSpace(product)) return;

        var type = HBShop.ProductType.Unknown;
        var map = Request.QueryString["Map"];
        // Only leading digits are used, so "120px" gives 120.
        var posX = int.Parse(Regex.Match(Param2.Value, @"\d*").Value);
        var posY = int.Parse(Regex.Match(Param3.Value, @"\d*").Value);
        var count = 0;
        string name = "";
        string destPath = "";
        // One code is shared by the cart item, the new folder names and each node's Address and
        // ReplacementCode, which links them to each other.
        var shoppingCode = "#" + Helper.RandomGenerator.GenerateBase28(4);

        // The product name is matched in lower case. The starter product makes three color
        // dimmers; every other known product makes one set of nodes.
        switch (product.ToLower())
        {
            case "cello1r1s1h":
                type = HBShop.ProductType.Cello_1R1S1H;
                destPath = Path.Combine(Visi2Helper.HouseBasePath, "Sensors", "Switch", "cello_" + shoppingCode);
                count = 1;
                break;
            case "cello2r1h":
                type = HBShop.ProductType.Cello_2R1H;
                destPath = Path.Combine(Visi2Helper.HouseBasePath, "Sensors", "Switch", "cello_" + shoppingCode);
                count = 1;
                break;
            case "mystrom":
                type = HBShop.ProductType.MyStrom;
                destPath = Path.Combine(Visi2Helper.HouseBasePath, "Actors", "Relais", "MyStrom_" + shoppingCode);
                count = 1;
                break;
            case "huecolorlight":
            case "huestripe":
                type = HBShop.ProductType.PhilipsHue;
                destPath = Path.Combine(Visi2Helper.HouseBasePath, "Actors", "Dimmer", "Hue_" + shoppingCode);
                count = 1;
                break;
            case "philipsstarter":
                type = HBShop.ProductType.PhilipsHue;
                destPath = Path.Combine(Visi2Helper.HouseBasePath, "Actors", "Dimmer", "Hue_" + shoppingCode);
                count = 3;
                break;
        }
        switch (type)
        {
            case HBShop.ProductType.Cello_1R1S1H:
            case HBShop.ProductType.Cello_2R1H:
                name = AddCello(map, destPath, shoppingCode, posX, posY, type);
                break;
            case HBShop.ProductType.PhilipsHue:
                AddColorDimmers(map, destPath, shoppingCode, posX, posY, count);
                break;
            case HBShop.ProductType.MyStrom:
                AddMyStrom(map, destPath, shoppingCode, posX, posY);
                break;
        }

        // The name comes only from the switch bundle; other products add an empty name.
        new HBShop().AddCartItem(product, shoppingCode, name);
        var shopUrl = new HBShop().GenerateShopUrl(BaseUrl);
        // Invalidate MapElements cache
        HttpContext.Current.Session["MapElements"] = null;

        var script = "top.UpdateCart('" + shopUrl + "');" +
                     "top.setTab('Topo', false);";
        ScriptManager.RegisterStartupScript(this, GetType(), "popUpawayReloadTopo", script, true);
    }

    /// <summary>
    /// Creates a switch node from a template plus a relay, a temperature sensor and a setpoint node
    /// placed to its right, and then either a shutter or a second relay. Every node gets the map,
    /// the shopping code and a description built from its folder name. Returns the switch node's
    /// display name.
    /// </summary>
    private string AddCello(string map, string destPath, string code, int posX, int posY, HBShop.ProductType type)
    {
        var celloTemplatePath = Path.Combine(Visi2Helper.TemplatePath, "Sensors.Switch.Taster KISSnet Cello");
        var celloTemplateRelaisPath = Path.Combine(Visi2Helper.TemplatePath, "Actors.Relais.Relais KISSnet");
        var celloTemplateShutterPath = Path.Combine(Visi2Helper.TemplatePath, "Actors.Shutter.Store KISSnet");
        var celloTemplateTempPath = Path.Combine(Visi2Helper.TemplatePath, "Sensors.Meteo.KISSnet Temperatursensor");
        var celloTemplateTargettemperaturPath = Path.Combine(Visi2Helper.TemplatePath, "Actors.Directors.KISSnet Sollwertgeber RTH");

        // The switch node gets the posted Param2 and Param3 strings as they are, while the other
        // nodes get the parsed integers plus "px".
        var celloFolder = Visi2Helper.InstantiateFromTemplate(celloTemplatePath, destPath);
        var celloNode = new HBNode(celloFolder.HauseBasePath);
        celloNode.WriteText("Description", celloNode.EntryName.Replace("_", " "), false);
        celloNode.WriteText("PosP", map, false);
        celloNode.WriteText("PosX", Param2.Value, false);
        celloNode.WriteText("PosY", Param3.Value, false);
        celloNode.WriteText("Address", code, false);
        celloNode.WriteText("ReplacementCode", code, false);

        var name = celloNode.DisplayName;

        var relaisPath1 = Path.Combine(Visi2Helper.HouseBasePath, "Actors", "Relais", "cello_1_" + code);
        var tempPath = Path.Combine(Visi2Helper.HouseBasePath, "Sensors", "Meteo", "cello_" + code);
        var tpPath = Path.Combine(Visi2Helper.HouseBasePath, "Actors", "Directors", "cello_" + code);

        var relaisFolder1 = Visi2Helper.InstantiateFromTemplate(celloTemplateRelaisPath, relaisPath1);
        var relaisNode = new HBNode(relaisFolder1.HauseBasePath);
        relaisNode.WriteText("Description", relaisNode.EntryName.Replace("_", " "), false);
        relaisNode.WriteText("PosP", map, false);
        // Offsets from the click: relay +40px, shutter or second relay +80px, temperature +120px,
        // and setpoint at +120px and 18px lower. A click at (200, 50) puts the relay at 240px and
        // the setpoint at 320px, 68px.
        relaisNode.WriteText("PosX", (posX + 40) + "px", false);
        relaisNode.WriteText("PosY", posY + "px", false);
        relaisNode.WriteText("Address", code, false);
        relaisNode.WriteText("ReplacementCode", code, false);

        var temperatureFolder = Visi2Helper.InstantiateFromTemplate(celloTemplateTempPath, tempPath);
        var temperatureNode = new HBNode(temperatureFolder.HauseBasePath);
        temperatureNode.WriteText("Description", temperatureNode.EntryName.Replace("_", " "), false);
        temperatureNode.WriteText("PosP", map, false);
        temperatureNode.WriteText("PosX", (posX + 120) + "px", false);
        temperatureNode.WriteText("PosY", posY + "px", false);
        temperatureNode.WriteText("Address", code, false);
        temperatureNode.WriteText("ReplacementCode", code, false);

        var targetTemperatureFolder = Visi2Helper.InstantiateFromTemplate(celloTemplateTargettemperaturPath, tpPath);
        var targetTemperaturenode = new HBNode(targetTemperatureFolder.HauseBasePath);
        targetTemperaturenode.WriteText("Description", targetTemperaturenode.EntryName.Replace("_", " "), false);
        targetTemperaturenode.WriteText("PosP", map, false);
        targetTemperaturenode.WriteText("PosX", (posX + 120) + "px", false);
        targetTemperaturenode.WriteText("PosY", (posY + 18) + "px", false);
        targetTemperaturenode.WriteText("Address", code, false);
        targetTemperaturenode.WriteText("ReplacementCode", code, false);

        // The first bundle variant adds a shutter; the second adds a second relay.
        if (type == HBShop.ProductType.Cello_1R1S1H)
        {
            var shutterPath1 = Path.Combine(Visi2Helper.HouseBasePath, "Actors", "Shutter", "cello_" + code);
            var shutterFolder1 = Visi2Helper.InstantiateFromTemplate(celloTemplateShutterPath, shutterPath1);
            var shutterNode = new HBNode(shutterFolder1.HauseBasePath);
            shutterNode.WriteText("Description", shutterNode.EntryName.Replace("_", " "), false);
            shutterNode.WriteText("PosP", map, false);
            shutterNode.WriteText("PosX", (posX + 80) + "px", false);
            shutterNode.WriteText("PosY", posY + "px", false);
            shutterNode.WriteText("Address", code, false);
            shutterNode.WriteText("ReplacementCode", code, false);
        }
        else if (type == HBShop.ProductType.Cello_2R1H)
        {
            var relaisPath2 = Path.Combine(Visi2Helper.HouseBasePath, "Actors", "Relais", "cello_2_" + code);
            var relaisFolder2 = Visi2Helper.InstantiateFromTemplate(celloTemplateRelaisPath, relaisPath2);
            var relaisNode2 = new HBNode(relaisFolder2.HauseBasePath);
            relaisNode2.WriteText("Description", relaisNode2.EntryName.Replace("_", " "), false);
            relaisNode2.WriteText("PosP", map, false);
            relaisNode2.WriteText("PosX", (posX + 80) + "px", false);
            relaisNode2.WriteText("PosY", posY + "px", false);
            relaisNode2.WriteText("Address", code, false);
            relaisNode2.WriteText("ReplacementCode", code, false);
        }

        return name;
    }

    /// <summary>
    /// Creates count dimmer nodes 40px apart on one row. The first uses destPath and later ones add
    /// "_1", "_2", so a count of 3 gives three folders at posX, posX+40 and posX+80.
    /// </summary>
    private static void AddColorDimmers(string map, string destPath, string code, int posX, int posY, int count)
    {
        var templatePath = Path.Combine(Visi2Helper.TemplatePath, "Actors.Dimmer.Dimmer PhilipsHue");

        for (int i = 0; i < count; i++)
        {
            var dimmerFolder = Visi2Helper.InstantiateFromTemplate(templatePath, destPath + (i > 0 ? "_" + i : ""));
            var dimmerNode = new HBNode(dimmerFolder.HauseBasePath);
            dimmerNode.WriteText("Description", dimmerNode.EntryName.Replace("_", " "), false);
            dimmerNode.WriteText("PosP", map, false);
            dimmerNode.WriteText("PosX", (posX + i * 40) + "px", false);
            dimmerNode.WriteText("PosY", posY + "px", false);
            dimmerNode.WriteText("Address", code, false);
            dimmerNode.WriteText("ReplacementCode", code, false);
            // Dimmers 0, 1 and 2 start fully red, green and blue; any further dimmer starts with
            // all three at 255. Each starts at level 100.
            switch (i)
            {
                case 0:
                    dimmerNode.WriteText("ProcColorR", "255", false);
                    break;
                case 1:
                    dimmerNode.WriteText("ProcColorG", "255", false);
                    break;
                case 2:
                    dimmerNode.WriteText("ProcColorB", "255", false);
                    break;
                default:
                    dimmerNode.WriteText("ProcColorR", "255", false);
                    dimmerNode.WriteText("ProcColorG", "255", false);
                    dimmerNode.WriteText("ProcColorB", "255", false);
                    break;
            }
            dimmerNode.WriteText("ProcValue", "100", false);
        }
    }

    /// <summary>
    /// Creates one relay node from its template at the clicked point, with map, code and
    /// description set like the other products.
    /// </summary>
    private static void AddMyStrom(string map, string destPath, string code, int posX, int posY)
    {
        var templatePath = Path.Combine(Visi2Helper.TemplatePath, "Actors.Relais.Relais HttpRest myStrom");

        var myStromFolder = Visi2Helper.InstantiateFromTemplate(templatePath, destPath);
        var strom = new HBNode(myStromFolder.HauseBasePath);
        strom.WriteText("Description", strom.EntryName.Replace("_", " "), false);
        strom.WriteText("PosP", map, false);
        strom.WriteText("PosX", posX + "px", false);
        strom.WriteText("PosY", posY + "px", false);
        strom.WriteText("Address", code, false);
        strom.WriteText("ReplacementCode", code, false);
    }

    /// <summary>
    /// Moves each listed element folder into the Temp folder instead of deleting it, skipping empty
    /// or uncached paths. Then the cache is rebuilt and the page reloads.
    /// </summary>
    protected void ClickDeleteElements(object sender, EventArgs e)
    {
        var regex = new Regex(";");
        var pathes = regex.Split(Param1.Value);
        if (!SecurityHelper.HasRight("Maps_Prg")) return;
        if (pathes.Length == 0) return;

        for (var i = 0; i < pathes.Length; i++)
        {
            if (string.IsNullOrEmpty(pathes[i])) continue;

            var path = Visi2Helper.UrlDecode(pathes[i]);
            if (!IsMapElementPath(path)) continue;

            // Move node to TEMP, since device might be connected to mobile app

            var sourceDir = Visi2Helper.HouseBasePath + path;
            // The relative path becomes one folder name by replacing backslashes with "@":
            // "\Actors\Relais\X" becomes "@Actors@Relais@X".
            var destinationRoot = Path.Combine(Visi2Helper.HouseBasePath, "Temp", path.Replace("\\", "@"));

            var count = 2;
            var destinationDir = destinationRoot;
            // Name clashes get suffixes counted up from 2: "@Actors@Relais@X_2", then "_3", until
            // a free name is found.
            while (Directory.Exists(destinationDir))
            {
                destinationDir = Path.Combine(Visi2Helper.HouseBasePath, "Temp", path.Replace("\\", "@")) + "_" + (count++);
            }

            IOAccess.DirectoryMove(sourceDir, destinationDir, false);
        }

        InitElementListForce();
        Response.Redirect(Request.RawUrl);
    }

    /// <summary>
    /// Stores the flag on the map and hides the help container in this response; later loads read
    /// the flag in Page_Load.
    /// </summary>
    protected void DisablePopUpIntegrate_OnClick(object sender, EventArgs e)
    {
        _hbMap.WriteBooleanText("DisablePopUpIntegrate", true);
        CanWeHelpYouContainer.Attributes["data-display"] = "none";
    }

    /// <summary>
    /// Collects the elements that share one PosG value; UpdateMapElements builds one instance per
    /// value for each render.
    /// </summary>
    private class MapGroup
    {
        private List<MapElement> _elements = new List<MapElement>();

        public MapGroup(string posG)
        {
            Name = posG;
        }

        public string Name { get; set; }
        public HtmlControl Container { get; set; }

        public int Count
        {
            get
            {
                return _elements.Count;
            }
        }

        /// <summary>
        /// The highest PosGy plus one. Rows 0 and 2 give 3; an empty group gives 1. NumberOfColumns
        /// works the same way with PosGx.
        /// </summary>
        public int NumberOfRows
        {
            get
            {
                int result = 0;
                foreach (var element in _elements)
                {
                    if (element.PosGy > result) result = element.PosGy;
                }
                return result + 1;
            }
        }

        public int NumberOfColumns
        {
            get
            {
                int result = 0;
                foreach (var element in _elements)
                {
                    if (element.PosGx > result) result = element.PosGx;
                }
                return result + 1;
            }
        }

        public void AddElement(MapElement element)
        {
            _elements.Add(element);
        }
    }

    /// <summary>
    /// One element parsed from a cache entry, with everything ShowMapElement needs. Position and
    /// group fields come from the device node at cache build time.
    /// </summary>
    private class MapElement : IComparable
    {
        public MapElement(string type, int devCount, PopUpInfo popUpInfo, string directory, int posX, int posY, string desc, string posG, int posGx, int posGy, int posI, double zoomFactor, Control container, string cssClass)
        {
            Type = type;
            DevCount = devCount;
            PopUpInfo = popUpInfo;
            Directory = directory;
            PosX = posX;
            PosY = posY;
            Desc = desc;
            PosG = posG;
            PosGx = posGx;
            PosGy = posGy;
            PosI = posI;
            ZoomFactor = zoomFactor;
            Container = container;
            CssClass = cssClass;
        }

        public string Type { get; set; }
        public int DevCount { get; set; }
        public PopUpInfo PopUpInfo { get; set; }
        public string Directory { get; set; }
        public int PosX { get; set; }
        public int PosY { get; set; }
        public string Desc { get; set; }
        public string PosG { get; set; }
        public int PosGx { get; set; }
        public int PosGy { get; set; }
        public int PosI { get; set; }
        public double ZoomFactor { get; set; }
        public Control Container { get; set; }
        public MapGroup Group { get; set; }
        public string CssClass { get; set; }

        /// <summary>
        /// Orders by PosI only. Any object that is not a MapElement compares as equal.
        /// </summary>
        public int CompareTo(object obj)
        {
            return obj is MapElement ? PosI.CompareTo(((MapElement)obj).PosI) : 0;
        }
    }
}
