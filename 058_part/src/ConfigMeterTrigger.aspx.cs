/*
 * Builds the meter trigger configuration page from SPARQL queries sent through RestClient. On the
 * first request Page_Load hides the master's MainUpdatePanel, calls UpdateContent and fills the
 * min/max text boxes from GetMinMaxConfigMeterTriggers. CreateConfigMeterTriggers turns each
 * trigger row into a MeterTrigger control, builds its time pattern with ParseCompoundOption and
 * fetches its metric list with one more query per row. The four ConfigMeteo* methods place those
 * controls into placeholders on the master page. ShowAggregateData and ConfigPublicData both
 * rebuild PlaceHolderShowMeteoData, choosing label text by the TIME entry of the config pattern.
 */
using HouseBaseData;

using System;
using System.Collections.Generic;
using System.Reflection;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;

using Label = System.Web.UI.WebControls.Label;

/// <summary>
/// Manage the meter trigger configuration
/// </summary> 
public partial class Panels_Computer_Assistants_Metering_ConfigMeterTrigger : System.Web.UI.Page
{
    
    #region GLOBAL VARIABLES
    
    //Trigger just controll
    private String selectedPanelID = "0";
    /// <summary>
    /// Together with selectedPanelID, this is compared against each trigger's ID in
    /// CreateConfigMeterTriggers, and a trigger starts active when either one equals its ID.
    /// </summary>
    private String selectedOptTime = "0";
    private String selectedPopUp = "0";
        
    //To compare the changes
    private MeterTriggerConfig configObtainedMinMax = null;

    #endregion


    #region EVENTS

    //-----------------------------------------
    protected void Page_Load(object sender, EventArgs e)
    {
        // Replaced further down on the first load; on a postback it stays this empty instance.
        configObtainedMinMax = new MeterTriggerConfig();

        if (!IsPostBack)
        {
            // The lookup goes through the master page, so the master must contain a control with
            // this ID or the call throws.
            this.Page.Master.FindControl("MainUpdatePanel").Visible = false;

            UpdateContent();

            // Runs on the first load only; the text boxes are filled from the stored values, and
            // postbacks keep their posted text.
            double minValue, maxValue;
            configObtainedMinMax = GetMinMaxConfigMeterTriggers();

            // Null means the min/max query returned no rows; the boxes then keep their text.
            if (configObtainedMinMax != null)
            {
                minValue = configObtainedMinMax.MinValue;
                maxValue = configObtainedMinMax.MaxValue;

                TextBoxSetMin.Text = minValue.ToString();
                TextBoxSetMax.Text = maxValue.ToString();
            }
        }
    }
    
    #endregion  
   
    //-----------------------------------------
    private TimePattern ParseCompoundOption(string compoundOption)
    {
        // These are the fixed widths of the three segments: characters 0–11, 12–14 and 15–38,
        // which is 39 in all.
        int totalY = 12, totalW = 3, totalD = 24;
        int totalPosiciones = totalY + totalW + totalD; // 12 col Y, 3 col W, 24 col D

        // Longer input is cut to 39 characters, and shorter input is kept whole and padded by the
        // loop below.
        string data = compoundOption.Substring(0, Math.Min(totalPosiciones, compoundOption.Length));
        
        //si la palaba que lo lleva perdio un caracter
        int deficit = totalPosiciones - data.Length;
        // This pads with '-' up to 39 characters; for example, a 30-character option gets 9
        // dashes, which later become 'X' like any other '-'.
        int contador = 0;
        while (contador < deficit) {
            data = data + "-";
            contador = contador + 1;
        }

        String year = "http://ontology.example/ontologyId/"; 
        // Each segment is appended to the base string after the same character mapping (R→3, I→1,
        // V→2, -→X), which gives one resource URI per segment.
        Resource resourceYear = new Resource(year + data.Substring(0, totalY).Replace('R', '3').Replace('I', '1')
                                            .Replace('V', '2').Replace('-', 'X'));

        // RestClient.DataResource resolves the URI and only the first returned resource is kept;
        // the day and hour segments go through the same call.
        resourceYear = RestClient.DataResource(MethodBase.GetCurrentMethod(), resourceYear, true, false, false)[0];

        //1,2,3,4,5 días de la semana
        Resource resourceDay = new Resource(year + data.Substring(totalY, totalW).Replace('R', '3').Replace('I', '1')
                                            .Replace('V', '2').Replace('-', 'X'));

        resourceDay = RestClient.DataResource(MethodBase.GetCurrentMethod(), resourceDay, true, false, false)[0];

        //horas del dia
        Resource resourceHour = new Resource(year + data.Substring(totalY + totalW, totalD).Replace('R', '3').Replace('I', '1')
                                            .Replace('V', '2').Replace('-', 'X'));

        resourceHour = RestClient.DataResource(MethodBase.GetCurrentMethod(), resourceHour, true, false, false)[0];

        // The arguments are passed in year, day, hour order.
        return new TimePattern(resourceYear, resourceDay, resourceHour);
    }

