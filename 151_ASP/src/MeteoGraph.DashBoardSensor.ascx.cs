/*
 * Renders a graph for one meteo field of a dashboard sensor. The host sets the entry name, sensor
 * and field, which are kept in ViewState so they survive postbacks. On load, when both sensor and
 * field are present, the graph's value range is chosen from the field id and the sensor is
 * serialized as JSON into a hidden field for client-side script. The SetMeteo assistant's
 * settings, when found, then cap the number of entries and the time window shown.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using HouseBaseData.Fields.Meteo;
using Newtonsoft.Json;

public partial class Panels_Computer_Assistants_SetMeteo_MeteoGraph : System.Web.UI.UserControl
{
    public String MeteoEntryName 
    {
        get { return ViewState[ViewStateIndex.MeteoEntry.ToString()] as string; }
        set { ViewState[ViewStateIndex.MeteoEntry.ToString()] = value; }
    }

    public HouseBaseData.Sensors.DashBoardSensor MetoSensorInstance
    {
        get { return ViewState[ViewStateIndex.MeteoSensorInstance.ToString()] as HouseBaseData.Sensors.DashBoardSensor; }
        set { ViewState[ViewStateIndex.MeteoSensorInstance.ToString()] = value; }
    }

    public HouseBaseData.Fields.Meteo.HBMeteoField MeteoField
    {
        get { return ViewState[ViewStateIndex.MeteoField.ToString()] as HouseBaseData.Fields.Meteo.HBMeteoField; }
        set { ViewState[ViewStateIndex.MeteoField.ToString()] = value; }
    }
    
    /// <summary>
    /// Keys for the ViewState entries, used through ToString, so renaming a member changes the
    /// stored key and orphans earlier saved state.
    /// </summary>
    private enum ViewStateIndex
    {
        MeteoEntry,
        MeteoSensorInstance,
        MeteoField,
    }

    protected void Page_Load(object sender, EventArgs e)
    {
        // Both are needed: the range lookup reads the sensor's values and the hidden field carries
        // the sensor.
        if (MetoSensorInstance != null && MeteoField != null)
        {
            Tuple<float,float> minMax = GetMinMaxFloatValues(MeteoField);
            Graph.MinValue = minMax.Item1;
            Graph.MaxValue = minMax.Item2;
            HiddenMeteo.Value = JsonConvert.SerializeObject(MetoSensorInstance,Newtonsoft.Json.Formatting.None);

            top.Visi2.Computer.NewWizard.Assistants.SetMeteo sayCommand = top.Visi2.Computer.Getters.GetAssistantCrashCommand(top.Visi2.Computer.NewWizard.Assistants.SetMeteo.AssistantName) as top.Visi2.Computer.NewWizard.Assistants.SetMeteo;

            if (sayCommand != null)
            {
                Graph.MaxShown = sayCommand.MaxNrOfEntries;
                // The setting is taken as ticks, since the long TimeSpan constructor counts
                // 100-nanosecond units.
                Graph.TimeShown = new TimeSpan((long)sayCommand.TimeShown);
            }
        }
    }

    /// <summary>
    /// Known field ids get fixed ranges; any other field starts from 0..100 and widens to cover
    /// every non-null sensor value, e.g. values -5 and 120 give (-5, 120) while 10 and 50 keep (0,
    /// 100).
    /// </summary>
    private Tuple<float, float> GetMinMaxFloatValues(HouseBaseData.Fields.Meteo.HBMeteoField field)
    {
        switch (field.Id)
        {
            case HouseBaseData.Fields.BaseData.METEO_IDENTIFIER_HUMIDITY_RELATIVE:
                return new Tuple<float, float>(0, 100);
            case HouseBaseData.Fields.BaseData.METEO_IDENTIFIER_HUMIDITY_ABSOLUTE:
                return new Tuple<float, float>(0, 300);
            case HouseBaseData.Fields.BaseData.METEO_IDENTIFIER_TEMPERATURE_AMBIENT:
            case HouseBaseData.Fields.BaseData.METEO_IDENTIFIER_TEMPERATURE_OUTDOOR:
                return new Tuple<float, float>(-20, 50);
            case HouseBaseData.Fields.BaseData.METEO_IDENTIFIER_WINDSPEED:
                return new Tuple<float, float>(0, 40);
            case HouseBaseData.Fields.BaseData.METEO_IDENTIFIER_WINDDIRECTION:
                return new Tuple<float, float>(0, 360);
            default:
                float maxval = 100;
                float minval = 0;
                for (int i = 0; i <= (MetoSensorInstance.Values.Count-1); i++)
                {
                    if (MetoSensorInstance.Values[i] != null)
                    {
                        if (MetoSensorInstance.Values[i].Value > maxval) maxval = MetoSensorInstance.Values[i].Value;
                        if (MetoSensorInstance.Values[i].Value < minval) minval = MetoSensorInstance.Values[i].Value;
                    }
                }

                return new Tuple<float, float>(minval, maxval);
        }
    }

    /// <summary>
    /// Both overrides only defer to the base implementation.
    /// </summary>
    protected override void LoadViewState(object savedState)
    {
        base.LoadViewState(savedState);
    }

    protected override object SaveViewState()
    {
        return base.SaveViewState();
    }

}
