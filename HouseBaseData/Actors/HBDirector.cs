using System;
using System.Collections.Generic;
using System.Linq;

namespace HouseBaseData.Actors
{
    /// <summary>
    /// A director (set-point controller such as a thermostat): the set value with its limits and
    /// steps, heating or cooling, and the presets stored as sub nodes of "Presets".
    /// </summary>
    public class HBDirector : HBActor
    {
        public HBDirector(string houseBasePath)
            : base(houseBasePath)
        {
        }

        public HBDirector(HBNode node)
            : base(node)
        {
        }

        [Obsolete("Do not use static variables for houseBasePath!")]
        public static List<HBDirector> FindAll()
        {
            return HBNode.GetNode(Enum.HouseBaseType.Director).SubNodes.Select(subNode => new HBDirector(subNode.HouseBasePath)).ToList();
        }

        public static List<HBDirector> FindAll(string houseBaseRoot)
        {
            return HBDevice.GetNode(Enum.HouseBaseType.Director, houseBaseRoot).SubNodes.Select(subNode => new HBDirector(subNode.HouseBasePath)).ToList();
        }

        /// <summary>
        /// The director of that name (case ignored), or null.
        /// </summary>
        public static HBDirector FindByName(string directorName)
        {
            return FindAll(HouseBaseRoot).FirstOrDefault(o => o.EntryName.Equals(directorName, StringComparison.CurrentCultureIgnoreCase));
        }

        public string ActPreset
        {
            get { return ReadText("ActPreset"); }
            set { WriteText("ActPreset", value); }
        }

        public float ActValue
        {
            get { return ReadFloatText("ActValue", 0); }
            set { WriteText("ActValue", value.ToString()); }
        }

        public float ProcValue
        {
            get { return ReadFloatText("ProcValue", 0); }
            set { WriteText("ProcValue", value.ToString()); }
        }

        /// <summary>
        /// Valve opening reported by the device, 0 to 100.
        /// </summary>
        public float ValveInPercent
        {
            get { return ReadFloatText("ValveInPercent", 0); }
            set { WriteText("ValveInPercent", value.ToString()); }
        }

        /// <summary>
        /// The cooling state last sent to the device.
        /// </summary>
        public bool LastIsCooling
        {
            get { return ReadBooleanText("LastIsCooling", false); }
            set { WriteText("LastIsCooling", value.ToString()); }
        }

        public float MinValue
        {
            get { return ReadFloatText("MinValue", 0); }
            set { WriteText("MinValue", value.ToString()); }
        }

        public float MaxValue
        {
            get { return ReadFloatText("MaxValue", 100); }
            set { WriteText("MaxValue", value.ToString()); }
        }

        /// <summary>
        /// Value fed back to the device, e.g. a temperature measured elsewhere. Setting it marks
        /// it as new, so the gateway sends it once and then clears FeedbackValueIsNew.
        /// </summary>
        public float FeedbackValue
        {
            get { return ReadFloatText("FeedbackValue", 0); }
            set
            {
                WriteText("FeedbackValue", value.ToString());
                FeedbackValueIsNew = true;
            }
        }

        public bool FeedbackValueIsNew
        {
            get { return ReadBooleanText("FeedbackValueIsNew", false); }
            set { WriteText("FeedbackValueIsNew", value.ToString()); }
        }

        public float UserMinValue
        {
            get { return ReadFloatText("UserMinValue", MinValue); }
            set { WriteText("UserMinValue", value.ToString()); }
        }

        public float UserMaxValue
        {
            get { return ReadFloatText("UserMaxValue", MaxValue); }
            set { WriteText("UserMaxValue", value.ToString()); }
        }

        public float FastSteps
        {
            get { return ReadFloatText("FastSteps", 1.0f); }
            set { WriteText("FastSteps", value.ToString()); }
        }

        /// <summary>
        /// Sets the set point (ProcValue), kept within the user's limits.
        /// </summary>
        public void SetValue(float value)
        {
            ProcValue = Math.Max(UserMinValue, Math.Min(UserMaxValue, value));
        }

        /// <summary>Raises the set point by one fast step.</summary>
        public void IncFastStep()
        {
            SetValue(ProcValue + FastSteps);
        }

        /// <summary>Lowers the set point by one fast step.</summary>
        public void DecFastStep()
        {
            SetValue(ProcValue - FastSteps);
        }

        public float SlowSteps
        {
            get { return ReadFloatText("SlowSteps", 0.1f); }
            set { WriteText("SlowSteps", value.ToString()); }
        }

        public bool IsHeating
        {
            get { return ReadBooleanText("IsHeating", false); }
            set { WriteText("IsHeating", value.ToString()); }
        }

        public bool IsCooling
        {
            get { return ReadBooleanText("IsCooling", false); }
            set { WriteText("IsCooling", value.ToString()); }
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

        public string ShortDescription
        {
            get { return ReadText("ShortDescription"); }
            set { WriteText("ShortDescription", value); }
        }

        /// <summary>
        /// The floor area of the director's room, which its pop-up reads for the energy figures.
        /// </summary>
        public string Area
        {
            get { return ReadText("Area"); }
            set { WriteText("Area", value); }
        }

        /// <summary>
        /// Program run when the value comes in, stored under "Prg_Input".
        /// </summary>
        public string PrgInput
        {
            get { return ReadText("Prg_Input"); }
            set { WriteText("Prg_Input", value); }
        }

        /// <summary>
        /// Program run when the value is set, stored under "Prg_Set".
        /// </summary>
        public string PrgSet
        {
            get { return ReadText("Prg_Set"); }
            set { WriteText("Prg_Set", value); }
        }

        public string RuleInput
        {
            get { return ReadText("Rule_Input"); }
            set { WriteText("Rule_Input", value); }
        }

        public string RuleOutput
        {
            get { return ReadText("Rule_Output"); }
            set { WriteText("Rule_Output", value); }
        }

        public string CoolRule
        {
            get { return ReadText("CoolRule"); }
            set { WriteText("CoolRule", value); }
        }

        public string WindowRuleHeating
        {
            get { return ReadText("WindowRuleHeating"); }
            set { WriteText("WindowRuleHeating", value); }
        }

        /// <summary>
        /// Names of the presets, one sub node of "Presets" each.
        /// </summary>
        public List<string> GetPresets()
        {
            return GetSubNode("Presets").SubNodes.Select(preset => preset.EntryName).ToList();
        }
    }
}