    //Get the min and max values for the meter triggers' config
    private MeterTriggerConfig GetMinMaxConfigMeterTriggers() 
    {
        // The defaults are a TIME pattern of "Time Pattern" and zero limits, so a row whose values
        // fail to parse still yields a 0/0 config.
        MeterTriggerConfig config = new MeterTriggerConfig();

        config.Pattern[TimePattern.ConfigType.TIME] = "Time Pattern";
        config.MinValue = 0;
        config.MaxValue = 0;

        List<ResourceResult> minMaxResults = RestClient.SPARQLResult(MethodBase.GetCurrentMethod(), SPARQLQueries.SPARQLQuery_METER_TRIGGER_MIN_MAX_CONFIGURATION());
        if (minMaxResults != null && minMaxResults.Count > 0)
        {
            double w;
            TimePattern t = null;
            // Only the first result row is read, and any later rows are ignored.
            ResourceResult r = minMaxResults[0];

            string minResult = r.Get("minValue");
            string maxResult = r.Get("maxValue");
            string compoundOption = r.Get("compoundResult");

            if (minResult != null)
            {
                // TryParse uses the current culture's number format, and a failure keeps the
                // default, so a minValue of "abc" leaves MinValue at 0.
                if (double.TryParse(minResult, out w))
                {
                    config.MinValue = w;
                }
            }

            if (maxResult != null)
            {
                if (double.TryParse(maxResult, out w))
                {
                    config.MaxValue = w;
                }
            }

            if (compoundOption != null)
            {
                t = ParseCompoundOption(compoundOption);
                if (t != null)
                {
                    // Clearing drops the TIME entry, so it is set again for the displays that
                    // switch on Pattern[TIME].
                    config.Pattern.Clear();
                    config.Pattern[TimePattern.ConfigType.TIME] = "Time Pattern";
                    // Only the first entry of each list is used, and a null or empty list leaves
                    // that key unset after the Clear above.
                    if (t.Y != null && t.Y.Count > 0)
                        config.Pattern[TimePattern.ConfigType.YEAR] = t.Y[0].Name;

                    if (t.D != null && t.D.Count > 0)
                        config.Pattern[TimePattern.ConfigType.DAY] = t.D[0].Name;

                    if (t.H != null && t.H.Count > 0)
                        config.Pattern[TimePattern.ConfigType.HOUR] = t.H[0].Name;
                }
            }  

            // This is returned even when every field failed to parse; null comes back only when
            // the query gives null or no rows.
            return config;
        }       

        return null;
    }

    
    //1 List MeteoTriggers
    private List<MeterTrigger> CreateConfigMeterTriggers(String type) 
    {
        List<MeterTrigger> meterTriggers = new List<MeterTrigger>();

        // The type is matched case-insensitively through ToLower, so "consumption" or any unknown
        // type keeps this default trigger query.
        String SPARQLQuery = SPARQLQueries.SPARQLQuery_METER_TRIGGERS();

        if (type.ToLower() == "production")
        {
            SPARQLQuery = SPARQLQueries.SPARQLQuery_METER_TRIGGERS_PRODUCTION();
        }

        if (type.ToLower() == "io_consumption")
        {
            SPARQLQuery = SPARQLQueries.SPARQLQuery_METER_TRIGGERS_IO_CONSUMPTION();
        }

        if (type.ToLower() == "io_production")
        {
            SPARQLQuery = SPARQLQueries.SPARQLQuery_METER_TRIGGERS_IO_PRODUCTION();
        }

        List<ResourceResult> meterTriggersResult = RestClient.SPARQLResult(MethodBase.GetCurrentMethod(), SPARQLQuery);

        // A null or empty result gives an empty list, which the ConfigMeteo* callers replace with
        // a "none defined" label.
        if (meterTriggersResult != null && meterTriggersResult.Count > 0)
        {
            foreach (ResourceResult res in meterTriggersResult)
            {
                String triggerURI = res.Get("trigger");
                String panelURI = res.Get("panelID");
                String panelComment = res.Get("panelComment");
                String optTime = res.Get("optTime");
                String name = res.Get("triggerName");
                String time = res.Get("time");
                String value = res.Get("value"); //minPct or maxPct
                String unit = res.Get("unit");
                String metric = res.Get("metric"); //aggrConsum or aggrProd
                String comment = res.Get("comment");
                String compoundOption = res.Get("compoundOption");

                //A trigger for all panels ("any panel" option)?
                if (panelComment == null) {
                    panelComment = "Any Panel";
                }

                // There is one metrics query per trigger row, keyed by the row's optTime and
                // metric, so N trigger rows issue N queries on top of the trigger query.
                String SPARQLMetricsQuery = SPARQLQueries.SPARQLQuery_METRICS_BY_OPTTIME(optTime, metric);  //Get metrics for URI provided.
                List<ResourceResult> queryMetricsResult = RestClient.SPARQLResult(MethodBase.GetCurrentMethod(), SPARQLMetricsQuery);

                // The plain time string is the fallback, and a compoundOption, when present,
                // replaces it with the pattern from ParseCompoundOption.
                TimePattern timePattern = new TimePattern(time);
                if (compoundOption != null)
                    timePattern = ParseCompoundOption(compoundOption);

                // Both arrays always start with a blank entry: with no metrics they are {""}, and
                // with two metrics they hold three items, the blank one first.
                string[] idsPArray = new string[] { "" }, namesPArray = new string[] { "" };

                if (queryMetricsResult != null && queryMetricsResult.Count > 0)
                {
                    List<String> idsP = new List<String> { "" };
                    List<String> namesP = new List<String> { "" };

                    foreach (ResourceResult res2 in queryMetricsResult)
                    {
                        String metricURI = res2.Get("metric");
                        String metricName = res2.Get("metricName");

                        // Rows without a metric URI are skipped in both lists at once, which keeps
                        // ids and names aligned by index.
                        if (metricURI != null)
                        {
                            idsP.Add(metricURI);
                            namesP.Add(metricName);
                        }
                    }

                    idsPArray = idsP.ToArray();
                    namesPArray = namesP.ToArray();
                }

                MeterTrigger meterTrigger = new MeterTrigger(triggerURI, name, timePattern, double.Parse(value), idsPArray, namesPArray);
                String isPercentage = "kW.h";
                // A unit containing "100" switches the label to "%"; otherwise it stays "kW.h",
                // and that value gates the aggregate lookup below.
                if (unit.Contains("100")) {
                    isPercentage = "%";
                }
                // Each piece from the query is HTML-encoded before being joined with <br/> tags,
                // so the result can be rendered as markup.
                meterTrigger.DisplayText = HttpUtility.HtmlEncode(name) + "<br/><br/>Panel : " + HttpUtility.HtmlEncode(panelComment) + "<br/> Metric : " + HttpUtility.HtmlEncode(metric) + "<br/>" + HttpUtility.HtmlEncode(value) + " " + HttpUtility.HtmlEncode(unit);
                meterTrigger.MetricPct = metric; //aggrConsum or aggrProd

                // This runs only when the unit lacks "100" and equals the percentage resource
                // string. MinPctVal and MaxPctVal then get the same ResolveAggregate result, and a
                // value that fails to parse resolves from 0.
                if (isPercentage == "kW.h" && unit == Resources.Resource.CONFIG_METEOTRIGGER_CONFIGURATION_PERCENTAGE)
                {
                    double petVal = 0;
                    double.TryParse(value, out petVal);
                    meterTrigger.MinPctVal = Capabilities.Cap.ResolveAggregate(meterTrigger.MetricPct, petVal);
                    meterTrigger.MaxPctVal = Capabilities.Cap.ResolveAggregate(meterTrigger.MetricPct, petVal);
                }

                

                meterTrigger.Description = comment;
                meterTrigger.TimePattern = timePattern;

                // Every trigger forwards its SelectionChange to the page's ExpandButton_OnClick
                // handler.
                meterTrigger.SelectionChange += new MeterTrigger.SelectionChangeHandler(ExpandButton_OnClick);
                meterTrigger.CompoundOption = compoundOption;

                // With both selected fields at "0", only a trigger whose ID is "0" starts active.
                meterTrigger.Active = selectedPanelID == meterTrigger.ID || selectedOptTime == meterTrigger.ID;

                meterTriggers.Add(meterTrigger);
            }
        }

        return meterTriggers;
    }

