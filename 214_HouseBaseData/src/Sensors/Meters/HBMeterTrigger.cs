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
    }
}
