namespace HouseBaseData.Controls.Processes
{
    /// <summary>
    /// One step of a step sequence, stored as a node under Controls/Processes/&lt;process&gt;/Steps:
    /// the steps before and after it, where a timeout leads and the programs run on entering and
    /// leaving it.
    /// </summary>
    public class HBProcessStep : HBNode
    {
        public HBProcessStep(HBNode node) : base(node)
        {
        }

        public string Description
        {
            get { return ReadText("Description", ""); }
            set { WriteText("Description", value); }
        }

        public string NextStep
        {
            get { return ReadText("NextStep", ""); }
            set { WriteText("NextStep", value); }
        }

        public string PrevStep
        {
            get { return ReadText("PrevStep", ""); }
            set { WriteText("PrevStep", value); }
        }

        /// <summary>
        /// The step a timeout leads to: a step's name or _Start, _Abort, _Next, _Prev.
        /// </summary>
        public string Timeout_Step
        {
            get { return ReadText("Timeout_Step", ""); }
            set { WriteText("Timeout_Step", value); }
        }

        public int Timeout_TimeInSec
        {
            get { return ReadIntegerText("Timeout_TimeInSec", 0); }
            set { WriteText("Timeout_TimeInSec", value.ToString()); }
        }

        public string Prg_Entry
        {
            get { return ReadText("Prg_Entry", ""); }
            set { WriteText("Prg_Entry", value); }
        }

        public string Prg_Leave
        {
            get { return ReadText("Prg_Leave", ""); }
            set { WriteText("Prg_Leave", value); }
        }
    }
}
