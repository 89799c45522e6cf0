/*
 * Builds an energy-flow view of solar, grid, battery and home power for a page that can hide its
 * title and config areas in a mobile view. Page_Load creates the HBEnergyFlow settings object on
 * every request, but fills the page only on the first load. LoadData must run first: it reads a
 * week of averaged history and the current value for each configured meteo entry, then derives the
 * per-path series. The Init methods then read those shared fields to choose CSS class names and
 * formatted value texts. GetGraphValues turns each series into graph bar heights.
 */
using System;
using System.Web.UI.HtmlControls;


using System.Collections.Generic;
using System.Linq;
using System.Web.UI.WebControls;

public partial class Panels_Computer_Assistants_Energy_EnergyFlow : Visi2PageBase
{
    /// <summary>
    /// On a postback none of the Init methods run, so every Value, Class and Graph property keeps
    /// its default for that request.
    /// </summary>
    protected void Page_Load(object sender, EventArgs e)
    {
        // Mobile Ansicht ist abweicht vom Standard? Buttons etc ausblenden
        string mobileView = Request.Params["MobileView"];
        bool boolMobileView;

        // The hide flags change only when MobileView parses as a boolean; a missing or malformed
        // value leaves both areas at their markup defaults.
        if (!string.IsNullOrEmpty(mobileView) && bool.TryParse(mobileView, out boolMobileView))
        {
            DivShowTitle.Visible = !boolMobileView;
            DivShowConfig.Visible = !boolMobileView;
        }

        // EnergyFlow-Objekt erzeugen
        EnergyFlow = HouseBaseData.Controls.HBEnergyFlow.Create(Visi2Helper.HouseBasePath);

        // Seite wird neu geladen, nicht nur neu angezeigt
        if (!Page.IsPostBack)
        {
            InitIcons();
            // LoadData has to run before the other Init methods, because they read the
            // MeteoActValue fields, the units and the Graph lists it fills.
            LoadData();            
            InitSol();
            InitHome();
            InitNet();
            InitBat();
            InitBatLevel();
            InitSol2Bat();
            InitSol2Net();
            InitSol2Home();
            InitNet2Home();
            InitBat2Net();
            InitBat2Home();
        }
    }

    /// <summary>
    /// Set anew on each request in Page_Load; it supplies the meteo entry names, the scale maximum
    /// and the simulation switch and values.
    /// </summary>
    private HouseBaseData.Controls.HBEnergyFlow EnergyFlow { get; set; }


    #region Metoe-Data

    /// <summary>
    /// Units and current values stay empty or 0 when a meteo entry is not configured or not found,
    /// and the Init methods then treat that entry as off.
    /// </summary>
    private string MeteoUnitSol = string.Empty;
    private string MeteoUnitNet = string.Empty;
    private string MeteoUnitHome = string.Empty;
    private string MeteoUnitBat = string.Empty;
    private string MeteoUnitBatLevel = string.Empty;

    /// <summary>
    /// Each list holds one week of history values, padded with zeros to at least 12 entries so the
    /// index loops in LoadData stay in range.
    /// </summary>
    List<double> MeteoValuesSol;
    List<double> MeteoValuesNet;
    List<double> MeteoValuesBat;
    List<double> MeteoValuesBatLevel;

    double MeteoActValueSol;
    double MeteoActValueNet;
    double MeteoActValueHome;
    double MeteoActValueBat;
    double MeteoActValueBatLevel;

    #endregion Metoe-Data



    #region UI-Elements

    /// <summary>
    /// CSS class names and display texts computed by the Init methods; the Graph lists hold bar
    /// heights already formatted as strings.
    /// </summary>
    public string ClassIconSolar { get; set; }
    public string ClassIconNet { get; set; }
    public string ClassIconHome { get; set; }
    public string ClassIconBat { get; set; }

    public string ValueSol { get; set; }
    public string ValueHome { get; set; }
    public string ValueNet { get; set; }
    public string ValueBat { get; set; }
    public string ValueBatLevel { get; set; }