    /// <summary>
    /// This is a public entry to the private builder and accepts the same type values.
    /// </summary>
    public List<MeterTrigger> CreateGetConfigMeterTriggers(String type)
    {
        return CreateConfigMeterTriggers(type);
    }

    //compute max and min of the pannel for Min and Max
    //2 Show meteo
    public List<ResourceResult> ShowAggregateData(MeterTriggerConfig config)
    {
        string SPARQLProductionQuery = SPARQLQueries.SPARQLQuery_METER_Capability_CURRENT_PRODUCTION();
        string SPARQLConsumptionQuery = SPARQLQueries.SPARQLQuery_METER_Capability_CURRENT_CONSUMPTION();
        
        List<ResourceResult> productionResult = RestClient.SPARQLResult(MethodBase.GetCurrentMethod(), SPARQLProductionQuery);
        List<ResourceResult> consumptionResult = RestClient.SPARQLResult(MethodBase.GetCurrentMethod(), SPARQLConsumptionQuery);

        List<ResourceResult> meteoResult = new List<ResourceResult>();

        string minPro = "", maxPro = "", minCon = "", maxCon = "";
        double minProd = 0, maxProd = 0, minConsum = 0, maxConsum = 0;
        double aux1 = 0, aux2 = 0, aux3 = 0, aux4 = 0;

        if (productionResult != null && productionResult.Count > 0)
        {
            // Each row overwrites the previous values, so only the last row's min and max survive.
            foreach(ResourceResult r in productionResult)
            {
                minPro = r.Get("minProduction");
                maxPro = r.Get("maxProduction");
            }
        }

         if (consumptionResult != null && consumptionResult.Count > 0)
        {
            foreach(ResourceResult r in consumptionResult)
            {
                minCon = r.Get("minConsumption");
                maxCon = r.Get("maxConsumption");
            }
        }
        
        // A missing or unparsable value gives 0, and results are rounded to two decimals; for
        // example, "12.3456" becomes 12.35.
        double.TryParse(minPro, out aux1);
        minProd = Math.Round(aux1, 2);

        double.TryParse(maxPro, out aux2);
        maxProd = Math.Round(aux2, 2);

        double.TryParse(minCon, out aux3);
        minConsum = Math.Round(aux3, 2);

        double.TryParse(maxCon, out aux4);
        maxConsum = Math.Round(aux4, 2);

        // Each call to LoadControl yields a new instance, and each label then gets a fixed ID and
        // the page's skin.
        Label labelMinProd = (Label) LoadControl("~/UserControls/Config/ConfigRowEmptyControl.ascx");
        Label labelMaxProd = (Label) LoadControl("~/UserControls/Config/ConfigRowEmptyControl.ascx");
        Label labelMinConsumption = (Label) LoadControl("~/UserControls/Config/ConfigRowEmptyControl.ascx");
        Label labelMaxConsumption = (Label) LoadControl("~/UserControls/Config/ConfigRowEmptyControl.ascx");


        labelMinProd.ID = "LabelMinProd";
        labelMaxProd.ID = "LabelMaxProd";
        labelMinConsumption.ID = "LabelMinConsumption";
        labelMaxConsumption.ID = "LabelMaxConsumption";

        labelMinProd.ApplyStyleSheetSkin(this.Page);
        labelMaxProd.ApplyStyleSheetSkin(this.Page);
        labelMinConsumption.ApplyStyleSheetSkin(this.Page);
        labelMaxConsumption.ApplyStyleSheetSkin(this.Page);

        // When TIME holds neither value, no label text is set.
        switch (config.Pattern[TimePattern.ConfigType.TIME])
        {
            case "Time Pattern":
                // The Time Pattern case divides each rounded value by 4 before formatting, so a
                // maxProd of 10.5 shows 2.625; the Current meteo case shows it undivided.
                labelMinProd.Text = Resources.Resource.CM_TRIGGER_INFO_AGGR_MIN_PROD.Replace("{num}", (minProd / 4).ToString());
                labelMaxProd.Text = Resources.Resource.CM_TRIGGER_INFO_AGGR_MAX_PROD.Replace("{num}", (maxProd / 4).ToString());
                labelMinConsumption.Text = Resources.Resource.CM_TRIGGER_INFO_AGGR_MIN_CONSUM.Replace("{num}", (minConsum / 4).ToString());
                labelMaxConsumption.Text = Resources.Resource.CM_TRIGGER_INFO_AGGR_MAX_CONSUM.Replace("{num}", (maxConsum / 4).ToString());
                break;

            case "Current meteo":
                labelMinProd.Text = Resources.Resource.CM_TRIGGER_INFO_AGGR_MIN_PROD.Replace("{num}", minProd.ToString());
                labelMaxProd.Text = Resources.Resource.CM_TRIGGER_INFO_AGGR_MAX_PROD.Replace("{num}", maxProd.ToString());
                labelMinConsumption.Text = Resources.Resource.CM_TRIGGER_INFO_AGGR_MIN_CONSUM.Replace("{num}", minConsum.ToString());
                labelMaxConsumption.Text = Resources.Resource.CM_TRIGGER_INFO_AGGR_MAX_CONSUM.Replace("{num}", maxConsum.ToString());
                break;
        }

       
        // The placeholder is cleared first so repeated calls replace the labels instead of
        // stacking them. ConfigPublicData clears the same placeholder, so whichever call runs
        // later decides what is shown.
        PlaceHolderShowMeteoData.Controls.Clear();
        PlaceHolderShowMeteoData.Controls.Add(labelMaxConsumption);
        PlaceHolderShowMeteoData.Controls.Add(labelMinConsumption);
        PlaceHolderShowMeteoData.Controls.Add(labelMaxProd);
        PlaceHolderShowMeteoData.Controls.Add(labelMinProd);
        

        return meteoResult;
    }

