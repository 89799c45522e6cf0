namespace HouseBaseData.Sensors.Meters
{
    /// <summary>
    /// A trigger under a meter value's "Triggers" node: a rule and the program it runs.
    /// </summary>
    public class HBMeterTrigger : HBNode
    {
        public HBMeterTrigger(string houseBasePath)
            : base(houseBasePath)
        {
        }

        public HBMeterTrigger(HBNode node)
            : base(node)
        {
        }

        public string Description
        {
            get { return ReadText("Description"); }
            set { WriteText("Description", value); }
        }

        public string Rule
        {
            get { return ReadText("Rule"); }
            set { WriteText("Rule", value); }
        }

        public string Prg
        {
            get { return ReadText("Prg"); }
            set { WriteText("Prg", value); }
        }

        /// <summary>
        /// The name of the value under the meter value's "Values" node the rule is checked against.
        /// </summary>
        public string Value
        {
            get { return ReadText("Value"); }
            set { WriteText("Value", value); }
        }

        /// <summary>
        /// Seconds the rule must hold before the program runs.
        /// </summary>
        public int DelayTime
        {
            get { return ReadIntegerText("DelayTime", 0); }
            set { WriteText("DelayTime", value.ToString()); }
        }

        /// <summary>
        /// Seconds after a run in which the trigger does not run again.
        /// </summary>
        public int BlockTime
        {
            get { return ReadIntegerText("BlockTime", 0); }
            set { WriteText("BlockTime", value.ToString()); }
        }
    }
}