    public string ValueSol2Bat { get; set; }
    public string ValueSol2Net { get; set; }
    public string ValueSol2Home { get; set; }
    public string ValueNet2Home { get; set; }
    public string ValueBat2Net { get; set; }
    public string ValueBat2Home { get; set; }

    public string ClassValueSol { get; set; }
    public string ClassValueHome { get; set; }
    public string ClassValueNet { get; set; }
    public string ClassValueBat { get; set; }
    public string ClassValueBatLevel { get; set; }

    public string ClassValueSol2Bat { get; set; }
    public string ClassValueSol2Net { get; set; }
    public string ClassValueSol2Home { get; set; }
    public string ClassValueNet2Home { get; set; }
    public string ClassValueBat2Net { get; set; }
    public string ClassValueBat2Home { get; set; }

    public string ClassArrowSol2Bat { get; set; }
    public string ClassArrowSol2Net { get; set; }
    public string ClassArrowSol2Home { get; set; }
    public string ClassArrowNet2Home { get; set; }
    public string ClassArrowBat2Net { get; set; }
    public string ClassArrowNet2Bat { get; set; }
    public string ClassArrowBat2Home { get; set; }

    public string ClassPathSol2Bat { get; set; }
    public string ClassPathSol2Net { get; set; }
    public string ClassPathSol2Home { get; set; }
    public string ClassPathNet2Home { get; set; }
    public string ClassPathBat2Net { get; set; }
    public string ClassPathBat2Home { get; set; }

    public List<string> GraphSol { get; set; }
    public List<string> GraphHome { get; set; }
    public List<string> GraphNet { get; set; }
    public List<string> GraphBat { get; set; }
    public List<string> GraphBatLevel { get; set; }

    public List<string> GraphSol2Bat { get; set; }
    public List<string> GraphSol2Net { get; set; }
    public List<string> GraphSol2Home { get; set; }
    public List<string> GraphNet2Home { get; set; }
    public List<string> GraphBat2Net { get; set; }
    public List<string> GraphBat2Home { get; set; }

    public string ClassGraphSol { get; set; }
    public string ClassGraphHome { get; set; }
    public string ClassGraphNet { get; set; }
    public string ClassGraphBat { get; set; }
    public string ClassGraphBatLevel { get; set; }

    public string ClassGraphSol2Bat { get; set; }
    public string ClassGraphSol2Net { get; set; }
    public string ClassGraphSol2Home { get; set; }
    public string ClassGraphNet2Home { get; set; }
    public string ClassGraphBat2Net { get; set; }
    public string ClassGraphBat2Home { get; set; }

    #endregion UI-Elements


    #region Initialisieren

    private void InitIcons()
    {
        // An icon is switched on only when an entry name is configured, even if that entry cannot
        // be found later; the home icon is always on.
        ClassIconSolar = string.IsNullOrEmpty(EnergyFlow.MeteoSol) ? "Icons_Off" : "Icons_On";
        ClassIconNet = string.IsNullOrEmpty(EnergyFlow.MeteoNet) ? "Icons_Off" : "Icons_On";
        ClassIconBat = string.IsNullOrEmpty(EnergyFlow.MeteoBat) ? "Icon_Draw_Off" : "Icon_Draw_On";
        ClassIconHome = "Icons_On";
    }

