/*
 * Exposes an indicator entry of the house-base store as typed properties. Each getter reads a
 * named text entry through the inherited Read helpers with a fallback, and each setter writes it
 * back, so the object itself holds no values. Three parallel slots of rule, icon and color are
 * stored side by side, together with a multi-rule flag. The static FindAll overloads enumerate the
 * children of the Indicator type node under a chosen root and wrap each one.
 */
using HouseBaseData.Enum;
using System.Collections.Generic;
using System.Linq;

namespace HouseBaseData.Actors
{
    public class HBIconIndicator : HBActor
    {
        public HBIconIndicator(string houseBasePath)
            : base(houseBasePath)
        {

        }

        public HBIconIndicator(HBNode node)
            : base(node)
        {

        }

        public int ActValue
        {
            get { return ReadIntegerText("ActValue", 0); }
            set { WriteText("ActValue", value.ToString()); }
        }

        public int SetValue
        {
            get { return ReadIntegerText("SetValue", 0); }
            set { WriteText("SetValue", value.ToString()); }
        }

        /// <summary>
        /// Stored through WriteBooleanText, while the integer properties go through WriteText with
        /// the value's ToString form.
        /// </summary>
        public bool IsForceUpdate
        {
            get { return ReadBooleanText("ForceUpdate", false); }
            set { WriteBooleanText("ForceUpdate", value); }
        }

        public string Rule
        {
            get { return ReadText("Rule", ""); }
            set { WriteText("Rule", value); }
        }

        public string Rule2
        {
            get { return ReadText("Rule2", ""); }
            set { WriteText("Rule2", value); }
        }
        public string Rule3
        {
            get { return ReadText("Rule3", ""); }
            set { WriteText("Rule3", value); }
        }

        public bool IsMultiRule
        {
            get { return ReadBooleanText("MultiRule", false); }
            set { WriteBooleanText("MultiRule", value); }
        }

        public int Icon
        {
            get { return ReadIntegerText("Icon", 0); }
            set { WriteText("Icon", value.ToString()); }
        }

        public int Icon2
        {
            get { return ReadIntegerText("Icon2", 0); }
            set { WriteText("Icon2", value.ToString()); }
        }
        public int Icon3
        {
            get { return ReadIntegerText("Icon3", 0); }
            set { WriteText("Icon3", value.ToString()); }
        }

        public string Color
        {
            get { return ReadText("Color", ""); }
            set { WriteText("Color", value); }
        }

        public string Color2
        {
            get { return ReadText("Color2", ""); }
            set { WriteText("Color2", value); }
        }
        public string Color3
        {
            get { return ReadText("Color3", ""); }
            set { WriteText("Color3", value); }
        }

        /// <summary>
        /// Falls back to 10000 when no Interval entry is stored; the value is written as plain
        /// decimal text for ReadIntegerText to read back.
        /// </summary>
        public int Interval
        {
            get { return ReadIntegerText("Interval", 10000); }
            set { WriteText("Interval", value.ToString()); }
        }

        public string LinkSwitch
        {
            get { return ReadText("LinkSwitch", ""); }
            set { WriteText("LinkSwitch", value); }
        }

        /// <summary>
        /// A null root means the default HBNode.HouseBaseRoot, otherwise the given root's path is
        /// used, so both routes end in the string overload.
        /// </summary>
        public static List<HBIconIndicator> FindAll(HBRoot hbRoot = null)
        {
            if (hbRoot == null)
                return FindAll(HBNode.HouseBaseRoot);
            else
                return FindAll(hbRoot.HouseBasePath);
        }

        /// <summary>
        /// Each child of the Indicator type node under the root becomes a new indicator built from
        /// its path, in SubNodes order; the list is rebuilt on every call.
        /// </summary>
        public static List<HBIconIndicator> FindAll(string houseBaseRoot)
        {
            return HBDevice.GetNode(HouseBaseType.Indicator, houseBaseRoot).SubNodes.
                Select(subNode => new HBIconIndicator(subNode.HouseBasePath)).ToList();
        }

    }
}
