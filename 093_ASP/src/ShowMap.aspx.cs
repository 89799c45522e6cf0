/*
 * Renders one floor map of a panel as an ASP.NET page: a background image plus clickable symbol
 * links, one layer per symbol family, and positioned frame divs. Page_Load reads map and panel
 * parameters, computes the image size, screen size and offsets that the zoom math needs, sets the
 * mode hidden fields on first load, and then SetMapImageMovements builds the image and every
 * layer. Symbol positions come from a per-session Hashtable, keyed by sub-path and floor, that is
 * filled from HouseBase folders. The toolbar handlers store a mode in panel parameters and
 * redirect, so the next GET re-reads it. Saving positions writes HouseBase coordinates and
 * rebuilds that cache.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.IO;
using System.Text.RegularExpressions;
using System.Web;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Drawing;
using System.Net;
using System.Web.UI.WebControls;
using InterfacesAndClasses;

/// <summary>
/// Implementing IRequiresSessionState gives the page read/write session access, which the symbol
/// cache and the screen-size lookup both depend on.
/// </summary>
public class Panels_Computer_Map_ShowMap : Visi2PageBase, System.Web.SessionState.IRequiresSessionState
{
    /// <summary>
    /// Base top and left pixel offsets of the map area; GetMapPointOffset adds per-map offsets to
    /// them.
    /// </summary>
    private const int DefaultSymbols_OuterDiv_Top = 63;
    private const int DefaultSymbols_OuterDiv_Left = 53;

    protected Literal PanelName1;
    protected HtmlLink AltaVioStyleSheet;
    protected HtmlLink AltaVioStyleDisableSelection;
    protected ScriptManager MainScriptManager;
    /// <summary>
    /// The mode hidden fields are filled on first load only; on postbacks their values come back
    /// from the client, so handlers read the current state from them.
    /// </summary>
    protected HiddenField MoveMode;
    protected HiddenField SelectedElement;
    protected HiddenField SelectedType;
    protected HiddenField IgnoreOneClick;
    /// <summary>
    /// Param1..Param3 carry semicolon-separated lists from the client: symbol paths, then X values,
    /// then Y values for ClickSavePosition; ClickNewElement reads only Param2 and Param3 as a
    /// single x/y pair.
    /// </summary>
    protected HiddenField Param1;
    protected HiddenField Param2;
    protected HiddenField Param3;
    protected HiddenField ImageRefreshTimer;
    protected HiddenField ImageRefreshTimerId;
    protected HiddenField SingleClickMode;
    protected HiddenField ZoomMode;
    protected HiddenField ZoomWidth;
    protected HiddenField DragAndDropMode;
    protected System.Web.UI.WebControls.Button SavePositionButton;
    protected System.Web.UI.WebControls.Button NewElementButton;
    protected UpdatePanel UpdatePanelMain;
    protected Literal PanelName2;
    protected UserControls_Button SymbolMove;
    protected UserControls_Button SymbolDragAndDrop;
    protected UserControls_Button SymbolConfig;
    protected UserControls_Button SymbolSingleClickMode;
    protected UserControls_Button SymbolZoomMode;
    protected UserControls_Button SymbolActor;
    protected UserControls_Button SymbolMeteo;
    protected UserControls_Button SymbolSensor;
    protected UserControls_Button SymbolTaster;
    protected UserControls_Button SymbolIndicator;
    protected UserControls_Button SymbolAudioVideo;
    protected HtmlGenericControl DivSymbols;
    protected HtmlImage imageMap;
    protected HtmlGenericControl DivActors;
    protected HtmlGenericControl DivMeteo;
    protected HtmlGenericControl DivSensors;
    protected HtmlGenericControl DivSwitches;
    protected HtmlGenericControl DivIndicators;
    protected HtmlGenericControl DivAudioVideo;
    protected HtmlGenericControl DivFrames;
    protected HtmlGenericControl DivBody;
    protected HtmlForm MainForm;
    protected HtmlImage AniamtedLoading;
    protected HtmlGenericControl PageDiv;
    protected HtmlGenericControl PageBody;

    /// <summary>
    /// Cached once per request so the per-symbol loop in ShowAndSetSymbolHusk does not repeat the
    /// rights check.
    /// </summary>
    bool hasRightMonitVisi;

    /// <summary>
    /// maxSize is the background image's pixel size, or 0x0 when there is none; onScreenSize is the
    /// client screen from session, or -1 per side when unknown. Both are inputs to IsZooming and
    /// GetZoomFactor.
    /// </summary>
    Size maxSize, onScreenSize;
    /// <summary>
    /// Map origin in pixels: X is the left offset and Y is the top offset, as built by
    /// GetMapPointOffset.
    /// </summary>
    Point topLeftMargin;
    bool mapAutoZoom, mapAutoFit;

    protected Visi2Helper visi2Helper;

    protected void Page_Load(object sender, EventArgs e)
    {
        // The order below matters: the session cache and visi2Helper must exist before any Show*
        // call reads them, and the three sizes must be set before SetMapImageMovements asks for a
        // zoom factor.
        DateTime pageLoadBegin = DateTime.Now;

        Visi2Helper.SetLastAccessed(Page, Session);
        // Builds the session symbol cache if the session lacks it, so ShowAndSetSymbolHusk can
        // cast it without a null check.
        InitHashtableMapObjectsSubPaths();

        visi2Helper = new Visi2Helper(Request);
        hasRightMonitVisi = SecurityHelper.HasRight("monitvisi");

        #region Map Parameters

        bool parsedBool;
        // The panel-level auto flags are read only when the map has no invertcolors value or that
        // value parses as false; otherwise both flags stay false.
        string aParameter = visi2Helper.GetMapParameter(Request.QueryString["floor"], "invertcolors");
        if (string.IsNullOrEmpty(aParameter) || (bool.TryParse(aParameter, out parsedBool) && parsedBool == false))
        {
            if (bool.TryParse(visi2Helper.GetPanelParameter("invertcolors", "True"), out parsedBool)) { mapAutoZoom = parsedBool; }
            if (bool.TryParse(visi2Helper.GetPanelParameter("mapautofit", "False"), out parsedBool)) { mapAutoFit = parsedBool; }
        }

        // Computed before any rendering because GetZoomFactor and the mirrored symbol positions
        // read these fields rather than recomputing them.
        maxSize = GetMaxImageSize();
        topLeftMargin = GetMapPointOffset();
        onScreenSize = GetsUserScreenSize();

        #endregion

        #region Symbols MoveMode, LockTrain, ...

        // Move mode is on only for users with the monitvisi right whose panel parameter
        // symbolmove_<floor> parses as true; anything unparsable falls back to "False".
        if (!IsPostBack)
        {
            if (SecurityHelper.HasRight("monitvisi") && bool.TryParse(visi2Helper.GetPanelParameter("symbolmove_" + Request.QueryString["floor"], "false"), out parsedBool) && parsedBool)
            {
                MoveMode.Value = "True";
            }
            else
            {
                MoveMode.Value = "False";
            }

            SetSymbol(SymbolMove, "MoveMode");

            #region LockTrain

            // Drag-and-drop follows the same rule as move mode, using the lock_<floor> panel
            // parameter.
            if (SecurityHelper.HasRight("monitvisi") && bool.TryParse(visi2Helper.GetPanelParameter("lock_" + Request.QueryString["floor"], "false"), out parsedBool) && parsedBool)
            {
                DragAndDropMode.Value = "True";
            }
            else
            {
                DragAndDropMode.Value = "False";
            }

            SetSymbol(SymbolDragAndDrop, "DragAndDropMode");

            #endregion

            // Runs after both edit flags are known, so the category and click-mode buttons are
            // hidden while either edit mode is on.
            HideSymbolsInEditModes();
        }

        #endregion

        #region Symboles Afficher/Editer les capteurs, ...

        // Clic boutons MONITVISI, ...
        if (!IsPostBack)
        {
            // The ppuid query value has the form type+index that ShowAndSetSymbolHusk puts on each
            // symbol link, for example "LedSmart3".
            HandleMonitParameter(Request.QueryString["ppuid"]);
        }

        // Clic boutons SingleClick
        if (!IsPostBack)
        {
            // The global webcommandmode value defaults to "single", which does not parse as a
            // bool, so by default the floor-specific webcommandmode_<floor> parameter decides;
            // "True" maps to "double". When neither parses, the hidden field keeps its current
            // value.
            if (bool.TryParse(visi2Helper.GetPanelParameter("webcommandmode", "single").Trim().ToLower(), out parsedBool))
            {
                SingleClickMode.Value = (parsedBool ? "double" : "single");
            }
            else if (bool.TryParse(visi2Helper.GetPanelParameter("webcommandmode_" + Request.QueryString["floor"], "single").Trim().ToLower(), out parsedBool))
            {
                SingleClickMode.Value = (parsedBool ? "double" : "single");
            }
            SetSymbol(SymbolSingleClickMode, "SingleClickMode");
        }

        // Clic boutons ZoomModeClick
        if (!IsPostBack)
        {
            // Same two-level lookup as the click mode: the global webzoomaction first, then
            // webzoomaction_<floor>, with "True" meaning "double".
            if (bool.TryParse(visi2Helper.GetPanelParameter("webzoomaction", "single").Trim().ToLower(), out parsedBool))
            {
                ZoomMode.Value = (parsedBool ? "double" : "single");
            }
            else
            {
                if (bool.TryParse(visi2Helper.GetPanelParameter("webzoomaction_" + Request.QueryString["floor"], "single").Trim().ToLower(), out parsedBool))
                {
                    ZoomMode.Value = (parsedBool ? "double" : "single");
                }
            }
            SetSymbol(SymbolZoomMode, "ZoomMode");
        }
        #endregion

        // Builds the title, the button states, the map image and every symbol layer; it may
        // redirect instead when no floor is given.
        SetMapImageMovements();

        PageBody.Attributes["lang"] = visi2Helper.GetPanelParameter("webcultureinfo", "en-US");
        // A symbols query value that is true or not a bool hides the toolbar; see IsFullScreen.
        if (IsFullScreen())
            DivSymbols.Attributes["class"] = "HiddenSymbols";

        visi2Helper.InitBackgroundIfStandalone(Request,
                                               Page,
                                               Server,
                                               PageBody,
                                               PageDiv, false);

        // Workarround Safari Goes full screen when using window.prompt
        ScriptManager.RegisterStartupScript(this, GetType(), "safari_workarround_prompt", "if(navigator.userAgent.match(/Version\\/[\\d\\.]+.*Safari/)){  alert(window.prompt); alert(window.alert);  }", true);
    }

    /// <summary>
    /// For each symbol category, when the HouseBase key
    /// "monit&lt;category&gt;symboldisable;&lt;ppuid&gt;" equals "1", copies the value of
    /// "monitvisi;xsymbolenable" into "monitvisi;&lt;category&gt;symboldisable;&lt;ppuid&gt;". Keys
    /// that are missing read as an empty string, so nothing is written for them.
    /// </summary>
    void HandleMonitParameter(string e)
    {
        if (IsPostBack)
        {
            return;
        }

        // All flags live in the panel's "All" HouseBase node, the same node that IsSymbolActive
        // and ShowPopUp use.
        HouseBaseAccess hba = new HouseBaseAccess(Visi2Helper.HouseBasePath + @"/_" + visi2Helper.Panel + "/" + @"/" + "All");

        if (hba.ReadText("monitprgsymboldisable" + ";" + e, @"") == "1")
            hba.WriteText("monitvisi" + ";" + "prgsymboldisable" + ";" + e, hba.ReadText("monitvisi" + ";" + "xsymbolenable", @""));

        if (hba.ReadText("monitmeteosymboldisable" + ";" + e, @"") == "1")
            hba.WriteText("monitvisi" + ";" + "meteosymboldisable" + ";" + e, hba.ReadText("monitvisi" + ";" + "xsymbolenable", @""));

        if (hba.ReadText("monitscenariosymboldisable" + ";" + e, @"") == "1")
            hba.WriteText("monitvisi" + ";" + "scenariosymboldisable" + ";" + e, hba.ReadText("monitvisi" + ";" + "xsymbolenable", @""));

        if (hba.ReadText("monitsensorsymboldisable" + ";" + e, @"") == "1")
            hba.WriteText("monitvisi" + ";" + "sensorsymboldisable" + ";" + e, hba.ReadText("monitvisi" + ";" + "xsymbolenable", @""));

        if (hba.ReadText("monittastsymboldisable" + ";" + e, @"") == "1")
            hba.WriteText("monitvisi" + ";" + "tastsymboldisable" + ";" + e, hba.ReadText("monitvisi" + ";" + "xsymbolenable", @""));

        if (hba.ReadText("monitbasicsymboldisable" + ";" + e, @"") == "1")
            hba.WriteText("monitvisi" + ";" + "basicsymboldisable" + ";" + e, hba.ReadText("monitvisi" + ";" + "xsymbolenable", @""));

        if (hba.ReadText("monitaudiovideoymboldisable" + ";" + e, @"") == "1")
            hba.WriteText("monitvisi" + ";" + "audiovideosymboldisable" + ";" + e, hba.ReadText("monitvisi" + ";" + "xsymbolenable", @""));
    }

    private void SetMapImageMovements()
    {
        DateTime begin = DateTime.Now;

        // Without a floor the page redirects to the first map from GetSortedMaps by appending
        // &floor=<entry name>; if there are no maps it returns, and no image or symbols are built.
        if (String.IsNullOrEmpty(Request.QueryString["floor"]))
        {
            ArrayList sortedMaps = new ArrayList(Visi2Helper.GetSortedMaps());
            if (sortedMaps.Count > 0)
            {
                Response.Redirect(String.Format("{0}{1}{2}",
                                                    Request.Url,
                                                    @"&floor=",
                                                    ((HouseBaseAccess)sortedMaps[0]).EntryName));
            }
            return;
        }

        // The mapshow right is checked against the requested floor before any floor data is loaded
        // into the page.
        SecurityHelper.CheckRight("mapshow", Request.QueryString["floor"]);

        PanelName1.Text = visi2Helper.GetLocalizedFloorLongDescription(Request.QueryString["floor"], true);
        PanelName2.Text = visi2Helper.GetLocalizedFloorLongDescription(Request.QueryString["floor"], true);
        // Only the second title shows the mode suffix; move mode takes precedence when both edit
        // flags are "True".
        if (MoveMode.Value == "True")
            PanelName2.Text += @" - " + @"MOVE MODE";
        else if (DragAndDropMode.Value == "True")
            PanelName2.Text += @" - " + @"DRAG & DROP MODE";

        // Each category button is pressed when its HouseBase flag <Category>_<floor> reads "true".
        SetSymbol(SymbolActor, "Actor_" + Request.QueryString["floor"]);
        SetSymbol(SymbolMeteo, "Meteo_" + Request.QueryString["floor"]);

        SetSymbol(SymbolSensor, "Sensor_" + Request.QueryString["floor"]);
        SetSymbol(SymbolTaster, "Taster_" + Request.QueryString["floor"]);
        SetSymbol(SymbolIndicator, "Indicator_" + Request.QueryString["floor"]);
        SetSymbol(SymbolAudioVideo, "AudioVideo_" + Request.QueryString["floor"]);

        SetSymbol(SymbolMove, "MoveMode");
        SetSymbol(SymbolDragAndDrop, "DragAndDropMode");

        var trail = Request.QueryString["floor"];
        
        // Loads the image before the layers, since both use the same zoom factor and offsets.
        SetAndLoadImageAndUIElements(trail);

        // Each Show* method returns early unless its category is enabled, the page is in
        // full-screen mode, or an edit mode is on.
        ShowActors();
        ShowMeteo();
        ShowSensors();
        ShowSwitches();
        ShowIndicators();
        ShowAudioVideo();
        ShowFrames();
    }

    /// <summary>
    /// Stores the opposite of the current move flag and stores the lock flag from DragAndDropMode,
    /// which was just set to "False". The redirect to RawUrl reloads the page as a GET, so
    /// Page_Load reads both parameters again and leaves the postback state behind.
    /// </summary>
    protected void ClickPrg(object sender, EventArgs e)
    {
        visi2Helper.SetPanelParameter("symbolmove_" + Request.QueryString["floor"],
                                      MoveMode.Value == @"True" ? @"False" : @"True");
        DragAndDropMode.Value = "False";
        visi2Helper.SetPanelParameter("lock_" + Request.QueryString["floor"],
                                      DragAndDropMode.Value == @"True" ? @"True" : @"False");

        Response.Redirect(Request.RawUrl);
    }

    /// <summary>
    /// Stores the opposite of the current drag-and-drop flag and writes symbolmove_&lt;floor&gt;
    /// from the MoveMode value it has just reset; then redirects so that Page_Load applies the
    /// stored values.
    /// </summary>
    protected void ClicDragAndDrop(object sender, EventArgs e)
    {
        visi2Helper.SetPanelParameter("lock_" + Request.QueryString["floor"],
                                      DragAndDropMode.Value == "True" ? @"False" : @"True");
        MoveMode.Value = "False";
        visi2Helper.SetPanelParameter("symbolmove_" + Request.QueryString["floor"],
                                      MoveMode.Value == @"True" ? @"False" : @"True");

        Response.Redirect(Request.RawUrl);
    }

    /// <summary>
    /// Toggles between "single" and "double" and stores it per floor as "True" for double; the
    /// redirect makes Page_Load pick it up through the floor-specific fallback.
    /// </summary>
    protected void SingleClickModeClick(object sender, EventArgs e)
    {
        SingleClickMode.Value = (SingleClickMode.Value == "single" ? "double" : "single");
        visi2Helper.SetPanelParameter("webcommandmode_" + Request.QueryString["floor"],
                                      SingleClickMode.Value == @"double" ? @"True" : @"False");

        Response.Redirect(Request.RawUrl);
    }

    /// <summary>
    /// Same pattern as the click mode, stored in webzoomaction_&lt;floor&gt;.
    /// </summary>
    protected void ZoomModeClick(object sender, EventArgs e)
    {
        ZoomMode.Value = (ZoomMode.Value == "single" ? "double" : "single");
        visi2Helper.SetPanelParameter("webzoomaction_" + Request.QueryString["floor"],
                                      ZoomMode.Value == @"double" ? @"True" : @"False");

        Response.Redirect(Request.RawUrl);
    }

    /// <summary>
    /// ShowPopUp toggles the stored flag and sets the layer's class; an empty class means the layer
    /// became visible, so its symbols are rendered in this postback.
    /// </summary>
    protected void ClickActor(object sender, EventArgs e)
    {
        ShowPopUp(SymbolActor, @"symbolactor_", DivActors);

        if (string.IsNullOrEmpty(DivActors.Attributes["class"]))
            ShowActors();
    }

    protected void ClickMeteo(object sender, EventArgs e)
    {
        ShowPopUp(SymbolMeteo, @"meteo_", DivMeteo);

        if (string.IsNullOrEmpty(DivMeteo.Attributes["class"]))
            ShowMeteo();
    }

    protected void ClickSensor(object sender, EventArgs e)
    {
        ShowPopUp(SymbolSensor, @"sensor_", DivSensors);

        if (string.IsNullOrEmpty(DivSensors.Attributes["class"]))
            ShowSensors();
    }

    protected void ClickTaster(object sender, EventArgs e)
    {
        ShowPopUp(SymbolTaster, @"taster_", DivSwitches);

        if (string.IsNullOrEmpty(DivSwitches.Attributes["class"]))
            ShowSwitches();
    }

    protected void ClickIndicator(object sender, EventArgs e)
    {
        ShowPopUp(SymbolIndicator, @"indicator_", DivIndicators);

        if (string.IsNullOrEmpty(DivIndicators.Attributes["class"]))
            ShowIndicators();
    }

    protected void ClickAudioVideo(object sender, EventArgs e)
    {
        // The key prefix here is "webui", so the flag stored is "webui<floor>".
        ShowPopUp(SymbolAudioVideo, @"webui", DivAudioVideo);

        if (string.IsNullOrEmpty(DivAudioVideo.Attributes["class"]))
            ShowAudioVideo();
    }

    /// <summary>
    /// Examples: no symbols value gives false, "false" gives false, "true" gives true, and any
    /// other non-empty text such as "1" gives true.
    /// </summary>
    private bool IsFullScreen()
    {
        if (!String.IsNullOrEmpty(Request.QueryString["symbols"]))
        {
            bool symbolMode;
            if (bool.TryParse(Request.QueryString["symbols"], out symbolMode))
            {
                return symbolMode;
            }
            return true;
        }
        return false;
    }

    /// <summary>
    /// The four in-page modes are read from hidden fields; any other name is a HouseBase key that
    /// counts as active only when its text, trimmed and lower-cased, equals "true". A missing key
    /// reads as "False".
    /// </summary>
    private bool IsSymbolActive(string symbolName)
    {
        if (symbolName == @"MoveMode")
        {
            return MoveMode.Value == "True";
        }

        if (symbolName == @"DragAndDropMode")
        {
            return DragAndDropMode.Value == "True";
        }

        if (symbolName == @"SingleClickMode")
        {
            // The button counts as pressed while single-click mode is on, which is the reverse of
            // the zoom button below.
            return SingleClickMode.Value == "single";
        }

        if (symbolName == @"ZoomMode")
        {
            return ZoomMode.Value == "double";
        }

        HouseBaseAccess hba = new HouseBaseAccess(Visi2Helper.HouseBasePath + @"/_" + visi2Helper.Panel + "/" + @"/" + "All");
        return hba.ReadText(symbolName, @"False").ToLower().Trim().Equals(@"true");
    }

    /// <summary>
    /// Sets the button's pressed state and then asks it to refresh its image, so the image follows
    /// the state set on the line before.
    /// </summary>
    private void SetSymbol(UserControls_Button symbol, string symbolProperty)
    {
        Int32 activeIndex = IsSymbolActive(symbolProperty) ? 1 : 0;
        symbol.Pressed = (activeIndex == 1);
        symbol.UpdateImageUrl();
    }

    /// <summary>
    /// Hiding is done through an inline display style on each image button, and an empty style
    /// shows it again.
    /// </summary>
    private void HideSymbolsInEditModes()
    {
        bool editing = MoveMode.Value == "True" || DragAndDropMode.Value == "True";
        UserControls_Button[] symbols = new UserControls_Button[]
        {
            SymbolActor, SymbolMeteo, SymbolSensor, SymbolTaster,
            SymbolIndicator, SymbolAudioVideo, SymbolSingleClickMode, SymbolZoomMode
        };

        foreach (UserControls_Button symbol in symbols)
        {
            symbol.GetImageButton().Attributes["style"] = editing ? "display:none;" : string.Empty;
        }
    }

    private void ShowPopUp(UserControls_Button symbol, string parameter, HtmlControl target)
    {
        parameter += Request.QueryString["floor"];
        HouseBaseAccess hba = new HouseBaseAccess(Visi2Helper.HouseBasePath + @"/_" + visi2Helper.Panel + "/" + @"/" + "All");
        hba.WriteText(parameter, IsSymbolActive(parameter) ? "False" : "True");
        target.Attributes["class"] = IsSymbolActive(parameter) ? string.Empty : "HiddenSymbols";
        SetSymbol(symbol, parameter);
    }

    private void SetAndLoadImageAndUIElements(string trail)
    {
        bool floorInvertH;
        // The horizontal flag from the map parameters is replaced by the floorinvertH query value
        // whenever that value is present; a value that does not parse resets the flag to false.
        bool.TryParse(visi2Helper.GetMapParameter(Request.QueryString["floor"], "invertH"), out floorInvertH);
        if (!String.IsNullOrEmpty(Request.QueryString["floorinvertH"]))
        {
            bool.TryParse(Request.QueryString["floorinvertH"], out floorInvertH);
        }

        bool floorInvertV;
        bool.TryParse(visi2Helper.GetMapParameter(Request.QueryString["floor"], "invertV"), out floorInvertV);
        if (!String.IsNullOrEmpty(Request.QueryString["floorinvertV"]))
        {
            bool.TryParse(Request.QueryString["floorinvertV"], out floorInvertV);
        }

        // The image is served through download.aspx; the guid read from the floor's Shared node is
        // added to the URL.
        imageMap.Src = @"download.aspx?file=" + Request.QueryString["target"];
        imageMap.Src += "&guid=" + MapHelper.GetMapGuid(new HouseBaseAccess(Path.Combine(Visi2Helper.HouseBasePath, @"/" + "Shared", Request.QueryString["floor"])));

        // The invert request is sent only for an inverted theme when the floor's horizontal flag
        // is false.
        if (visi2Helper.IsThemeInverted() && !floorInvertH)
        {
            imageMap.Src += "&invert=1";
        }

        if (floorInvertV)
        {
            imageMap.Src += @"&invertV=1";
        }

        // Auto-zoom and auto-fit are passed to the image only in move mode without drag-and-drop.
        if (MoveMode.Value == "True" && DragAndDropMode.Value == "False")
        {
            if (IsMapAutoZoom())
            {
                imageMap.Src += "&autozoom=1";
            }

            if (IsMapAutoFit())
            {
                imageMap.Src += "&autofit=1";
            }
        }

        double zoomFactor = GetZoomFactor();
        Point pt = GetMapPointOffset();
        // When zooming, the offset scales with the image; for example a (53, 63) offset at factor
        // 1.5 becomes (79, 94).
        if (IsZooming())
        {
            pt.X = (int)((int)pt.X * zoomFactor);
            pt.Y = (int)((int)pt.Y * zoomFactor);
        }
        imageMap.Attributes["style"] = "left:" + pt.Y + "px;top:" + pt.X + "px;";
        // In move mode the image is shifted one pixel up and left.
        if (MoveMode.Value == "True") // decal pour positionsymbol
        {
            imageMap.Attributes["style"] = "left:" + (pt.Y - 1) + "px;top:" + (pt.X - 1) + "px;";
        }

        // Only the width is set, so the browser scales the height in proportion; for example a
        // 1000 px wide image at factor 1.2 gets width:1200px.
        if (IsZooming())
        {
            var width = (int)(maxSize.Width * zoomFactor);
            imageMap.Attributes["style"] = imageMap.Attributes["style"] + "width:" + width + "px;";
        }
    }

    /// <summary>
    /// The guard passes when any one condition holds: the Actor_&lt;floor&gt; flag, full screen,
    /// move mode, or drag-and-drop. The div's class is cleared only when symbols are rendered.
    /// </summary>
    public void ShowActors()
    {
        if (!IsSymbolActive(@"Actor_" + Request.QueryString["floor"]) && !IsFullScreen() && MoveMode.Value != "True" && DragAndDropMode.Value != "True")
        {
            return;
        }

        DivActors.Attributes["class"] = string.Empty;
        ShowAndSetSymbolHusk(PopUpInfo.Get(PopUpType.UiSmart), Request.QueryString["floor"], DivActors);
        ShowAndSetSymbolHusk(PopUpInfo.Get(PopUpType.DevX8), Request.QueryString["floor"], DivActors);
        ShowAndSetSymbolHusk(PopUpInfo.Get(PopUpType.DevX1Online), Request.QueryString["floor"], DivActors);
        ShowAndSetSymbolHusk(PopUpInfo.Get(PopUpType.DevX3Online), Request.QueryString["floor"], DivActors);
    }

    public void ShowMeteo()
    {
        if (!IsSymbolActive(@"Meteo_" + Request.QueryString["floor"]) && !IsFullScreen() && MoveMode.Value != "True" && DragAndDropMode.Value != "True")
        {
            return;
        }

        DivMeteo.Attributes["class"] = string.Empty;
        ShowAndSetSymbolHusk(PopUpInfo.Get(PopUpType.UiMultiMediaSmart), Request.QueryString["floor"], DivMeteo);
        ShowAndSetSymbolHusk(PopUpInfo.Get(PopUpType.DevX7Online), Request.QueryString["floor"], DivMeteo);
    }

    public void ShowSensors()
    {
        if (!IsSymbolActive(@"Sensor_" + Request.QueryString["floor"]) && !IsFullScreen() && MoveMode.Value != "True" && DragAndDropMode.Value != "True")
        {
            return;
        }

        DivSensors.Attributes["class"] = string.Empty;
        ShowAndSetSymbolHusk(PopUpInfo.Get(PopUpType.WebcamHttpLive), Request.QueryString["floor"], DivSensors);
        ShowAndSetSymbolHusk(PopUpInfo.Get(PopUpType.WebcamHttpLiveSmart), Request.QueryString["floor"], DivSensors);
        ShowAndSetSymbolHusk(PopUpInfo.Get(PopUpType.WebcamAxisLiveSmart), Request.QueryString["floor"], DivSensors);
        ShowAndSetSymbolHusk(PopUpInfo.Get(PopUpType.WebcamIpCameraSmart), Request.QueryString["floor"], DivSensors);
    }

    public void ShowSwitches()
    {
        if (!IsSymbolActive(@"Taster_" + Request.QueryString["floor"]) && !IsFullScreen() && MoveMode.Value != "True" && DragAndDropMode.Value != "True")
        {
            return;
        }

        DivSwitches.Attributes["class"] = string.Empty;
        ShowAndSetSymbolHusk(PopUpInfo.Get(PopUpType.ScenarioSmart), Request.QueryString["floor"], DivSwitches);
        ShowAndSetSymbolHusk(PopUpInfo.Get(PopUpType.TasterBasic5), Request.QueryString["floor"], DivSwitches);
        ShowAndSetSymbolHusk(PopUpInfo.Get(PopUpType.TasterPew), Request.QueryString["floor"], DivSwitches);
        ShowAndSetSymbolHusk(PopUpInfo.Get(PopUpType.DeviceMediaCenterScenarioSmart), Request.QueryString["floor"], DivSwitches);
    }

    public void ShowAudioVideo()
    {
        DivAudioVideo.Attributes["class"] = string.Empty;
        if (!IsSymbolActive(@"AudioVideo_" + Request.QueryString["floor"]) && !IsFullScreen() && MoveMode.Value != "True" && DragAndDropMode.Value != "True")
        {
            return;
        }

        ShowAndSetSymbolHusk(PopUpInfo.Get(PopUpType.WebUI), Request.QueryString["floor"], DivAudioVideo);
        ShowAndSetSymbolHusk(PopUpInfo.Get(PopUpType.AudioVideoScenarioSmart), Request.QueryString["floor"], DivAudioVideo);
    }

    public void ShowIndicators()
    {
        if (!IsSymbolActive(@"Indicator_" + Request.QueryString["floor"]) && !IsFullScreen() && MoveMode.Value != "True" && DragAndDropMode.Value != "True")
        {
            return;
        }

        DivIndicators.Attributes["class"] = string.Empty;
        ShowAndSetSymbolHusk(PopUpInfo.Get(PopUpType.LedSmart), Request.QueryString["floor"], DivIndicators);
    }

    /// <summary>
    /// Each subfolder of Shared/&lt;floor&gt;/_warsaw becomes one positioned div, and only
    /// subfolders with a non-empty draggable value are used. Coordinates drop ".0" so that "120.0"
    /// parses as 120, while a value such as "120.5" fails TryParse and becomes 0.
    /// </summary>
    public void ShowFrames()
    {
        string warsawDir = Visi2Helper.HouseBasePath + @"/Shared/" + Request.QueryString["floor"] + @"/_warsaw";
        if (!Directory.Exists(warsawDir))
        {
            return;
        }

        double zoomRatio = GetZoomFactor();
        foreach (string dir in Directory.GetDirectories(warsawDir))
        {
            HouseBaseAccess hba = new HouseBaseAccess(dir);
            if (string.IsNullOrEmpty(hba.ReadText("webvisiadmin.draggable", string.Empty)))
            {
                continue;
            }

            HtmlGenericControl div = new HtmlGenericControl("div");

            int x, y, w, h;
            int.TryParse(hba.ReadText("webvisiadmin.x", "0").Replace(".0", string.Empty), out x);
            int.TryParse(hba.ReadText("webvisiadmin.y", "0").Replace(".0", string.Empty), out y);
            int.TryParse(hba.ReadText("webvisiadmin.image_width", "0").Replace(".0", string.Empty), out w);
            int.TryParse(hba.ReadText("webvisiadmin.image_height", "0").Replace(".0", string.Empty), out h);

            // Zoom keeps the frame centre in place: x=100, w=40 at factor 1.5 gives 100+20=120,
            // then 180, then 180-20=160. The width and height themselves are not scaled.
            if (IsZooming())
            {
                x += w / 2;
                x = (int)(x * zoomRatio);
                x -= w / 2;

                y += h / 2;
                y = (int)(y * zoomRatio);
                y -= h / 2;
            }

            div.Attributes["style"] = "left:" + y + "px;top:" + x + "px;";
            // The source, size, type and tooltip are passed to the browser as attributes; the
            // frame's class comes straight from webvisiadmin.type.
            div.Attributes["data-infos"] = hba.ReadText("webvisiadmin.source", string.Empty);
            div.Attributes["data-width"] = w + "px";
            div.Attributes["data-height"] = h + "px";
            div.Attributes["class"] = hba.ReadText("webvisiadmin.type", string.Empty);
            div.Attributes["title"] = hba.ReadText("webvisiadmin.tooltip", string.Empty);
            div.Attributes["data-frame"] = "true";

            DivFrames.Controls.Add(div);
        }
    }

    /// <summary>
    /// The target query value takes precedence over the computereditionmode panel parameter;
    /// ShowAndSetSymbolHusk adds the overlay only when the result equals "true", ignoring case.
    /// </summary>
    private string CheckNewComputerEditionMode()
    {
        string newKey;
        if (!string.IsNullOrEmpty(Request.QueryString["target"]))
        {
            newKey = Request.QueryString["target"];
        }
        else
        {
            newKey = visi2Helper.GetPanelParameter("computereditionmode", @"0-0-0-0");
        }
        return newKey;
    }

    /// <summary>
    /// Builds the overlay only when at least one of ws.v, ws.h or ws.q is non-empty: an outer div
    /// holding the ws.v div, a horizontal rule, and left and right divs for ws.h and ws.q.
    /// InnerText is HTML-encoded when rendered.
    /// </summary>
    private static void AddControlHusk(HouseBaseAccess hba, Control control)
    {
        if (!string.IsNullOrEmpty(hba.ReadText(@"ws.v", string.Empty)) || !string.IsNullOrEmpty(hba.ReadText(@"ws.h", string.Empty)) || !string.IsNullOrEmpty(hba.ReadText(@"ws.q", string.Empty)))
        {
            HtmlGenericControl test1 = new HtmlGenericControl("div");
            test1.Attributes["id"] = "air-husk";
            HtmlGenericControl test2 = new HtmlGenericControl("div");
            test2.Attributes["id"] = "floating-husk";
            test2.InnerText = hba.ReadText(@"ws.v");
            test1.Controls.Add(test2);

            test1.Controls.Add(new HtmlGenericControl("hr"));

            HtmlGenericControl b = new HtmlGenericControl("div");
            b.Attributes.Add("class", "left");
            b.InnerText = hba.ReadText(@"ws.h");
            test1.Controls.Add(b);

            HtmlGenericControl c = new HtmlGenericControl("div");
            c.Attributes.Add("class", "right");
            c.InnerText = hba.ReadText(@"ws.q");
            test1.Controls.Add(c);

            control.Controls.Add(test1);
        }
    }

    /// <summary>
    ///     Creates the link and icon controls of the symbols of a pop-up type on the given floor
    /// </summary>
    private void ShowAndSetSymbolHusk(PopUpInfo popUpInfo, string floorPath, Control parentDiv)
    {
        if (popUpInfo == null || String.IsNullOrEmpty(popUpInfo.HouseBaseSubPath) || String.IsNullOrEmpty(floorPath))
        {
            return;
        }

        // i counts only the symbol folders that still exist, so the ppuid values are type+1,
        // type+2 and so on for those folders; HandleMonitParameter later receives such a value.
        int i = 0;
        string type = popUpInfo.Type.ToString();
        double zoomFactor = GetZoomFactor();

        // The cache is keyed by the type's sub-path plus "/" plus the trimmed, lower-cased floor,
        // matching how AddPositionsToHashtable builds its keys. A floor with no symbols of this
        // type has no key, and the method adds nothing.
        Hashtable urlCache = (Hashtable)Session["MapObjectsSubPaths"];
        if (!urlCache.ContainsKey(popUpInfo.HouseBaseSubPath + @"/" + floorPath.Trim().ToLower()))
        {
            return;
        }

        List<string> target = (List<string>)urlCache[popUpInfo.HouseBaseSubPath + @"/" + floorPath.Trim().ToLower()];

        foreach (string line in target)
        {
            // Each cached line reads "folder;x;y;drawable", as written by AddPositionsToHashtable.
            string[] elements = line.Split(';');
            string trail = elements[0];
            if (!Directory.Exists(trail))
            {
                continue;
            }
            i++;

            string encodedTrail = Visi2Helper.UrlEncode(popUpInfo.HouseBaseSubPath + @"/" + Path.GetFileName(trail));

            HouseBaseAccess hba = new HouseBaseAccess(trail);

            string url = SmartIconHelper.CreateUrl(hba, Application);
            HtmlGenericControl image = new HtmlGenericControl("img");
            image.Attributes["src"] = url;

            if (!CPPS.YesOrNoAdvanced(Application))
            {
                url += "&nocache=1";
            }

            int x; int.TryParse(elements[1].Replace(".0", string.Empty), out x);
            int y; int.TryParse(elements[2].Replace(".0", string.Empty), out y);

            // Under zoom the icon centre is scaled and the icon resized: x=100 with a 32 px icon
            // at factor 1.5 gives 116, then 174, then 174-24=150, and the icon becomes 48 px wide.
            if (MoveMode.Value == "True" && DragAndDropMode.Value == "True" && zoomFactor != 1)
            {
                Size imageSize = SmartIconHelper.GetImageSize(hba);
                x += imageSize.Width / 2;
                x = (int)(x * zoomFactor);
                x -= ((int)(imageSize.Width * zoomFactor)) / 2;
                y += imageSize.Height / 2;
                y = (int)(y * zoomFactor);
                y -= ((int)(imageSize.Height * zoomFactor)) / 2;
                image.Attributes["style"] = "width:" + ((int)(imageSize.Width * zoomFactor)) + "px;height:" + ((int)(imageSize.Height * zoomFactor));
            }
            // Auto-zoom mirrors x and auto-fit mirrors y across the scaled map plus twice the
            // margin. For example, width 1000, factor 1, x=100, icon 32 and margin 53 give
            // 1000-100-32+106=974.
            if (MoveMode.Value == "True" && DragAndDropMode.Value == "True")
            {
                if (IsMapAutoZoom() || IsMapAutoFit())
                {
                    Size imageSize = SmartIconHelper.GetImageSize(hba);
                    if (IsMapAutoZoom())
                    {
                        x = (int)(maxSize.Width * zoomFactor) - x - imageSize.Width + (int)(2 * topLeftMargin.X * zoomFactor);
                    }

                    if (IsMapAutoFit())
                    {
                        y = (int)(maxSize.Height * zoomFactor) - y - imageSize.Height + (int)(2 * topLeftMargin.Y * zoomFactor);
                    }
                }
            }

            // The pop-up URL carries the encoded symbol path, its ppuid and the icon URL; it is
            // embedded in the prg hyperlink below.
            string targetUrl = popUpInfo.PopUpPage + @"?target=" + encodedTrail + @"&ppuid=" + type + i + @"&icon=" + Visi2Helper.UrlEncode(url);

            HtmlGenericControl sensor = new HtmlGenericControl("a");

            // An empty drawable field falls back to the folder name for the tooltip.
            string title = string.IsNullOrEmpty(elements[3]) ? Path.GetFileName(trail) : elements[3];
            if (popUpInfo.Type == PopUpType.TasterBasic5 || popUpInfo.Type == PopUpType.WebcamHttpLiveSmart || popUpInfo.Type == PopUpType.WebcamHttpLive)
            {
                title += GetDescriptionText(trail);
            }

            // Double-click editing handlers are attached only for users with the monitvisi right
            // in drag-and-drop mode, and only for the listed types.
            if (SecurityHelper.HasRight("monitvisi") && DragAndDropMode.Value == "True")
            {
                if (popUpInfo.Type == PopUpType.WebcamAxisLiveSmart || popUpInfo.Type == PopUpType.WebUI
                    || popUpInfo.Type == PopUpType.UiSmart || popUpInfo.Type == PopUpType.DevX8
                    || popUpInfo.Type == PopUpType.DevX7Online || popUpInfo.Type == PopUpType.DevX1Online
                    || popUpInfo.Type == PopUpType.DeviceMediaCenterScenarioSmart)
                {
                    sensor.Attributes["onDblClick"] = @"return askPopup(this);";
                }
                // The && binds tighter than ||, so every TasterBasic5 symbol gets the rename
                // handler, and ScenarioSmart gets it only when its drawable starts with "taster".
                if (popUpInfo.Type == PopUpType.ScenarioSmart && hba.ReadText(@"webvisiadmin.drawable", string.Empty).ToLower().StartsWith(@"taster") || popUpInfo.Type == PopUpType.TasterBasic5)
                {
                    sensor.Attributes["onDblClick"] = @"return renamescenario_symbol(this);";
                }
            }
            if (!visi2Helper.IsSimpleTouchPanel())
            {
                sensor.Attributes["title"] = title;
            }

            sensor.Attributes["data-ppuid"] = type + i;
            // As with the map image, the first coordinate becomes top and the second becomes left.
            sensor.Attributes["style"] = "left:" + y + "px;top:" + x + "px";

            // The prg hyperlink and view-box attributes are added only for users with the
            // monitvisi right outside full-screen mode.
            if (hasRightMonitVisi && !IsFullScreen())
            {
                sensor.Attributes["data-prgHyperlink"] = "webprg://showpopup/?page=" + type + @"&prg=" + Visi2Helper.HasPrgSingleClickAction(hba, type) + "&target=" + encodedTrail + @"&url=" + targetUrl + "&width=" + popUpInfo.Width + "&height=" + popUpInfo.Height;
                sensor.Attributes["data-viewBox"] = "GGRnViewToUrl";
                sensor.Attributes["data-viewBoxTarget"] = encodedTrail;
            }

            sensor.Attributes["onClick"] = @"line_labe(this.parentNode,'" + type + i + @"');";

            // TasterBasic5 images get no data-prg attribute, so they carry no type-path marker.
            if (popUpInfo.Type != PopUpType.TasterBasic5)
            {
                image.Attributes.Add("data-prg", type + @"-" + encodedTrail);
            }

            sensor.Controls.Add(image);

            if (CheckNewComputerEditionMode().ToLower() == "true")
            {
                AddControlHusk(hba, sensor);
            }

            parentDiv.Controls.Add(sensor);

        }
    }

    private Size GetImageSize(string url)
    {
        try
        {
            string urlFix;

            if (Request.ApplicationPath != null && Request.Url.ToString().IndexOf(Request.ApplicationPath) > 0)
            {
                urlFix = Request.Url.ToString().Substring(0, Request.Url.ToString().IndexOf(Request.ApplicationPath)) + url;
            }
            else
            {
                urlFix = string.Format(@"{0}://{1}", Request.Url.Scheme, Request.Url.Host) + url;
            }

            // Request
            HttpWebRequest httpWReq = (HttpWebRequest)WebRequest.Create(urlFix);
            HttpWebResponse httpWRes = (HttpWebResponse)httpWReq.GetResponse();
            Stream imageRes = httpWRes.GetResponseStream();
            System.Drawing.Image imageToDisplay = System.Drawing.Image.FromStream(imageRes);
            Size size = new Size(imageToDisplay.Width, imageToDisplay.Height);
            imageToDisplay.Dispose();

            httpWReq.Abort();
            httpWRes.Close();
            return size;
        }
        catch (Exception)
        {
            return new Size(32, 32);
        }
    }

    /// <summary>
    /// Builds the text added to a symbol's tooltip from the .txt files in its folder: fr-FR, en-US
    /// and en-GB first, then every other .txt in directory order, with the first three skipped the
    /// second time because the path strings match.
    /// </summary>
    private static string GetDescriptionText(string trail)
    {
        string description = String.Empty;

        // HouseBase order of files
        var files = new ArrayList();
        files.AddRange(Directory.GetFiles(trail, "fr" + "-" + "FR" + ".txt"));
        files.AddRange(Directory.GetFiles(trail, "en" + "-" + "US" + ".txt"));
        files.AddRange(Directory.GetFiles(trail, "en" + "-" + "GB" + ".txt"));
        foreach (string file in Directory.GetFiles(trail, "*.txt"))
        {
            if (!files.Contains(file))
            {
                files.Add(file);
            }
        }

        // Empty files are skipped; each remaining file adds its name as a label, then its
        // HTML-encoded text with carriage returns replaced by line-break tags.
        foreach (string file in files)
        {
            string languageDesc = File.ReadAllText(file);
            if (!String.IsNullOrEmpty(languageDesc))
            {
                description += "\n" + Path.GetFileNameWithoutExtension(file).Replace("webvisiadmin.description", string.Empty) + ": ";
                description += "\n" + HttpUtility.HtmlEncode(languageDesc).Replace("\r", "</br>");
            }
        }

        return description;
    }

    #region Setting Actors locations from Symbols class

    /// <summary>
    /// The three hidden fields are parallel lists split on ";", so entry i of each describes one
    /// symbol. Entries with an empty path, X or Y are skipped.
    /// </summary>
    protected void ClickSavePosition(object sender, EventArgs e)
    {
        Regex regex = new Regex(@";");
        string[] paths = regex.Split(Param1.Value);
        string[] X = regex.Split(Param2.Value);
        string[] Y = regex.Split(Param3.Value);

        if (paths.Length == 0 || paths.Length != X.Length && paths.Length != Y.Length) { return; }

        for (int i = 0; i < paths.Length; i++)
        {
            if (!string.IsNullOrEmpty(paths[i]) && !string.IsNullOrEmpty(X[i]) && !string.IsNullOrEmpty(Y[i]))
            {
                // Client paths are URL-decoded and appended to the HouseBase root; any result that
                // resolves outside the root is skipped before anything is written.
                string symbolPath = Visi2Helper.HouseBasePath + Visi2Helper.UrlDecode(paths[i]);
                if (!IsInsideHouseBase(symbolPath))
                {
                    continue;
                }
                HouseBaseAccess hba = new HouseBaseAccess(symbolPath);
                hba.WriteText("webvisiadmin.x", X[i]);
                hba.WriteText("webvisiadmin.y", Y[i]);
            }
        }

        // The session cache holds positions read at build time, so it is rebuilt here; otherwise
        // the next render would show the old coordinates.
        ResetHashtableMapObjectsSubPaths();
    }

    /// <summary>
    /// The root gets a trailing separator before the prefix test, so a base of /data/hb accepts
    /// /data/hb/x but rejects /data/hb2/x. Any exception from GetFullPath yields false, and the
    /// comparison ignores case.
    /// </summary>
    private static bool IsInsideHouseBase(string path)
    {
        try
        {
            string root = Path.GetFullPath(Visi2Helper.HouseBasePath + @"/");
            if (!root.EndsWith(Path.DirectorySeparatorChar.ToString()))
            {
                root += Path.DirectorySeparatorChar;
            }
            string fullPath = Path.GetFullPath(path);
            return fullPath.StartsWith(root, StringComparison.OrdinalIgnoreCase);
        }
        catch (Exception)
        {
            return false;
        }
    }

    #endregion

    protected void ClickConfig(object sender, EventArgs e)
    {
        // The current URL is passed, encoded, as target in the redirect to the preferences page.
        Response.Redirect(@"preferences.aspx?pauth=1246&floor=" + Request.QueryString["floor"] + @"&target=" + Visi2Helper.UrlEncode(Request.Url.ToString()));
    }

    protected void ClickNewElement(object sender, EventArgs e)
    {
        Control outerPage = Page;
        // Param2 and Param3 supply the new element's x and y; the URL is JavaScript-string-encoded
        // before it is placed in the window.open startup script.
        string uri = outerPage.ResolveUrl(@"preferences.aspx?pauth=1236&floor=" + Request.QueryString["floor"] + @"&x=" + Param2.Value + @"&y=" + Param3.Value) + @"&target=" + Visi2Helper.UrlEncode(Request.Url.ToString());
        ScriptManager.RegisterStartupScript(this, GetType(), "OpenNewWindow", @"window.open('" + HttpUtility.JavaScriptStringEncode(uri) + @"');", true);
    }

    #region For Map Parameters

    /// <summary>
    /// background.png is preferred over background.jpg. With neither file the size is 0x0, and
    /// IsZooming then stays false. The image is disposed to release the file handle.
    /// </summary>
    private Size GetMaxImageSize()
    {
        string imagePath = Visi2Helper.HouseBasePath + @"/_maps/" + Request.QueryString["floor"] + @"/background.png";
        if (!File.Exists(imagePath))
        {
            imagePath = Visi2Helper.HouseBasePath + @"/_maps/" + Request.QueryString["floor"] + @"/background.jpg";
        }

        if (!File.Exists(imagePath))
        {
            return new Size(0, 0);
        }

        System.Drawing.Image image = System.Drawing.Image.FromFile(imagePath);
        Size size = new Size(image.Width, image.Height);
        image.Dispose();
        return size;
    }

    /// <summary>
    /// Reads MaxWidth and MaxHeight from the session and returns -1 for a side that is absent,
    /// which IsZooming treats as an unknown screen.
    /// </summary>
    private static Size GetsUserScreenSize()
    {
        int intMaxWidth = -1, intMaxHeight = -1;

        if (HttpContext.Current.Session["MaxWidth"] != null)
        {
            intMaxWidth = (int)HttpContext.Current.Session["MaxWidth"];
        }

        if (HttpContext.Current.Session["MaxHeight"] != null)
        {
            intMaxHeight = (int)HttpContext.Current.Session["MaxHeight"];
        }

        return new Size(intMaxWidth, intMaxHeight);
    }

    /// <summary>
    /// Returns (left, top): for example an OffsetX of "10" and an OffsetY that is missing or
    /// unparsable give (63, 63).
    /// </summary>
    private Point GetMapPointOffset()
    {
        int topOffset = DefaultSymbols_OuterDiv_Top;
        int leftOffset = DefaultSymbols_OuterDiv_Left;

        String mapOffsetXString = visi2Helper.GetMapParameter(Request.QueryString["floor"], "MapDesktopBackgroundImagePositionOffsetX");
        String mapOffsetYString = visi2Helper.GetMapParameter(Request.QueryString["floor"], "MapDesktopBackgroundImagePositionOffsetY");

        int tempPointValue;

        if (!String.IsNullOrEmpty(mapOffsetXString) && Int32.TryParse(mapOffsetXString, out tempPointValue))
        {
            leftOffset += tempPointValue;
        }

        if (!String.IsNullOrEmpty(mapOffsetYString) && Int32.TryParse(mapOffsetYString, out tempPointValue))
        {
            topOffset += tempPointValue;
        }

        return new Point(leftOffset, topOffset);
    }

    /// <summary>
    /// Subtracts 30 px from the screen and divides it by the image plus margin. For example, a
    /// screen width of 1630 with an image of 1147 and margin 53 gives 1600/1200 ≈ 1.33. The fit
    /// parameter selects width, height, the smaller of the two, or 1 for "none"; any other value
    /// uses the width ratio.
    /// </summary>
    private double GetZoomFactor()
    {
        if (!IsZooming())
        {
            return 1;
        }

        double widthRatio = ((double)(onScreenSize.Width - 30) / (maxSize.Width + topLeftMargin.X));
        double heightRatio = ((double)(onScreenSize.Height - 30) / (maxSize.Height + topLeftMargin.Y));

        String mapDesktopBackgroundImageFit = visi2Helper.GetMapParameter(Request.QueryString["floor"], @"MapDesktopBackgroundImageFit");
        if (mapDesktopBackgroundImageFit.Trim().ToLower() == @"width")
        {
            return widthRatio;
        }
        if (mapDesktopBackgroundImageFit.Trim().ToLower() == @"height")
        {
            return heightRatio;
        }
        if (mapDesktopBackgroundImageFit.Trim().ToLower() == @"both")
        {
            return Math.Min(widthRatio, heightRatio);
        }
        if (mapDesktopBackgroundImageFit.Trim().ToLower() == @"none")
        {
            return 1;
        }
        return widthRatio;
    }

    /// <summary>
    /// Zooming needs the zoom mode not to be "single", both edit flags to be "True", a known screen
    /// size and a non-empty background image, so every zoom branch is skipped on a normal view.
    /// </summary>
    private bool IsZooming()
    {
        return ZoomMode.Value != "single" && MoveMode.Value == "True" && DragAndDropMode.Value == "True"
                && onScreenSize.Width != -1 && onScreenSize.Height != -1 && maxSize.Width != 0 && maxSize.Height != 0;
    }

    private bool IsMapAutoZoom()
    {
        return mapAutoZoom;
    }

    private bool IsMapAutoFit()
    {
        return mapAutoFit;
    }

    #endregion

    /// <summary>
    /// Clearing the session entry first forces InitHashtableMapObjectsSubPaths to rescan every
    /// symbol folder.
    /// </summary>
    private void ResetHashtableMapObjectsSubPaths()
    {
        Session["MapObjectsSubPaths"] = null;
        InitHashtableMapObjectsSubPaths();
    }

    /// <summary>
    /// Builds the cache once per session by scanning every symbol type's sub-path; pages that do
    /// not reset it reuse the stored table.
    /// </summary>
    private void InitHashtableMapObjectsSubPaths()
    {
        if (Session["MapObjectsSubPaths"] == null)
        {
            var urls = new Hashtable();
            AddPositionsToHashtable(urls, PopUpInfo.Get(PopUpType.WebcamHttpLiveSmart).HouseBaseSubPath);
            AddPositionsToHashtable(urls, PopUpInfo.Get(PopUpType.WebcamAxisLiveSmart).HouseBaseSubPath);
            AddPositionsToHashtable(urls, PopUpInfo.Get(PopUpType.WebcamHttpLive).HouseBaseSubPath);
            AddPositionsToHashtable(urls, PopUpInfo.Get(PopUpType.DevX8).HouseBaseSubPath);
            AddPositionsToHashtable(urls, PopUpInfo.Get(PopUpType.DevX7Online).HouseBaseSubPath);
            AddPositionsToHashtable(urls, PopUpInfo.Get(PopUpType.ScenarioSmart).HouseBaseSubPath);
            AddPositionsToHashtable(urls, PopUpInfo.Get(PopUpType.LedSmart).HouseBaseSubPath);
            AddPositionsToHashtable(urls, PopUpInfo.Get(PopUpType.AudioVideoScenarioSmart).HouseBaseSubPath);
            AddPositionsToHashtable(urls, PopUpInfo.Get(PopUpType.WebUI).HouseBaseSubPath);
            AddPositionsToHashtable(urls, PopUpInfo.Get(PopUpType.UiMultiMediaSmart).HouseBaseSubPath);
            AddPositionsToHashtable(urls, PopUpInfo.Get(PopUpType.TasterPew).HouseBaseSubPath);
            AddPositionsToHashtable(urls, PopUpInfo.Get(PopUpType.DeviceMediaCenterScenarioSmart).HouseBaseSubPath);
            AddPositionsToHashtable(urls, PopUpInfo.Get(PopUpType.WebcamIpCameraSmart).HouseBaseSubPath);
            AddPositionsToHashtable(urls, PopUpInfo.Get(PopUpType.UiSmart).HouseBaseSubPath);
            AddPositionsToHashtable(urls, PopUpInfo.Get(PopUpType.DevX1Online).HouseBaseSubPath);
            AddPositionsToHashtable(urls, PopUpInfo.Get(PopUpType.TasterBasic5).HouseBaseSubPath);
            AddPositionsToHashtable(urls, PopUpInfo.Get(PopUpType.DevX3Online).HouseBaseSubPath);
            Session["MapObjectsSubPaths"] = urls;
        }
    }

    /// <summary>
    /// Lists the subfolders of the type's folder under the HouseBase root and groups one line per
    /// folder under the key sub-path plus "/" plus its map header floor, trimmed and lower-cased. A
    /// folder with no map header lands under the sub-path followed by "/".
    /// </summary>
    void AddPositionsToHashtable(Hashtable urls, string popUpsubPath)
    {
        InterfacesAndClasses.HouseBaseAccess.CheckAndMake(Visi2Helper.HouseBasePath + popUpsubPath, true);
        string[] friendNames = Directory.GetDirectories(Visi2Helper.HouseBasePath + popUpsubPath);
        foreach (string friendName in friendNames)
        {
            HouseBaseAccess hba = new HouseBaseAccess(friendName);

            String floor = hba.ReadText("webvisiadmin.tslp2_mapheader", String.Empty);
            Point p = hba.ReadPosXY();
            String path = hba.ReadText("webvisiadmin.drawable", String.Empty);

            string hfloor = popUpsubPath + @"/" + floor.Trim().ToLower();
            List<string> l;
            if (urls.ContainsKey(hfloor))
            {
                l = (List<string>)urls[hfloor];
            }
            else
            {
                l = new List<string>();
                urls[hfloor] = l;
            }
            // The line format here must match the split in ShowAndSetSymbolHusk: the folder path,
            // x, y, then the drawable, which becomes the tooltip.
            string urlLine = friendName + ";" + p.X + ";" + p.Y + ";" + path;
            l.Add(urlLine);
        }
    }
}
