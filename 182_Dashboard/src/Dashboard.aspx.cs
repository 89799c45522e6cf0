/*
 * Serves the dashboard page and the script calls behind it. Page_Load fills the title, status
 * text, symbol strip, sun and weather blocks and the widget list from one HBDashboard held in the
 * Dashboard property, so InitMeteo can only run after that property is set. The static WebMethods
 * refresh those same parts without a postback: they return plain or pipe-separated strings, or
 * "hide". LoadType and LoadCreatePage render a FormlessPage into an HTML string for the add-widget
 * popup. The other methods change stored dashboard items and favourites, reading their arguments
 * as keys of a JSON object passed in data.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using HouseBaseData;
using System.Web.Profile;
using HouseBaseData.Log;
using System.IO;
using System.Web.Services;
using Newtonsoft.Json.Linq;
using HouseBaseData.Controls;
using HouseBaseData.Controls.Status;
using System.Drawing;
using HouseBaseData.Enum;
using HouseBaseData.Sensors;
using HouseBaseData.Actors;
using HouseBaseData.Controls.AlarmZones;
using System.Web.UI.HtmlControls;
using ScriptRunner;
using HouseBaseData.Helper;
using Resources;
using WidgetType = HouseBaseData.Controls.HBDashboard.WidgetType;
using DashboardSymbol = HouseBaseData.Controls.HBDashboard.DashboardSymbol;

public partial class Panels_Computer_Dashboard_Dashboard : Visi2PageBase
{
    #region Methods
    /// <summary>
    /// Runs on every request, postbacks included, because there is no IsPostBack check. Controls
    /// are rebuilt each time, and the widget controls are added dynamically.
    /// </summary>
    protected void Page_Load(object sender, EventArgs e)
    {

        // A null, empty or whitespace owner setting falls back to the fixed default title.
        string ownerSetting = new HBRoot().Owner;
        Title.Text = (!string.IsNullOrWhiteSpace(ownerSetting) ? ownerSetting : "altaVio Automation Server");
        // Kept in the property so InitMeteo and the option checks at the end read this same
        // instance; the symbol loop below builds its own HBDashboard(false).
        Dashboard = new HBDashboard(true);

        //Order matters!

        //Check if user has editing rights (more an UX thing than a backend security measure)
        if (!SecurityHelper.HasRight(TopLevelCategories.Dashboard, UserRightCategory.Edit))
        {
            // With Visible set to false, neither button is written to the rendered HTML at all.
            cfgBtn.Visible = false;
            addNewWidgetBtn.Visible = false;
        }

        //House Symbol
        string AttendStatusDesc = new HBStatus(HBStatus.FindStatusByName("Anwesenheitsstatus")).GetProcChoiceLocalized();
        // MainStatus holds a status name. When it equals the attendance status name (current
        // culture, case-insensitive), the description loaded above is reused; otherwise that named
        // status is looked up and its localized choice shown.
        string MainStatus = Dashboard.MainStatus;
        if (MainStatus.Equals("Anwesenheitsstatus", StringComparison.CurrentCultureIgnoreCase))
        {
            MainStatusLabel.Text = AttendStatusDesc;
        }
        else
        {
            MainStatusLabel.Text = HBStatus.FindStatusByName(MainStatus).GetProcChoiceLocalized();
        }

      

        //Symbols
        foreach (DashboardSymbol item in new HBDashboard(false).GetDashboardSymbols().OrderByDescending(o => o.Index != 0).ThenBy(o => o.Index))
        {
            // Symbols are sorted with every nonzero Index first, in ascending order, and Index 0
            // last, because OrderByDescending puts true before false. For example, indexes 0, 2, 1
            // come out as 1, 2, 0. Each VisibilityPrg is evaluated as a script, and only symbols
            // whose script gives true are drawn.
            if (ScriptRunnerWrapper.EvalBool(item.VisibilityPrg))
            {
                // Symbol becomes an extra CSS class, and the Color script's result becomes the
                // inline colour. This is the same markup UpdateSymbols returns.
                BotHouse.Controls.Add(new LiteralControl("<div class='mr-3 font-22 " + item.Symbol + "' style='color:" + ScriptRunnerWrapper.Eval(item.Color) + "'></div>"));
            }
        }

        //Weather
        InitMeteo();

        //Widgets
        foreach (var item in Dashboard.GetDashboardItems().Where(o => o.Type != WidgetType.MostUsed && o.Type != WidgetType.Dashboard && o.Type != WidgetType.Favorite).OrderBy(o => o.Index == 0).ThenBy(o => o.Index).ThenBy(o => o.Description))
        {
            // Items of type MostUsed, Dashboard and Favorite never become widgets here. Sorting
            // uses OrderBy(Index == 0), so nonzero indexes come first, then ascending Index, then
            // Description. For example, (0,"A"), (3,"B"), (1,"C") gives C, B, A. Each item gets
            // its own DashboardWidget user control, loaded at runtime.
            Panels_Computer_Dashboard_DashboardWidget widget = (Panels_Computer_Dashboard_DashboardWidget)(this.LoadControl("DashboardWidget.ascx"));
            widget.Type = item.Type;
            widget.Widget = item;
            // Type and Widget are assigned before the control joins the placeholder, so they are
            // already set when it goes through its own lifecycle.
            PlaceHolderWidgets.Controls.Add(widget);
        }

        //Additional Options
        if (Dashboard.ReadBooleanText("removeHouse", false))
        {
            // "removeHouse" counts as false when not stored. Setting Visible to false leaves the
            // element out of the output.
            centerHouse.Attributes["style"] += ";display:none !important;";
            centerHouse.Visible = false;
        }

        // TopPanel is hidden only through its style, so it is still rendered into the page.
        if (Dashboard.ReadBooleanText("removeTop", false))
        {
            TopPanel.Attributes["style"] += ";display:none !important;";
        }

    }

    /// <summary>
    /// Appends display:none to the style of each block that is switched off, keeping any existing
    /// style because of the leading semicolon. It then fills the sunrise, sunset and sun angle
    /// labels, but only when at least one sun block is shown.
    /// </summary>
    public void InitMeteo()
    {
        //SunAngle
        bool SunInfoAvailable = false;

        // Only hides the weather block; this method fills in no weather values.
        if (!Dashboard.ShowMeteo)
        {
            meteoDiv.Attributes["style"] += ";display:none";
        }

        if (!Dashboard.ShowSunInfo)
        {
            SunRiseDiv.Attributes["style"] += ";display:none !important;";
            SunSetDiv.Attributes["style"] += ";display:none !important;";
        }
        else
        {
            SunInfoAvailable = true;
        }

        if (!Dashboard.ShowSunAngle)
        {
            SunAngle.Attributes["style"] += ";display:none !important;";
        }
        else
        {
            SunInfoAvailable = true;
        }


        // When both sun flags are off, nothing is computed and the labels keep their markup
        // values.
        if (!SunInfoAvailable)
        {
            return;
        }

        //Sunrise and Sunset
        float longitude = new HBRoot().PosLongitudeAsFloat;
        float latitude = new HBRoot().PosLatitudeAsFloat;

        // Key is used as sunrise and Value as sunset. The coordinates read above are not passed to
        // this call.
        KeyValuePair<DateTime, DateTime> timeSpan = HBTimeSwitchSun.GetSunRiseSetTimes(null);

        // "HH:mm" is a 24-hour clock with leading zeros, for example 06:05 or 18:40.
        SunRiseTime.Text = timeSpan.Key.ToString("HH:mm");
        SunSetTime.Text = timeSpan.Value.ToString("HH:mm");

        // float.MinValue is treated as "no coordinate stored", and a fixed fallback pair is used
        // instead; this only affects the angle below.
        if (longitude == float.MinValue) longitude = 7.447447f;
        if (latitude == float.MinValue) latitude = 46.947975f;

        // The angle for the current local time is rounded half away from zero, for example 23.5
        // gives 24, shown as "24°", and -3.5 gives "-4°". The "##" format prints nothing for zero,
        // so an angle that rounds to 0 shows as "°" alone.
        string sunAngle = Math.Round(HouseBaseData.Helper.SunHelper.SunPosition.CalculateSunAngle(DateTime.Now, latitude, longitude), MidpointRounding.AwayFromZero).ToString("##") + "°";

        CurrentSunAngle.Text = sunAngle;
    }

    #endregion

    #region WebMethod
    /// <summary>
    /// Returns the concatenated markup for every visible symbol, in the same order and format as
    /// Page_Load. It returns an empty string when no symbol exists or none is visible.
    /// </summary>
    [WebMethod(EnableSession = true)]
    public static string UpdateSymbols()
    {
        string systemSmybols = "";

        //Symbols
        List<DashboardSymbol> symbols = new HBDashboard(false).GetDashboardSymbols();

        // With an empty list, the loop is skipped and "" is returned.
        if (symbols.Any())
        {
            foreach (DashboardSymbol item in symbols.OrderByDescending(o => o.Index != 0).ThenBy(o => o.Index))
            {
                if (ScriptRunnerWrapper.EvalBool(item.VisibilityPrg))
                {
                    systemSmybols += "<div class='mr-3 font-22 " + item.Symbol + "' style='color:" + ScriptRunnerWrapper.Eval(item.Color) + "'></div>";
                }
            }
        }

        return systemSmybols;
    }

    /// <summary>
    /// Returns "description|state". The first part comes from the dashboard's MainStatus and the
    /// second from the attendance status.
    /// </summary>
    [WebMethod(EnableSession = true)]
    public static string UpdateStatus()
    {
        //house status
        HBDashboard dashboard = new HBDashboard(false);
        // Uses the raw ProcChoice, not the localized one, so the lower-cased stored value decides
        // the keyword. For example, "ImBett" gives "bed". Any unlisted value leaves the state part
        // empty, as in "Text|".
        string mainStatus = HBStatus.FindStatusByName("Anwesenheitsstatus").ProcChoice;
        // Despite its name, this holds the status name from the dashboard, whose localized choice
        // becomes the description part.
        string houseAttendSyboldCSS = dashboard.MainStatus;
        string globalAttendSimState = "";
        switch (mainStatus.ToLower())
        {
            case "ausserhaus":
                globalAttendSimState = "away";
                break;
            case "zuhause":
                globalAttendSimState = "home";
                break;
            case "imbett":
                globalAttendSimState = "bed";
                break;
            case "ferien":
                globalAttendSimState = "travel";
                break;
        }

        string houseStatusDesc = "";

        HBStatus status = HBStatus.FindStatusByName(houseAttendSyboldCSS);
        // If that status does not exist, the description stays empty, for example "|home".
        if (status.Exists())
        {
            houseStatusDesc = status.GetProcChoiceLocalized();
        }
        return houseStatusDesc + "|" + globalAttendSimState;
    }

    /// <summary>
    /// Returns "hide" when both sun flags are off. Otherwise it returns "rise|set|angle", with
    /// "hide" in place of whichever part is switched off. For example, sun info on and angle off
    /// gives "06:12|20:45|hide".
    /// </summary>
    [WebMethod(EnableSession = true)]
    public static string UpdateSun()
    {
        //Sun Info
        HBDashboard dashboard = new HBDashboard(false);
        bool ShowSunInfo = dashboard.ShowSunInfo;
        bool ShowSunAngle = dashboard.ShowSunAngle;
        if (!ShowSunInfo && !ShowSunAngle)
        {
            return "hide";
        }
        //Sunrise and Sunset
        float longitude = new HBRoot().PosLongitudeAsFloat;
        float latitude = new HBRoot().PosLatitudeAsFloat;

        // Both times are formatted even when ShowSunInfo is false; the flags only decide what goes
        // into the result.
        KeyValuePair<DateTime, DateTime> timeSpan = HBTimeSwitchSun.GetSunRiseSetTimes(null);
        string SunRise = timeSpan.Key.ToString("HH:mm");
        string SunSet = timeSpan.Value.ToString("HH:mm");
        if (longitude == float.MinValue) longitude = 7.447447f;
        if (latitude == float.MinValue) latitude = 46.947975f;

        // Same rounding and "##" formatting as InitMeteo, so a zero angle also becomes "°".
        string sunAngle = Math.Round(HouseBaseData.Helper.SunHelper.SunPosition.CalculateSunAngle(DateTime.Now, latitude, longitude), MidpointRounding.AwayFromZero).ToString("##") + "°";

        //time
        string result = "";
        // Sunrise and sunset are shown or hidden together, so both slots hold "hide" when sun info
        // is off.
        if (ShowSunInfo)
        {
            result = SunRise + "|" + SunSet;
        }
        else
        {
            result = "hide" + "|" + "hide";
        }
        result += "|";
        if (ShowSunAngle)
        {
            result += sunAngle;
        }
        else
        {
            result += "hide";
        }

        return result;
    }

    /// <summary>
    /// Returns "hide" when weather is off. Otherwise it returns "weather|details|overview": the
    /// first part is the evaluated weather script, and the other two list the configured entries as
    /// semicolon-separated value strings with icon markup.
    /// </summary>
    [WebMethod(EnableSession = true)]
    public static string UpdateMeteo()
    {
        //Meteo
        string metoInfo = "";
        string metoInfoOverview = "";
        HBDashboard dashboard = new HBDashboard(false);
        if (!dashboard.ShowMeteo)
        {
            return "hide";
        }
        // OverviewWeather is a script whose result is lower-cased and trimmed, for use on the
        // client side.
        string weatherDesc = ScriptRunnerWrapper.EvalString(dashboard.OverviewWeather).ToLower().Trim();
        bool showNames = dashboard.OverviewMeteoShowNames;
        string overviewMeteo = dashboard.OverviewMeteo;
        if (!string.IsNullOrWhiteSpace(overviewMeteo))
        {
            // OverviewMeteo is a semicolon-separated list of entry names. Empty entries such as
            // those from ";;" are dropped, and names with no existing meteo entry are skipped
            // silently.
            string[] names = overviewMeteo.Split(new string[] { ";" }, StringSplitOptions.RemoveEmptyEntries);
            foreach (var name in names)
            {
                var meteo = HBMeteo.FindByEntryName(name);
                if (meteo != null && meteo.Exists())
                {
                    string smartIconType = meteo.SmartIconType;
                    string smartIcon = "";
                    // SmartIconType values that start with "tmi-" are used as the icon class
                    // directly. The listed keywords map to fixed classes, compared
                    // case-sensitively. Any other value gets no icon div.
                    if (smartIconType.StartsWith("tmi-"))
                    {
                        smartIcon = smartIconType;
                    }
                    else if (smartIconType.Equals("temperature"))
                    {
                        smartIcon = "wi wi-thermometer";
                    }
                    else if (smartIconType.Equals("brightness"))
                    {
                        smartIcon = "wi wi-day-sunny";
                    }
                    else if (smartIconType.Equals("wind"))
                    {
                        smartIcon = "wi wi-strong-wind";
                    }
                    else if (smartIconType.Equals("measurement"))
                    {
                        smartIcon = "tmi-measurements";
                    }
                    else if (smartIconType.Equals("humidity"))
                    {
                        smartIcon = "wi wi-humidity";
                    }

                    // Each details entry is "[name ]value unit[icon];", with the localized name
                    // only when showNames is set. "{0:0.##}" keeps at most two decimals using the
                    // current culture, for example 21.456 gives "21.46" and 20 gives "20".
                    metoInfo += (showNames ? meteo.LocalizedDisplayName + " " : "") +
                        String.Format("{0:0.##}", meteo.ActValue) + " " +
                        meteo.Unit + ( !string.IsNullOrWhiteSpace(smartIcon) ? "<div class='" + smartIcon + " font-14 text-white ml-1 meteoSymbol'></div>" : "") + ";";

                    // The overview entry never carries the name, and it keeps its trailing
                    // semicolon.
                    metoInfoOverview += String.Format("{0:0.##}", meteo.ActValue) + " " +
                        meteo.Unit + (!string.IsNullOrWhiteSpace(smartIcon) ? "<div class='" + smartIcon + " font-14 text-white meteoSymbol ml-1'></div>" : "") + ";";
                }
            }
        }
        // Only the details part loses its final ";". With two entries you get details "20 °C;5
        // m/s" but overview "20 °C;5 m/s;".
        if (metoInfo.Length > 1)
        {
            metoInfo = metoInfo.Substring(0, metoInfo.Length - 1);
        }

        return weatherDesc + "|" + metoInfo + "|" + metoInfoOverview;
    }

    /// <summary>
    /// Renders, as HTML, a button for every node of the requested type that is not yet on the
    /// dashboard. The attendance simulation gets its create form directly instead. Any exception
    /// outside the render step is logged and answered with "[Err]".
    /// </summary>
    [WebMethod(EnableSession = true)]
    public static string LoadType(object data)
    {
        try
        {
            //load page which is put into the widget as a whole
            JToken jData = JObject.Parse(data.ToString());
            // data must be a JSON object with a "type" key. A missing key yields null, and the
            // ToString call below then throws into the catch.
            JToken type = jData["type"];

            string tp = type.ToString();
            using (FormlessPage page = new FormlessPage())
            {
                switch (tp.ToLower())
                {
                    case "meteo":
                        // The Generate* methods add their buttons straight onto page.Controls, so
                        // the count check below sees them.
                        GenerateMeteoPanel(page);
                        break;
                    case "scene":
                        GenerateScenePanel(page);
                        break;
                    case "attendsim":
                        // Only one attendance simulation widget may exist. Without one, the create
                        // form is rendered at once, and the script shows the slider 15 ms after
                        // the DOM is ready.
                        if (!(new HBDashboard(false).HasAttendSim))
                        {
                            page.Controls.Add(GenerateCreatePanel(page, new HBAttendSim(), tp.ToLower()));
                            page.Controls.Add(new LiteralControl("<script type=\"text/javascript\">$(function() {setTimeout(function(){showSlider('visibilitySlider');},15);});</script>"));
                            
                        }
                        else
                        {
                            page.Controls.Add(new LiteralControl("<span>" + Resource.DASHBOARD_MSG_ATTENDSIM_ALREADY_ADDED + "</span>"));
                        }
                        break;
                    case "relais":
                        GenerateRelaisPanel(page);
                        break;
                    case "shutter":
                        GenerateShutterPanel(page);
                        break;
                    case "director":
                        GenerateDirectorPanel(page);
                        break;
                    case "dimmer":
                        GenerateDimmerPanel(page);
                        break;
                    case "audio":
                        GenerateAudioPanel(page);
                        break;
                    case "alarm":
                        GenerateAlarmPanel(page);
                        break;
                    case "memo":
                        GenerateMemoPanel(page);
                        break;
                    default:
                        break;
                }

                // An empty page means an unknown type, or that every node of the type is already
                // placed, so the "nothing to add" message is shown.
                if (page.Controls.Count == 0)
                {
                    page.Controls.Add(new LiteralControl("<span>" + Resource.DASHBOARD_MSG_NO_ADDITIONAL_ELEMENTS_TO_ADD + "</span>"));
                }

                using (StringWriter writer = new StringWriter())
                {
                    
                    try
                    {
                        // Server.Execute runs the code-built page through the request pipeline
                        // into writer. A failure is swallowed, and whatever had been written
                        // before it, possibly nothing, is returned.
                        HttpContext.Current.Server.Execute(page, writer, false);
                    }
                    catch (Exception ex)
                    {
                        string ignore = ex.Message;
                        ignore = ignore ?? "";
                    }
                    return writer.ToString();
                }
            }

            
        }
        catch (Exception ex)
        {
            DebugLogger.LogVisi("[Err] In LoadType -> " + ex.Message + " (" + (ex.InnerException != null ? ex.InnerException.Message : "") + ")");
        }

        return "[Err]";
    }

    /// <summary>
    /// Renders the create form for one node, named by the "type" and "entryName" keys. With no
    /// outer try here, bad JSON or a missing key throws to the caller. The director and alarm cases
    /// also throw when no EntryName matches exactly, since First has no match and Equals is
    /// case-sensitive. An unknown type renders only the slider script.
    /// </summary>
    [WebMethod(EnableSession = true)]
    public static string LoadCreatePage(object data)
    {
        JToken jData = JObject.Parse(data.ToString());
        JToken type = jData["type"];
        JToken entryName = jData["entryName"];

        string tp = type.ToString();
        string name = entryName.ToString();
        using (FormlessPage page = new FormlessPage())
        {
            Panel contentArea = new Panel();
            
            switch (tp.ToLower())
            {
                case "meteo":
                    page.Controls.Add(GenerateCreatePanel(page, HBMeteo.FindByEntryName(name), tp.ToLower()));
                    break;
                case "scene":
                    page.Controls.Add(GenerateCreatePanel(page, HBScene.FindByName(name), tp.ToLower()));
                    break;
                case "attendsim":
                    page.Controls.Add(GenerateCreatePanel(page, new HBAttendSim(), tp.ToLower()));
                    break;
                case "relais":
                    page.Controls.Add(GenerateCreatePanel(page, HBRelais.FindByName(name), tp.ToLower()));
                    break;
                case "shutter":
                    page.Controls.Add(GenerateCreatePanel(page, HBShutter.FindByName(name), tp.ToLower()));
                    break;
                case "director":
                    page.Controls.Add(GenerateCreatePanel(page, HBDirector.FindAll().First(o => o.EntryName.Equals(name)), tp.ToLower()));
                    break;
                case "dimmer":
                    page.Controls.Add(GenerateCreatePanel(page, HBDimmer.FindByName(name), tp.ToLower()));
                    break;
                case "audio":
                    page.Controls.Add(GenerateCreatePanel(page, HBMediaTube.Get(name), tp.ToLower()));
                    break;
                case "alarm":
                    page.Controls.Add(GenerateCreatePanel(page, HBAlarmZone.FindAll(false).First(o => o.EntryName.Equals(name)), tp.ToLower()));
                    break;
                case "memo":
                    // Memo entries are not HBNode objects, so their name goes through the string
                    // overload instead.
                    page.Controls.Add(GenerateCreatePanel(page, name, tp.ToLower()));
                    break;
                default:
                    break;
            }

            using (StringWriter writer = new StringWriter())
            {
                // Added after the form so the slider script comes last in the output for every
                // type, unknown ones included.
                page.Controls.Add(new LiteralControl("<script type=\"text/javascript\">$(function() {setTimeout(function(){showSlider('visibilitySlider');},15);});</script>"));
                try
                {
                    HttpContext.Current.Server.Execute(page, writer, false);
                }
                catch (Exception ex)
                {
                    string ignore = ex.Message;
                    ignore = ignore ?? "";
                }
                return writer.ToString();
            }
        }

        
        
    }

    /// <summary>
    /// Deletes one widget by type and optional entry name, which defaults to "". Enum.Parse sits
    /// outside the try, so an unknown type throws to the caller. Only failures in the delete itself
    /// return "[Err]".
    /// </summary>
    [WebMethod(EnableSession = true)]
    public static string DeleteWidget(object data)
    {

        JToken jData = JObject.Parse(data.ToString());
        JToken type = jData["type"];
        JToken entryName = jData["entryName"];

        // The delete button names its type lower-cased ("relais"); the widget's folder bears the type's own name
        // ("Relais_..."), which a case-sensitive file system needs.
        string tp = ((WidgetType)Enum.Parse(typeof(WidgetType), type.ToString(), true)).ToString("G");
        string name = "";
        if (entryName != null)
        {
            name = entryName.ToString();
        }

        try
        {
            new HBDashboard(false).DeleteDasboardItem(tp, name);

            return "Success";
        }
        catch (Exception ex)
        {
            string ignore = ex.Message;
            ignore = ignore ?? "";
        }

        return "[Err]";
    }

    /// <summary>
    /// Needs the "type", "Name", "Prio", "Description" and "DisplaySetting" keys. A missing key
    /// throws at its ToString, outside the try. A non-numeric Prio or DisplaySetting, or an unknown
    /// type, fails inside the try and returns "[Err]".
    /// </summary>
    [WebMethod(EnableSession = true)]
    public static string CreateType(object data)
    {

        JToken jData = JObject.Parse(data.ToString());
        JToken type = jData["type"];
        JToken name = jData["Name"];
        JToken prio = jData["Prio"];
        JToken desc = jData["Description"];
        JToken displaySet = jData["DisplaySetting"];

        string tp = type.ToString();
        string nm = name.ToString();
        string ds = desc.ToString();
        string pr = prio.ToString();
        string di = displaySet.ToString();

        try
        {

            HBDashboard dashboard = new HBDashboard(false);

            HBDashboard.DashboardItem itm;

            switch (tp.ToLower())
            {
                case "attendsim":

                    itm = new HBDashboard.DashboardItem
                    {
                        Type = (WidgetType)Enum.Parse(typeof(WidgetType), tp, true),
                        Description = ds,
                        NodeName = "",// only one attendSim widget is allowed, so no name is needed
                        Index = int.Parse(pr),
                        ShowVisibility = int.Parse(di)
                    };
                    break;
                default:

                    itm = new HBDashboard.DashboardItem
                    {
                        Type = (WidgetType)Enum.Parse(typeof(WidgetType), tp, true),
                        Description = ds,
                        NodeName = nm,
                        Index = int.Parse(pr),
                        ShowVisibility = int.Parse(di)
                    };
                    break;
            }

            // The item is persisted through the dashboard object. Both branches differ only in
            // NodeName.
            dashboard.AddDashboardItem(itm, false);

            return "Success";

        }
        catch (Exception ex)
        {
            string ignore = ex.Message;
            ignore = ignore ?? "";
        }

        return "[Err]";
    }

    /// <summary>
    /// With "index" absent or blank, only Description is set, from "Desc" or "" when that is
    /// absent. With "index" present, only Index changes, and only if it parses; for example, "3"
    /// sets Index to 3, while "x" changes nothing. The method always returns "ok".
    /// </summary>
    [WebMethod(EnableSession = true)]
    public static string UpdateFavorite(object data)
    {
        JToken jData = JObject.Parse(data.ToString());
        JToken type = jData["type"];
        JToken name = jData["name"];
        JToken prop = jData["Desc"];
        JToken index = jData["index"];

        string tp = type.ToString();
        string nm = name.ToString();
        string pr = "";
        if (prop != null)
        {
            pr = prop.ToString();
        }
        string ind = "";
        if (index != null)
        {
            ind = index.ToString();
        }

        HBFavorites fav = HBFavorites.Find(tp, nm);

        if (string.IsNullOrWhiteSpace(ind))
        {
            fav.Description = pr;
        }

        int indInt;
        if (!string.IsNullOrWhiteSpace(ind) && int.TryParse(ind, out indInt))
        {
            fav.Index = indInt;
        }

        return "ok";

    }

    /// <summary>
    /// int.Parse throws on a missing, non-numeric or out-of-range "value", and the exception
    /// reaches the caller.
    /// </summary>
    [WebMethod(EnableSession = true)]
    public static string SetMostUsedValue(object data)
    {
        JToken jData = JObject.Parse(data.ToString());
        JToken value = jData["value"];

        string val = value.ToString();

        new HBFavorites().MostUsedAmmount = int.Parse(val);

        return "ok";
    }

    /// <summary>
    /// A "main" type adds a Dashboard-type item when isCreate is "true" and deletes it for any
    /// other value. For any other type, "false" deletes the favourite and any other value adds it.
    /// So isCreate "yes" deletes under "main" but adds elsewhere.
    /// </summary>
    [WebMethod(EnableSession = true)]
    public static string CreateRemoveMenuItem(object data)
    {
        JToken jData = JObject.Parse(data.ToString());
        JToken type = jData["type"];
        JToken name = jData["name"];
        JToken isCreate = jData["isCreate"];

        string tp = type.ToString();
        string nm = name.ToString();
        string isCr = isCreate.ToString();

        if (tp.Equals("main", StringComparison.CurrentCultureIgnoreCase))
        {
            HBDashboard dashboard = new HBDashboard(false);
            if (isCr.Equals("true", StringComparison.CurrentCultureIgnoreCase))
            {
                dashboard.AddDashboardItem(new HBDashboard.DashboardItem { NodeName = nm, Type = WidgetType.Dashboard }, false);
            }
            else
            {
                dashboard.DeleteDasboardItem(tp, nm);
            }
        }
        else if (isCr.Equals("false", StringComparison.CurrentCultureIgnoreCase))
        {
            HBFavorites fav = HBFavorites.Find(tp, nm);
            fav.Delete();
        }
        else {
            // tp must name a TopLevelCategories member, matched case-insensitively. Otherwise
            // Enum.Parse throws to the caller.
            HBFavorites.Favorite nFav = new HBFavorites.Favorite { Type = (TopLevelCategories)Enum.Parse(typeof(TopLevelCategories), tp, true), NodeName = nm };
            HBFavorites.AddNewFavorite(nFav);
        }
        return "ok";
    }

    [WebMethod(EnableSession = true)]
    public static string SetMostVisted(object data)
    {
        JToken jData = JObject.Parse(data.ToString());
        JToken entry = jData["entry"];

        string ent = entry.ToString();

        // The entry arrives URL-encoded and is stored decoded, for example "%2FPanels%2Fx.aspx"
        // becomes "/Panels/x.aspx".
        HBFavorites.AddPageToMostUsed(HttpUtility.UrlDecode(ent));

        return "ok";
    }

    #endregion

    #region "fields"
    /// <summary>
    /// Null until Page_Load sets it. The static web methods never use it and build their own
    /// HBDashboard.
    /// </summary>
    public HBDashboard Dashboard { get; set; }
    #endregion
    #region "Helper"

    /// <summary>
    /// A page created in code so that controls can be rendered to a string through Server.Execute,
    /// without any .aspx form around them.
    /// </summary>
    public class FormlessPage : Visi2PageBase
    {
        public FormlessPage()
        {
            // Mono resolves a control's "~/" address (the slider's script) from its page's path, which a page made in code lacks.
            AppRelativeVirtualPath = "~/Panels/Computer/Dashboard/Dashboard.aspx";
        }

        /// <summary>
        /// Left empty so that controls which normally demand a server-side form render without one.
        /// The base Page method throws in that case.
        /// </summary>
        public override void VerifyRenderingInServerForm(Control control)
        {
        }
    }

    #region Generators
    /// <summary>
    /// Loads the create form for one node. The session language, for example "de-CH", sets the page
    /// UICulture to its two-letter code, "de", before the control is loaded so its resources follow
    /// the user's language. Node and Type must be set before Setup runs.
    /// </summary>
    public static Panels_Computer_Dashboard_DashboardWidgetPopupCreate GenerateCreatePanel(Page page, HBNode node, String type)
    {
        //Necessary for session awareness
        if (HttpContext.Current.Session != null && HttpContext.Current.Session["Visi2_Language"] != null)
        {
            var currentCulture = new System.Globalization.CultureInfo(HttpContext.Current.Session["Visi2_Language"].ToString());
            page.UICulture = currentCulture.TwoLetterISOLanguageName;
        }

        Panels_Computer_Dashboard_DashboardWidgetPopupCreate myControl = (Panels_Computer_Dashboard_DashboardWidgetPopupCreate)page.LoadControl("/Visi2/Panels/Computer/Dashboard/DashboardWidgetPopupCreate.ascx");
        myControl.Node = node;
        myControl.Type = type;
        myControl.Setup();
        return myControl;
    }

    /// <summary>
    /// Same as the node overload, but it passes a bare name for entries that are not HBNode
    /// objects, such as memos.
    /// </summary>
    public static Panels_Computer_Dashboard_DashboardWidgetPopupCreate GenerateCreatePanel(Page page, string nameIfNoNode, String type)
    {
        //Necessary for session awareness
        if (HttpContext.Current.Session != null && HttpContext.Current.Session["Visi2_Language"] != null)
        {
            var currentCulture = new System.Globalization.CultureInfo(HttpContext.Current.Session["Visi2_Language"].ToString());
            page.UICulture = currentCulture.TwoLetterISOLanguageName;
        }

        Panels_Computer_Dashboard_DashboardWidgetPopupCreate myControl = (Panels_Computer_Dashboard_DashboardWidgetPopupCreate)page.LoadControl("/Visi2/Panels/Computer/Dashboard/DashboardWidgetPopupCreate.ascx");
        myControl.NameIfNoNode = nameIfNoNode;
        myControl.Type = type;
        myControl.Setup();
        return myControl;
    }

    /// <summary>
    /// Shows a button for every meteo entry whose EntryName matches no existing Meteo item's
    /// NodeName, ignoring case. The buttons are added to page, not to the returned panel.
    /// </summary>
    public static Panel GenerateMeteoPanel(Page page)
    {
        Panel contentArea = new Panel();

        HBDashboard dashboard = new HBDashboard(false);
        List<HBDashboard.DashboardItem> meteoAdded = dashboard.GetDashboardItemsOfType(WidgetType.Meteo).ToList();
        foreach (var meteo in HBMeteo.FindAll().Where(o => !meteoAdded.Any(added => added.NodeName.Equals(o.EntryName, StringComparison.CurrentCultureIgnoreCase))))
        {
            page.Controls.Add(GenerateClientButton(page, meteo, icon: "tmi-hot"));
        }
        return contentArea;
    }


    /// <summary>
    /// Same filtering as the meteo list, applied to relays against existing Relais items.
    /// </summary>
    public static Panel GenerateRelaisPanel(Page page)
    {
        Panel contentArea = new Panel();
        HBDashboard dashboard = new HBDashboard(false);
        List<HBDashboard.DashboardItem> relaisAdded = dashboard.GetDashboardItemsOfType(WidgetType.Relais).ToList();
        foreach (var relais in HBRelais.FindAll().Where(o => !relaisAdded.Any(added => added.NodeName.Equals(o.EntryName, StringComparison.CurrentCultureIgnoreCase))))
        {
            page.Controls.Add(GenerateClientButton(page, relais, icon: "tmi-lightblup"));
        }
        return contentArea;
    }

    /// <summary>
    /// Same filtering, applied to scenes against existing Scene items.
    /// </summary>
    public static Panel GenerateScenePanel(Page page)
    {
        Panel contentArea = new Panel();
        HBDashboard dashboard = new HBDashboard(false);
        List<HBDashboard.DashboardItem> sceneAdded = dashboard.GetDashboardItemsOfType(WidgetType.Scene).ToList();
        foreach (var scene in HBScene.FindAll().Where(o => !sceneAdded.Any(added => added.NodeName.Equals(o.EntryName, StringComparison.CurrentCultureIgnoreCase))))
        {
            page.Controls.Add(GenerateClientButton(page, scene, icon: "tmi-scene"));
        }
        return contentArea;
    }

    /// <summary>
    /// Same filtering, applied to shutters against existing Shutter items.
    /// </summary>
    public static Panel GenerateShutterPanel(Page page)
    {
        Panel contentArea = new Panel();
        HBDashboard dashboard = new HBDashboard(false);
        List<HBDashboard.DashboardItem> shutterAdded = dashboard.GetDashboardItemsOfType(WidgetType.Shutter).ToList();
        foreach (var shutter in HBShutter.FindAll().Where(o => !shutterAdded.Any(added => added.NodeName.Equals(o.EntryName, StringComparison.CurrentCultureIgnoreCase))))
        {
            page.Controls.Add(GenerateClientButton(page, shutter, icon: "tmi-shutter-1"));
        }
        return contentArea;
    }

    /// <summary>
    /// Same filtering, applied to directors against existing Director items.
    /// </summary>
    public static Panel GenerateDirectorPanel(Page page)
    {
        Panel contentArea = new Panel();
        HBDashboard dashboard = new HBDashboard(false);
        List<HBDashboard.DashboardItem> directorAdded = dashboard.GetDashboardItemsOfType(WidgetType.Director).ToList();
        foreach (var director in HBDirector.FindAll().Where(o => !directorAdded.Any(added => added.NodeName.Equals(o.EntryName, StringComparison.CurrentCultureIgnoreCase))))
        {
            page.Controls.Add(GenerateClientButton(page, director, icon: "tmi-heating"));
        }
        return contentArea;
    }

    /// <summary>
    /// Same filtering, applied to dimmers against existing Dimmer items.
    /// </summary>
    public static Panel GenerateDimmerPanel(Page page)
    {
        Panel contentArea = new Panel();
        HBDashboard dashboard = new HBDashboard(false);
        List<HBDashboard.DashboardItem> dimmerAdded = dashboard.GetDashboardItemsOfType(WidgetType.Dimmer).ToList();
        foreach (var dimmer in HBDimmer.FindAll().Where(o => !dimmerAdded.Any(added => added.NodeName.Equals(o.EntryName, StringComparison.CurrentCultureIgnoreCase))))
        {
            page.Controls.Add(GenerateClientButton(page, dimmer, icon: "tmi-lightbulp-half"));
        }
        return contentArea;
    }

    /// <summary>
    /// Same filtering, applied to media entries against existing Audio items.
    /// </summary>
    public static Panel GenerateAudioPanel(Page page)
    {
        Panel contentArea = new Panel();
        HBDashboard dashboard = new HBDashboard(false);
        List<HBDashboard.DashboardItem> audioAdded = dashboard.GetDashboardItemsOfType(WidgetType.Audio).ToList();
        foreach (var audio in HBMediaTube.FindAll().Where(o => !audioAdded.Any(added => added.NodeName.Equals(o.EntryName, StringComparison.CurrentCultureIgnoreCase))))
        {
            page.Controls.Add(GenerateClientButton(page, audio, icon: "tmi-music"));
        }
        return contentArea;
    }

    /// <summary>
    /// Same filtering, applied to the zones returned by FindAll(false) against existing Alarm
    /// items.
    /// </summary>
    public static Panel GenerateAlarmPanel(Page page)
    {
        Panel contentArea = new Panel();
        HBDashboard dashboard = new HBDashboard(false);
        List<HBDashboard.DashboardItem> alarmAdded = dashboard.GetDashboardItemsOfType(WidgetType.Alarm).ToList();
        foreach (var alarm in HBAlarmZone.FindAll(false)
            .Where(o => !alarmAdded.Any(added => added.NodeName.Equals(o.EntryName, StringComparison.CurrentCultureIgnoreCase))))
        {
            page.Controls.Add(GenerateClientButton(page, alarm, icon: "tmi-alert"));
        }
        return contentArea;
    }

    /// <summary>
    /// Memos are matched by Name rather than EntryName, against Memory items. The button is built
    /// inline with the same layout as GenerateClientButton, using the memo name as both the text
    /// and the entryName attribute.
    /// </summary>
    public static Panel GenerateMemoPanel(Page page)
    {
        Panel contentArea = new Panel();
        HBDashboard dashboard = new HBDashboard(false);
        List<HBDashboard.DashboardItem> memoAdded = dashboard.GetDashboardItemsOfType(WidgetType.Memory).ToList();
        foreach (var alarm in HBMemo.FindAll().Where(o => !memoAdded.Any(added => added.NodeName.Equals(o.Name, StringComparison.CurrentCultureIgnoreCase))))
        {
            Panel pan = new Panel();
            pan.Width = Unit.Pixel(300);
            pan.Attributes["style"] = "";
            pan.CssClass = "mr-3";
            UserControls_BootstrapButton btn = (UserControls_BootstrapButton)page.LoadControl("~/UserControls/BootstrapButton.ascx");
            btn.Height = "100";
            btn.Text = alarm.Name;
            btn.SetAttribute("entryName", alarm.Name);
            btn.Icon = "tmi-paperclip";
            btn.IconY = "10";
            btn.IconSize = "24";
            btn.TextY = "50";
            btn.ClientClick = "LoadPopupCreatePage($(this))";
            pan.Controls.Add(btn);
            page.Controls.Add(pan);
        }
        return contentArea;
    }

    /// <summary>
    /// Wraps one button in a 300 px panel and returns it for the caller to add. The entryName
    /// attribute carries node.EntryName, the same key that LoadCreatePage reads, and the click
    /// hands the button to LoadPopupCreatePage.
    /// </summary>
    public static Panel GenerateClientButton(Page page, HBNode node, string icon)
    {
        Panel pan = new Panel();
        pan.Width = Unit.Pixel(300);
        pan.Attributes["style"] = "";
        pan.CssClass = "mr-3";
        UserControls_BootstrapButton btn = (UserControls_BootstrapButton)page.LoadControl("~/UserControls/BootstrapButton.ascx");
        btn.Height = "100";
        btn.Text = node.LocalizedDisplayName;
        btn.SetAttribute("entryName", node.EntryName);
        btn.Icon = icon;
        btn.IconY = "10";
        btn.IconSize = "24";
        btn.TextY = "50";
        btn.ClientClick = "LoadPopupCreatePage($(this))";
        pan.Controls.Add(btn);
        return pan;
    }

    #endregion

    #endregion

   
}