    /// <summary>
    /// Werte in den Meteos-History-Avros-Ordner lesen
    /// </summary>
    private void LoadData()
    {
        //Max-Watt

        float max = EnergyFlow.MaxForScale;
        // A shared scale maps MaxForScale to a bar height of 15, e.g. MaxForScale 5 gives 3. If
        // MaxForScale is 0, max stays 0 and GetGraphValues scales each series to its own largest
        // magnitude instead.
        if (max != 0)
        {
            max = 15.0f / max;
        }

        // Solar
        string hbMeteoEntry = EnergyFlow.MeteoSol;
        MeteoValuesSol = new List<double>(12);

        if (!string.IsNullOrEmpty(hbMeteoEntry))
        {
            HouseBaseData.Sensors.HBMeteo hBMeteo = HouseBaseData.Sensors.HBMeteo.FindByEntryName(hbMeteoEntry);
            if (hBMeteo != null)
            {
                MeteoValuesSol.AddRange(GetMeteoHistoryData(hBMeteo.HistoryDataAvro));

                // In simulation mode the history still comes from the sensor, but the current
                // value is replaced by the configured simulated value.
                if (EnergyFlow.UseMeteoSimMode)
                {
                    MeteoActValueSol = EnergyFlow.MeteoSolSimValue;
                }
                else
                {
                    MeteoActValueSol = hBMeteo.ActValue;
                }

                MeteoUnitSol = hBMeteo.Unit;
            }
        }

        // Pads a short or missing history with zeros up to 12 points; a longer history is kept at
        // its full length.
        for (int i = MeteoValuesSol.Count; i < 12; i++)
        {
            MeteoValuesSol.Add(0);
        }

        GraphSol = new List<string>(12);
        GraphSol.AddRange(GetGraphValues(MeteoValuesSol, max));

        // Net
        hbMeteoEntry = EnergyFlow.MeteoNet;
        MeteoValuesNet = new List<double>(12);

        if (!string.IsNullOrEmpty(hbMeteoEntry))
        {
            HouseBaseData.Sensors.HBMeteo hBMeteo = HouseBaseData.Sensors.HBMeteo.FindByEntryName(hbMeteoEntry);
            if (hBMeteo != null)
            {
                MeteoValuesNet.AddRange(GetMeteoHistoryData(hBMeteo.HistoryDataAvro));

                if (EnergyFlow.UseMeteoSimMode)
                {
                    MeteoActValueNet = EnergyFlow.MeteoNetSimValue;
                }
                else
                {
                    MeteoActValueNet = hBMeteo.ActValue;
                }

                MeteoUnitNet = hBMeteo.Unit;
            }
        }

        for (int i = MeteoValuesNet.Count; i < 12; i++)
        {
            MeteoValuesNet.Add(0);
        }

        GraphNet = new List<string>(12);
        GraphNet.AddRange(GetGraphValues(MeteoValuesNet, max));

        GraphNet2Home = new List<string>(12);
        // Net values are signed. The positive part is drawn as grid-to-home, and the negated
        // negative part as solar-to-grid. For example, -1.5 gives Net2Home 0 and Sol2Net 1.5.
        GraphNet2Home.AddRange(GetGraphValues(MeteoValuesNet.Select(d => Math.Max(d, 0)).ToList(), max));

        GraphSol2Net = new List<string>(12);
        GraphSol2Net.AddRange(GetGraphValues(MeteoValuesNet.Select(d => -Math.Min(d, 0)).ToList(), max));

        // Bat
        hbMeteoEntry = EnergyFlow.MeteoBat;
        MeteoValuesBat = new List<double>(12);

        if (!string.IsNullOrEmpty(hbMeteoEntry))
        {
            HouseBaseData.Sensors.HBMeteo hBMeteo = HouseBaseData.Sensors.HBMeteo.FindByEntryName(hbMeteoEntry);
            if (hBMeteo != null)
            {
                MeteoValuesBat.AddRange(GetMeteoHistoryData(hBMeteo.HistoryDataAvro));
                if (EnergyFlow.UseMeteoSimMode)
                {
                    MeteoActValueBat = EnergyFlow.MeteoBatSimValue;
                }
                else
                {
                    MeteoActValueBat = hBMeteo.ActValue;
                }

                MeteoUnitBat = hBMeteo.Unit;
            }
        }

        for (int i = MeteoValuesBat.Count; i < 12; i++)
        {
            MeteoValuesBat.Add(0);
        }

        // BatLevel
        hbMeteoEntry = EnergyFlow.MeteoBatLevel;
        // No unit is taken from the battery level entry, so MeteoUnitBatLevel keeps its empty
        // initial value.
        MeteoValuesBatLevel = new List<double>(12);

        if (!string.IsNullOrEmpty(hbMeteoEntry))
        {
            HouseBaseData.Sensors.HBMeteo hBMeteo = HouseBaseData.Sensors.HBMeteo.FindByEntryName(hbMeteoEntry);
            if (hBMeteo != null)
            {
                MeteoValuesBatLevel.AddRange(GetMeteoHistoryData(hBMeteo.HistoryDataAvro));
                if (EnergyFlow.UseMeteoSimMode)
                {
                    MeteoActValueBatLevel = EnergyFlow.MeteoBatLevelSimValue;
                }
                else
                {
                    MeteoActValueBatLevel = hBMeteo.ActValue;
                }
            }
        }

        for (int i = MeteoValuesBatLevel.Count; i < 12; i++)
        {
            MeteoValuesBatLevel.Add(0);
        }

        GraphBatLevel = new List<string>(12);
        // Battery level uses a fixed scale of 0.15 rather than max, so a level of 80 becomes a bar
        // of floor(12.0) = 12.
        GraphBatLevel.AddRange(GetGraphValues(MeteoValuesBatLevel, 0.15));

        GraphBat = new List<string>(12);
        GraphBat.AddRange(GetGraphValues(MeteoValuesBat, max));

        GraphBat2Home = new List<string>(12);
        // Battery values split the same way as net: a positive value means the battery feeds the
        // home, and a negative one means solar charges the battery.
        GraphBat2Home.AddRange(GetGraphValues(MeteoValuesBat.Select(d => Math.Max(d, 0)).ToList(), max));

        GraphSol2Bat = new List<string>(12);
        GraphSol2Bat.AddRange(GetGraphValues(MeteoValuesBat.Select(d => -Math.Min(d, 0)).ToList(), max));

        // Home
        List<double> valuesHome = new List<double>(12);
        for (int i = 0; i < 12; i++)
        {
            // Solar power minus what goes into the battery and to the grid. For example, solar 5,
            // battery -1 and net -2 gives 2 for Sol2Home. The result can go negative when charging
            // and export exceed solar.
            valuesHome.Add(MeteoValuesSol[i] + Math.Min(MeteoValuesBat[i], 0) + Math.Min(MeteoValuesNet[i], 0));
        }
        GraphSol2Home = new List<string>(12);
        GraphSol2Home.AddRange(GetGraphValues(valuesHome, max));

        valuesHome = new List<double>(12);
        for (int i = 0; i < 12; i++)
        {
            // Adding the positive battery and net parts back makes this equal to solar + battery +
            // net. For example, solar 5, battery 1 and net -2 gives 4.
            valuesHome.Add(MeteoValuesSol[i] + Math.Min(MeteoValuesBat[i], 0) + Math.Min(MeteoValuesNet[i], 0) + Math.Max(MeteoValuesBat[i], 0) + Math.Max(MeteoValuesNet[i], 0));
        }
        GraphHome = new List<string>(12);
        GraphHome.AddRange(GetGraphValues(valuesHome, max));

        MeteoActValueHome = MeteoActValueSol + Math.Min(MeteoActValueBat, 0) + Math.Min(MeteoActValueNet, 0) + Math.Max(MeteoActValueBat, 0) + Math.Max(MeteoActValueNet, 0);
        // The home unit is fixed to kW rather than taken from a sensor, so it is only right when
        // the other entries report kW.
        MeteoUnitHome = "kW";

        // Bat2Net wird immer ausgebelendet, da Systembedingt nicht funktioniert
        GraphBat2Net = new List<string>(12);
        for (int i = 0; i < 12; i++)
        {
            GraphBat2Net.Add("0");
        }
    }