    //The actions to publish in the screen
    //3 public data showing
    private void ConfigPublicData(MeterTriggerConfig config) 
    {
        Label labelWeather = (Label)LoadControl("~/UserControls/Config/ConfigRowEmptyControl.ascx");
        Label labelDay = (Label)LoadControl("~/UserControls/Config/ConfigRowEmptyControl.ascx");
        Label labelHour = (Label)LoadControl("~/UserControls/Config/ConfigRowEmptyControl.ascx");

        labelWeather.ID = "LabelWeather";
        labelDay.ID = "LabelDay";
        labelHour.ID = "LabelHour";

        labelWeather.ApplyStyleSheetSkin(this.Page);
        labelDay.ApplyStyleSheetSkin(this.Page);
        labelHour.ApplyStyleSheetSkin(this.Page);

        // Under Current meteo only the weather label gets a value, and the day and hour labels
        // show their captions alone.
        switch (config.Pattern[TimePattern.ConfigType.TIME])
        {
            case "Time Pattern":
                // Pattern values come from query results and are HTML-encoded, while the resource
                // captions are used as they are.
                labelWeather.Text = Resources.Resource.CM_TRIGGER_WEATHER_NAME + " " + HttpUtility.HtmlEncode(config.Pattern[TimePattern.ConfigType.YEAR]);
                labelDay.Text = Resources.Resource.CM_TRIGGER_DAY_NAME + " " + HttpUtility.HtmlEncode(config.Pattern[TimePattern.ConfigType.DAY]);
                labelHour.Text = Resources.Resource.CM_TRIGGER_HOUR_NAME + " " + HttpUtility.HtmlEncode(config.Pattern[TimePattern.ConfigType.HOUR]);
                break;

            case "Current meteo":
                labelWeather.Text = Resources.Resource.CM_TRIGGER_WEATHER_NAME + " " + HttpUtility.HtmlEncode(config.Pattern[TimePattern.ConfigType.YEAR]);
                labelDay.Text = Resources.Resource.CM_TRIGGER_DAY_NAME;
                labelHour.Text = Resources.Resource.CM_TRIGGER_HOUR_NAME;
                break;
        }
        PlaceHolderShowMeteoData.Controls.Clear();
        PlaceHolderShowMeteoData.Controls.Add(labelHour);
        PlaceHolderShowMeteoData.Controls.Add(labelDay);
        PlaceHolderShowMeteoData.Controls.Add(labelWeather);
    }

