using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using HouseBaseData.Sensors.Meteo;

namespace HouseBaseData.Sensors
{
    /// <summary>
    /// A meteo sensor (temperature, humidity, wind, brightness, ...): the current value, its type,
    /// unit and display format, the correction of incoming values and the reception timeout.
    /// </summary>
    public class HBMeteo : HBSensor
    {
        /// <summary>
        /// The kinds of value a meteo sensor measures, as named by its ValueType text.
        /// </summary>
        public enum MeteoType
        {
            UNKNOWN,
            TEMPERATURE,
            HUMIDITY,
            WIND_SPEED,
            LUMINOSITY,
            POWER,
            VOC,
            SETPOINT
        }

        public HBMeteo(string houseBasePath)
            : base(houseBasePath)
        {
        }

        public HBMeteo(HBNode node)
            : base(node)
        {
        }

        [Obsolete("Do not use static variables for houseBasePath!")]
        public static List<HBMeteo> FindAll()
        {
            return HBNode.GetNode(Enum.HouseBaseType.Meteo).SubNodes.Select(subNode => new HBMeteo(subNode.HouseBasePath)).ToList();
        }

        public static List<HBMeteo> FindAll(string houseBaseRoot)
        {
            return HBDevice.GetNode(Enum.HouseBaseType.Meteo, houseBaseRoot).SubNodes.Select(subNode => new HBMeteo(subNode.HouseBasePath)).ToList();
        }

        /// <summary>
        /// The weather value of that name (case ignored), or null.
        /// </summary>
        public static HBMeteo FindByEntryName(string entryName)
        {
            return FindAll(HouseBaseRoot).FirstOrDefault(o => o.EntryName.Equals(entryName, StringComparison.CurrentCultureIgnoreCase));
        }

        public virtual float ActValue
        {
            get { return ReadFloatText("ActValue", 0); }
            set { WriteText("ActValue", value.ToString()); }
        }

        /// <summary>
        /// The kind of value as text, e.g. "Temp", "Hum", "Wind" or "Luminosity".
        /// </summary>
        public string ValueType
        {
            get { return ReadText("ValueType"); }
            set { WriteText("ValueType", value); }
        }

        public string Unit
        {
            get { return ReadText("Unit"); }
            set { WriteText("Unit", value); }
        }

        public string ValueFormat
        {
            get { return ReadText("ValueFormat"); }
            set { WriteText("ValueFormat", value); }
        }

        /// <summary>
        /// Minutes between two diagram points.
        /// </summary>
        public float DiagramInterval
        {
            get { return ReadFloatText("DiagramInterval", 10.0f); }
            set { WriteText("DiagramInterval", value.ToString()); }
        }

        /// <summary>
        /// What the value is, shown beside it, e.g. "Temperature" or "CO2".
        /// </summary>
        public string ValueDescription
        {
            get { return ReadText("ValueDescription"); }
            set { WriteText("ValueDescription", value); }
        }

        /// <summary>
        /// Lower end of the display range while UseAutoMinMax is off; 0 when unset.
        /// </summary>
        public float MinValue
        {
            get { return ReadFloatText("MinValue", 0); }
            set { WriteText("MinValue", value.ToString()); }
        }

        /// <summary>
        /// Upper end of the display range while UseAutoMinMax is off; 100 when unset, as for a
        /// director.
        /// </summary>
        public float MaxValue
        {
            get { return ReadFloatText("MaxValue", 100); }
            set { WriteText("MaxValue", value.ToString()); }
        }

        public bool UseAutoMinMax
        {
            get { return ReadBooleanText("UseAutoMinMax", false); }
            set { WriteText("UseAutoMinMax", value.ToString()); }
        }

        /// <summary>
        /// Rule applied to each incoming value before it is stored.
        /// </summary>
        public string AdjustRule
        {
            get { return ReadText("AdjustRule"); }
            set { WriteText("AdjustRule", value); }
        }

        /// <summary>
        /// Program run when a value comes in, stored under "Prg_Input".
        /// </summary>
        public string PrgInput
        {
            get { return ReadText("Prg_Input"); }
            set { WriteText("Prg_Input", value); }
        }

        /// <summary>
        /// Factor applied to incoming values; 1 when unset.
        /// </summary>
        public float ValueFactor
        {
            get { return ReadFloatText("ValueFactor", 1.0f); }
            set { WriteText("ValueFactor", value.ToString()); }
        }