    private void InitSol()
    {
        string hbMeteoEntry = EnergyFlow.MeteoSol;
        // With no entry configured, ValueSol keeps its default, while a configured but unknown
        // entry sets it to an empty string; both cases switch text and graph off.
        if (string.IsNullOrEmpty(hbMeteoEntry))
        {
            ClassValueSol = "Value_Text_Off";
            ClassGraphSol = "Graph_Off";
            return;
        }

        // The entry is looked up again here, so a sensor that LoadData did not find is also
        // reported off here.
        HouseBaseData.Sensors.HBMeteo hBMeteo = HouseBaseData.Sensors.HBMeteo.FindByEntryName(hbMeteoEntry);
        if (hBMeteo == null)
        {
            ValueSol = "";
            ClassValueSol = "Value_Text_Off";
            ClassGraphSol = "Graph_Off";
            return;
        }

        // The value uses two decimals and the current culture, e.g. 3.456 with unit kW gives "3.46
        // kW".
        ValueSol = string.Format("{0:F2} {1}", MeteoActValueSol, MeteoUnitSol);
        ClassValueSol = "Value_Text_On";
        ClassGraphSol = "Graph_On";
    }

    private void InitHome()
    {
        // Only an exact zero hides the home text; the home graph stays on in both branches.
        if (MeteoActValueHome == 0)
        {
            ValueHome = "";
            ClassValueHome = "Value_Text_Off";
            ClassGraphHome = "Graph_On";
            return;
        }

        ValueHome = string.Format("{0:F2} {1}", MeteoActValueHome, MeteoUnitHome);
        ClassValueHome = "Value_Text_On";
        ClassGraphHome = "Graph_On";
    }