    //4 Config triign
    private void ConfigMeteoTriggersConsumption()
    {
        // Each ConfigMeteo* method follows this shape with its own master placeholder, trigger
        // type and empty-state message. Clearing before refilling keeps repeated calls from
        // duplicating triggers.
        PlaceHolder ph = (PlaceHolder)this.Page.Master.FindControl("PlaceHolderMeteoTriggersConsumption");
        ph.Controls.Clear();

        List<MeterTrigger> meterTriggers = CreateConfigMeterTriggers("consumption");

        foreach (MeterTrigger mt in meterTriggers)
        {
            ph.Controls.Add(mt);
        }

        // An empty list adds a single message label in place of triggers.
        if (meterTriggers.Count == 0) 
        {
            Label labelNoMeter = (Label)LoadControl("~/UserControls/Config/ConfigRowEmptyControl.ascx");
            labelNoMeter.Text = Resources.Resource.NO_METER_TRIGGERS_CONSUMPTION_DEFINED;
            ph.Controls.Add(labelNoMeter);
        }
    }

    /// <summary>
    /// This is the same flow for production triggers.
    /// </summary>
    private void ConfigMeteoTriggersProduction() 
    {
        PlaceHolder ph = (PlaceHolder)this.Page.Master.FindControl("PlaceHolderMeteoTriggersProductions");
        ph.Controls.Clear();

        List<MeterTrigger> meterTriggers = CreateConfigMeterTriggers("production");

        foreach (MeterTrigger mt in meterTriggers)
        {
            ph.Controls.Add(mt);
        }

        if (meterTriggers.Count == 0)
        {
            Label labelNoMeter = (Label)LoadControl("~/UserControls/Config/ConfigRowEmptyControl.ascx");
            labelNoMeter.Text = Resources.Resource.NO_METER_TRIGGERS_PRODUCTION_DEFINED;
            ph.Controls.Add(labelNoMeter);
        }
    }