        /// <summary>
        /// Offset added to incoming values; 0 when unset.
        /// </summary>
        public float ValueOffset
        {
            get { return ReadFloatText("ValueOffset", 0.0f); }
            set { WriteText("ValueOffset", value.ToString()); }
        }

        public int ReceptionTimeoutTimeInSec
        {
            get { return ReadIntegerText("ReceptionTimeoutTimeInSec", 3600); }
            set { WriteText("ReceptionTimeoutTimeInSec", value.ToString()); }
        }

        public bool IsReceptionTimeoutHidden
        {
            get { return ReadBooleanText("IsReceptionTimeoutHidden", false); }
            set { WriteText("IsReceptionTimeoutHidden", value.ToString()); }
        }

        /// <summary>
        /// Program run when no value came in within the reception timeout.
        /// </summary>
        public string PrgReceptionTimeout
        {
            get { return ReadText("Prg_ReceptionTimeout"); }
            set { WriteText("Prg_ReceptionTimeout", value); }
        }

        /// <summary>
        /// Program run when values come in again after a reception timeout.
        /// </summary>
        public string PrgReceptionTimeoutReset
        {
            get { return ReadText("Prg_ReceptionTimeoutReset"); }
            set { WriteText("Prg_ReceptionTimeoutReset", value); }
        }

        /// <summary>
        /// Version of the value history format; 0 when unset.
        /// </summary>
        public int HistoryVersion
        {
            get { return ReadIntegerText("HistoryVersion", 0); }
            set { WriteText("HistoryVersion", value.ToString()); }
        }

        public int Width
        {
            get { return ReadIntegerText("Width", 50); }
            set { WriteText("Width", value.ToString()); }
        }

        /// <summary>
        /// Time the last value came in.
        /// </summary>
        public DateTime LastUpdate
        {
            get { return ReadDateTimeText("LastUpdate", DateTime.MinValue); }
            set { WriteDateTimeText("LastUpdate", value); }
        }

        /// <summary>
        /// The Avro value history (HistoryVersion 10 and above), kept in the "History" sub node.
        /// </summary>
        public HBMeteoHistoryAvro HistoryDataAvro
        {
            get { return new HBMeteoHistoryAvro(GetSubNode("History")); }
        }

        /// <summary>
        /// Adds the current value to the Avro history; sensors below HistoryVersion 10 keep no
        /// Avro history.
        /// </summary>
        public void UpdateHistoryValues()
        {
            if (HistoryVersion < 10)
                return;
            var history = HistoryDataAvro;
            history.MakePath();
            var now = DateTime.UtcNow;
            history.WriteRecord(new HBValueRecord { Timestamp = now, Value = ActValue }, now);
        }

        /// <summary>
        /// The Min/Avg/Max values of the periods (e.g. "TempDayMin.txt"), kept in the "Values" sub node.
        /// </summary>
        public HBMeteoValue ValueData()
        {
            return new HBMeteoValue(GetSubNode("Values"));
        }

        public bool ValueDataExists()
        {
            return GetSubNode("Values").Exists();
        }

        /// <summary>
        /// The value history of sensors below HistoryVersion 10, kept in the "History" sub node.
        /// </summary>
        public HBMeteoHistory HistoryData()
        {
            return new HBMeteoHistory(GetSubNode("History"));
        }

        public bool HistoryDataExists()
        {
            return GetSubNode("History").Exists();
        }

        /// <summary>
        /// Smoothing of the history graph: 0 none, higher values stronger.
        /// </summary>
        public int FilterData
        {
            get { return ReadIntegerText("FilterData", 0); }
            set { WriteText("FilterData", value.ToString()); }
        }

        /// <summary>
        /// Which stored history value the graph shows: 0 avg, 1 min, 2 max, 3 all three.
        /// </summary>
        public int DisplayData
        {
            get { return ReadIntegerText("DisplayData", 0); }
            set { WriteText("DisplayData", value.ToString()); }
        }

        /// <summary>
        /// The bus data type of an EIB sensor (e.g. "EIS5"); only EIB sensors have it.
        /// </summary>
        public string EISDataType
        {
            get { return ReadText("EISDataType", ""); }
            set { WriteText("EISDataType", value); }
        }

        /// <summary>
        /// Whether the history lines hold more than one value (Min, Avg, Max), so which one the graph shows can be chosen.
        /// </summary>
        public bool HasMultipleData()
        {
            return HistoryDataExists() && HistoryData().GetMinMaxAvgHistoryValuesOfTime(TimeSpan.Zero).Any(entry => entry.Value.Count > 1);
        }