    private void InitNet()
    {
        string hbMeteoEntry = EnergyFlow.MeteoNet;
        if (string.IsNullOrEmpty(hbMeteoEntry))
        {
            ClassValueNet = "Value_Text_Off";
            ClassGraphNet = "Graph_Off";
            return;
        }

        HouseBaseData.Sensors.HBMeteo hBMeteo = HouseBaseData.Sensors.HBMeteo.FindByEntryName(hbMeteoEntry);
        if (hBMeteo == null)
        {
            ValueNet = "";
            ClassValueNet = "Value_Text_Off";
            ClassGraphNet = "Graph_Off";
            return;
        }
        ValueNet = string.Format("{0:F2} {1}", MeteoActValueNet, MeteoUnitNet);
        ClassValueNet = "Value_Text_On";
        ClassGraphNet = "Graph_On";
    }

    private void InitBat()
    {
        string hbMeteoEntry = EnergyFlow.MeteoBat;
        if (string.IsNullOrEmpty(hbMeteoEntry))
        {
            ClassValueBat = "Value_Text_Off";
            ClassGraphBat = "Graph_Off";
            return;
        }

        HouseBaseData.Sensors.HBMeteo hBMeteo = HouseBaseData.Sensors.HBMeteo.FindByEntryName(hbMeteoEntry);
        if (hBMeteo == null)
        {
            ValueBat = "";
            ClassValueBat = "Value_Text_Off";
            ClassGraphBat = "Graph_Off";
            return;
        }

        ValueBat = string.Format("{0:F2} {1}", MeteoActValueBat, MeteoUnitBat);
        ClassValueBat = "Value_Text_On";
        ClassGraphBat = "Graph_On";
    }

    private void InitBatLevel()
    {
        string hbMeteoEntry = EnergyFlow.MeteoBatLevel;
        if (string.IsNullOrEmpty(hbMeteoEntry))
        {
            ClassValueBatLevel = "Value_Text_Off";
            ClassGraphBatLevel = "Graph_Off";
            return;
        }

        HouseBaseData.Sensors.HBMeteo hBMeteo = HouseBaseData.Sensors.HBMeteo.FindByEntryName(hbMeteoEntry);
        if (hBMeteo == null)
        {
            ValueBatLevel = "";
            ClassValueBatLevel = "Value_Text_Off";
            ClassGraphBatLevel = "Graph_Off";
            return;
        }

        ValueBatLevel = string.Format("{0:F2} {1}", MeteoActValueBatLevel, MeteoUnitBatLevel);
        ClassValueBatLevel = "Value_Text_On";
        ClassGraphBatLevel = "Graph_On";
    }