    /// <summary>
    /// This is the same flow for IO consumption triggers.
    /// </summary>
    private void ConfigMeteoIOTriggersConsumption()
    {
        PlaceHolder ph = (PlaceHolder)this.Page.Master.FindControl("PlaceHolderIOMeteoTriggersConsumption");
        ph.Controls.Clear();

        List<MeterTrigger> meterTriggers = CreateConfigMeterTriggers("io_consumption");

        foreach (MeterTrigger mt in meterTriggers)
        {
            ph.Controls.Add(mt);
        }

        if (meterTriggers.Count == 0)
        {
            Label labelNoMeter = (Label)LoadControl("~/UserControls/Config/ConfigRowEmptyControl.ascx");
            labelNoMeter.Text = Resources.Resource.NO_METER_TRIGGERS_IO_CONSUM_DEFINED;
            ph.Controls.Add(labelNoMeter);
        }
    }

    /// <summary>
    /// This is the same flow for IO production triggers.
    /// </summary>
    private void ConfigMeteoIOTriggersProduction()
    {
        PlaceHolder ph = (PlaceHolder)this.Page.Master.FindControl("PlaceHolderIOMeteoTriggersProductions");
        ph.Controls.Clear();

        List<MeterTrigger> meterTriggers = CreateConfigMeterTriggers("io_production");

        foreach (MeterTrigger mt in meterTriggers)
        {
            ph.Controls.Add(mt);
        }

        if (meterTriggers.Count == 0)
        {
            Label labelNoMeter = (Label)LoadControl("~/UserControls/Config/ConfigRowEmptyControl.ascx");
            labelNoMeter.Text = Resources.Resource.NO_METER_TRIGGERS_IO_PROD_DEFINED;
            ph.Controls.Add(labelNoMeter);
        }
    }

}