        /// <summary>
        /// Creates the trigger's node below "Triggers" (made when missing; a free name based on the one given); null when it can't be created.
        /// </summary>
        public HBMeteoTriggers CreateNewTrigger(string name)
        {
            try
            {
                if (Exists() && !TriggersExists())
                {
                    IOAccess.DirectoryCreate(Path.Combine(HouseBasePath, "Triggers"));
                }
                return new HBMeteoTriggers(GetSubNode("Triggers").CreateSubNode(name, true));
            }
            catch (Exception)
            {
                return null;
            }
        }

        /// <summary>
        /// The trigger of that name below "Triggers"; null when there is none.
        /// </summary>
        public HBMeteoTriggers FindTriggerByName(string name)
        {
            return FindAllTriggers().FirstOrDefault(trigger => trigger.EntryName == name);
        }

        /// <summary>
        /// Deletes the trigger of that name; false when there is none or it is still there afterwards.
        /// </summary>
        public bool DeleteTrigger(string name)
        {
            var trigger = FindTriggerByName(name);
            if (trigger == null)
            {
                return false;
            }
            trigger.Delete();
            return !trigger.Exists();
        }

        public bool TriggersExists()
        {
            return GetSubNode("Triggers").Exists();
        }

        /// <summary>
        /// The triggers, one sub node of "Triggers" each.
        /// </summary>
        public List<HBMeteoTriggers> FindAllTriggers()
        {
            return GetSubNode("Triggers").SubNodes.Select(trigger => new HBMeteoTriggers(trigger.HouseBasePath)).ToList();
        }

        /// <summary>
        /// The file names of the diagrams in the "Graphics" sub node.
        /// </summary>
        public List<string> GetAllGraphics()
        {
            var graphics = GetSubNode("Graphics");
            if (!graphics.Exists())
                return new List<string>();
            return Directory.GetFiles(graphics.HouseBasePath).Select(Path.GetFileName).ToList();
        }

        /// <summary>
        /// The meteo type of a ValueType text, ignoring case: "Temp", "Hum", "Wind", "Luminosity",
        /// "Power", "VOC" and "SetPoint"; any other text is UNKNOWN.
        /// </summary>
        public MeteoType GetMeteoTypeEnum(string valueType)
        {
            switch ((valueType ?? string.Empty).Trim().ToLower())
            {
                case "temp": return MeteoType.TEMPERATURE;
                case "hum": return MeteoType.HUMIDITY;
                case "wind": return MeteoType.WIND_SPEED;
                case "luminosity": return MeteoType.LUMINOSITY;
                case "power": return MeteoType.POWER;
                case "voc": return MeteoType.VOC;
                case "setpoint": return MeteoType.SETPOINT;
                default: return MeteoType.UNKNOWN;
            }
        }

        /// <summary>
        /// Writes the unit and display format of the meteo type. A given unit replaces the type's
        /// own; an existing unit or format is only replaced when overwriteUnit or overwriteFormat
        /// is set.
        /// </summary>
        public void SetAttributesBasedOnType(MeteoType meteoType, string unit, bool overwriteUnit, bool overwriteFormat)
        {
            string typeUnit;
            string typeFormat;
            switch (meteoType)
            {
                case MeteoType.TEMPERATURE:
                case MeteoType.SETPOINT:
                    typeUnit = "°C";
                    typeFormat = "0.0";
                    break;
                case MeteoType.HUMIDITY:
                    typeUnit = "%";
                    typeFormat = "0";
                    break;
                case MeteoType.WIND_SPEED:
                    typeUnit = "m/s";
                    typeFormat = "0.0";
                    break;
                case MeteoType.LUMINOSITY:
                    typeUnit = "lx";
                    typeFormat = "0";
                    break;
                case MeteoType.POWER:
                    typeUnit = "W";
                    typeFormat = "0";
                    break;
                case MeteoType.VOC:
                    typeUnit = "ppm";
                    typeFormat = "0";
                    break;
                default:
                    typeUnit = string.Empty;
                    typeFormat = "0.0";
                    break;
            }
            if (!string.IsNullOrEmpty(unit))
                typeUnit = unit;
            if (overwriteUnit || string.IsNullOrEmpty(Unit))
                Unit = typeUnit;
            if (overwriteFormat || string.IsNullOrEmpty(ValueFormat))
                ValueFormat = typeFormat;
        }
    }
}