    private void InitSol2Bat()
    {
        ClassArrowSol2Bat = "Arrow_Off";
        ClassPathSol2Bat = "Path_Off";
        ClassValueSol2Bat = "Value_Text_Off";
        ClassGraphSol2Bat = "Graph_Off";

        // The path and graph light up if any history bar is non-zero, while the arrow and value
        // text need a current flow above 0.001. A past flow can therefore show a path with no
        // arrow. The Graph lists always hold at least 12 entries, so Max never runs on an empty
        // sequence.
        if (GraphSol2Bat.Select(s => double.Parse(s)).Max() != 0)
        {
            ClassPathSol2Bat = "Path_On";
            ClassGraphSol2Bat = "Graph_On";
        }



        // The negated negative part of the battery value, e.g. a battery value of -0.8 gives 0.8
        // flowing from solar into the battery.
        double value = -Math.Min(MeteoActValueBat, 0);
        if (Math.Abs(value) > 0.001)
        {
            ClassPathSol2Bat = "Path_On";
            ClassArrowSol2Bat = "Arrow_On";

            string unit = MeteoUnitBat;
            ValueSol2Bat = string.Format("{0:F2} {1}", value, unit);
            ClassValueSol2Bat = "Value_Text_On";
        }
    }

    private void InitSol2Net()
    {

        ClassArrowSol2Net = "Arrow_Off";
        ClassPathSol2Net = "Path_Off";
        ClassValueSol2Net = "Value_Text_Off";
        ClassGraphSol2Net = "Graph_Off";

        // The bars are parsed back from the strings GetGraphValues formatted, so the parse uses
        // the same current culture as the format.
        if (GraphSol2Net.Select(s => double.Parse(s)).Max() != 0)
        {
            ClassPathSol2Net = "Path_On";
            ClassGraphSol2Net = "Graph_On";
        }
        // Export to the grid is the negated negative net value; a net value of 0 or more leaves
        // the arrow and text off.
        double value = -Math.Min(MeteoActValueNet, 0);
        if (Math.Abs(value) > 0.001)
        {
            ClassPathSol2Net = "Path_On";
            ClassArrowSol2Net = "Arrow_On";

            string unit = MeteoUnitNet;
            ValueSol2Net = string.Format("{0:F2} {1}", value, unit);
            ClassValueSol2Net = "Value_Text_On";
        }
    }

    private void InitSol2Home()
    {

        ClassArrowSol2Home = "Arrow_Off";
        ClassPathSol2Home = "Path_Off";
        ClassValueSol2Home = "Value_Text_Off";
        ClassGraphSol2Home = "Graph_Off";

        if (GraphSol2Home.Select(s => double.Parse(s)).Max() != 0)
        {
            ClassPathSol2Home = "Path_On";
            ClassGraphSol2Home = "Graph_On";
        }

        // This uses the same formula as the Sol2Home history series. Because the threshold
        // compares the absolute value, a negative result is also shown, e.g. solar 1 and battery
        // -2 gives "-1.00".
        double value = MeteoActValueSol + Math.Min(MeteoActValueBat, 0) + Math.Min(MeteoActValueNet, 0);
        if (Math.Abs(value) > 0.001)
        {
            ClassPathSol2Home = "Path_On";
            ClassArrowSol2Home = "Arrow_On";

            string unit = MeteoUnitSol;
            ValueSol2Home = string.Format("{0:F2} {1}", value, unit);
            ClassValueSol2Home = "Value_Text_On";
        }
    }

