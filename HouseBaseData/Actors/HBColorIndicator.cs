using System.Collections.Generic;
using System.Linq;

namespace HouseBaseData.Actors
{
    /// <summary>
    /// An indicator that shows its state as a colour: with IsMultiRule each of up to six rules
    /// (Rule, Rule2 … Rule6) has its colour (Color, Color2 … Color6), given as hex RGB such as
    /// "FF0000".
    /// </summary>
    public class HBColorIndicator : HBIndicator
    {
        public HBColorIndicator(string houseBasePath)
            : base(houseBasePath)
        {
        }

        public HBColorIndicator(HBNode node)
            : base(node)
        {
        }

        public string Color
        {
            get { return ReadText("Color"); }
            set { WriteText("Color", value); }
        }

        public string Color2
        {
            get { return ReadText("Color2"); }
            set { WriteText("Color2", value); }
        }

        public string Color3
        {
            get { return ReadText("Color3"); }
            set { WriteText("Color3", value); }
        }

        public string Color4
        {
            get { return ReadText("Color4"); }
            set { WriteText("Color4", value); }
        }

        public string Color5
        {
            get { return ReadText("Color5"); }
            set { WriteText("Color5", value); }
        }

        public string Color6
        {
            get { return ReadText("Color6"); }
            set { WriteText("Color6", value); }
        }

        public string Rule2
        {
            get { return ReadText("Rule2"); }
            set { WriteText("Rule2", value); }
        }

        public string Rule3
        {
            get { return ReadText("Rule3"); }
            set { WriteText("Rule3", value); }
        }

        public string Rule4
        {
            get { return ReadText("Rule4"); }
            set { WriteText("Rule4", value); }
        }

        public string Rule5
        {
            get { return ReadText("Rule5"); }
            set { WriteText("Rule5", value); }
        }

        public string Rule6
        {
            get { return ReadText("Rule6"); }
            set { WriteText("Rule6", value); }
        }

        /// <summary>
        /// Every indicator below the given root, read as a colour indicator (same node as
        /// HBIndicator.FindAll).
        /// </summary>
        public static List<HBColorIndicator> FindAll(string houseBaseRoot)
        {
            return GetNode(Enum.HouseBaseType.Indicator, houseBaseRoot).SubNodes.Select(subNode => new HBColorIndicator(subNode.HouseBasePath)).ToList();
        }
    }
}