    private void InitNet2Home()
    {

        ClassArrowNet2Home = "Arrow_Off";
        ClassPathNet2Home = "Path_Off";
        ClassValueNet2Home = "Value_Text_Off";
        ClassGraphNet2Home = "Graph_Off";

        if (GraphNet2Home.Select(s => double.Parse(s)).Max() != 0)
        {
            ClassPathNet2Home = "Path_On";
            ClassGraphNet2Home = "Graph_On";
        }
        // Only grid import counts, so a net value of -2 gives 0 here, and the arrow stays off.
        double value = Math.Max(MeteoActValueNet, 0);
        if (Math.Abs(value) > 0.001)
        {
            ClassPathNet2Home = "Path_On";
            ClassArrowNet2Home = "Arrow_On";

            string unit = MeteoUnitNet;
            ValueNet2Home = string.Format("{0:F2} {1}", value, unit);
            ClassValueNet2Home = "Value_Text_On";
        }
    }

    private void InitBat2Net()
    {

        // Every class for the battery and grid path is set to off without any check, which matches
        // the all-zero GraphBat2Net series from LoadData. The Net2Bat arrow is switched off here
        // too.
        ClassArrowBat2Net = "Arrow_Off";
        ClassArrowNet2Bat = "Arrow_Off";
        ClassPathBat2Net = "Path_Off";
        ClassValueBat2Net = "Value_Text_Off";
        ClassGraphBat2Net = "Graph_Off";
    }

    private void InitBat2Home()
    {

        ClassArrowBat2Home = "Arrow_Off";
        ClassPathBat2Home = "Path_Off";
        ClassValueBat2Home = "Value_Text_Off";
        ClassGraphBat2Home = "Graph_Off";

        if (GraphBat2Home.Select(s => double.Parse(s)).Max() != 0)
        {
            ClassPathBat2Home = "Path_On";
            ClassGraphBat2Home = "Graph_On";
        }
        // Only battery discharge counts toward home; a charging (negative) battery value leaves
        // this arrow off.
        double value = Math.Max(MeteoActValueBat, 0);
        if (Math.Abs(value) > 0.001)
        {
            ClassPathBat2Home = "Path_On";
            ClassArrowBat2Home = "Arrow_On";

            string unit = MeteoUnitBat;
            ValueBat2Home = string.Format("{0:F2} {1}", value, unit);
            ClassValueBat2Home = "Value_Text_On";
        }
    }

    /// <summary>
    /// Liest die Werte aus dem History-Avro der Meteo-Klasse aus
    /// </summary>
    private List<double> GetMeteoHistoryData(HouseBaseData.Sensors.Meteo.HBMeteoHistoryAvro historyAvro)
    {
        // Aktuelle Woche mit avg
        List<List<double>> valuesWeek = historyAvro.GetTimeSeries(DateTime.Now, "avg", HouseBaseData.Sensors.Meteo.HBMeteoHistoryAvro.DataTimeSpan.DsWeek);

        //kW
        List<double> values = valuesWeek.Select(l => l[1]).ToList();

        return values;
    }

    /// <summary>
    /// Wandelt eine Liste von kW- bzw. V-Angaben in eine Liste für die entsprechende Grafik um
    /// </summary>
    private List<string> GetGraphValues(List<double> meteoValues, double scale = 0)
    {
        // A scale of 0 means auto-scale: the largest magnitude maps to 15. For example, [2, -6]
        // gives a scale of 2.5 and bars 5 and -15. An all-zero series leaves the scale at 0, so
        // every bar becomes 0. Max and Min throw on an empty list, which the padding in LoadData
        // prevents.
        if (scale == 0)
        {
            if (meteoValues.Max() != 0 || meteoValues.Min() != 0)
            {
                scale = 15.0 / Math.Max(Math.Abs(meteoValues.Max()), Math.Abs(meteoValues.Min()));
            }
        }

        // Math.Floor rounds toward negative infinity, so -2.3 becomes -3. The "N" format adds two
        // decimals and the current culture's group separator.
        return meteoValues.Select(d => string.Format("{0:N}", Math.Floor(d * scale))).ToList();
    }
    #endregion Initialisieren

    protected void ConfigureEnergyFlow_OnClick(object sender, EventArgs e)
    {
        // BackAds carries the page to return to after configuration. Response.Redirect ends the
        // current request here.
        Response.Redirect("ConfigEnergyFlow.aspx?BackAds=EnergyFlow.aspx");
    }
}
