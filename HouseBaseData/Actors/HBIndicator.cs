/*
 * Wraps one indicator node and exposes its values as properties that read or write a named text
 * entry under that node on every access, with nothing cached, so each read sees the latest stored
 * value. FindAll takes an HBRoot or falls back to the global root. It then resolves the Indicator
 * node and wraps each sub-node's path in a new instance. FindByName looks up one sub-node by name.
 */
using HouseBaseData.Enum;
using System;
using System.Collections.Generic;
using System.Linq;

namespace HouseBaseData.Actors
{
    /// <summary>
    /// Indicator with blink settings; its values are stored as text entries under its node.
    /// </summary>
    public class HBIndicator : HBActor
    {
        public HBIndicator(string houseBasePath)
            : base(houseBasePath)
        {

        }

        public HBIndicator(HBNode node)
            : base(node)
        {

        }

        public int ActValue
        {
            // An entry that does not exist reads as 0, so an unset value and a stored 0 look the
            // same.
            get { return ReadIntegerText("ActValue", 0); }
            set { WriteText("ActValue", value.ToString()); }
        }

        public int SetValue
        {
            get { return ReadIntegerText("SetValue", 0); }
            set { WriteText("SetValue", value.ToString()); }
        }

        /// <summary>
        /// 0 when unset.
        /// </summary>
        public int BlinkTimeInSec
        {
            get { return ReadIntegerText("BlinkTimeInSec", 0); }
            set { WriteText("BlinkTimeInSec", value.ToString()); }
        }

        public string BlinkRule
        {
            get { return ReadText("BlinkRule", ""); }
            set { WriteText("BlinkRule", value); }
        }

        public bool IsBlinking
        {
            get { return ReadBooleanText("IsBlinking", false); }
            set { WriteBooleanText("IsBlinking", value); }
        }

        public bool IsForceUpdate
        {
            // The entry key is ForceUp, not IsForceUpdate, so a search for the property name will
            // not find the stored entry.
            get { return ReadBooleanText("ForceUpdate", false); }
            set { WriteBooleanText("ForceUpdate", value); }
        }

        public string Rule
        {
            get { return ReadText("Rule", ""); }
            set { WriteText("Rule", value); }
        }

        public bool IsMultiRule
        {
            // The entry key is MultiRule without the Is prefix; false when no entry exists.
            get { return ReadBooleanText("MultiRule", false); }
            set { WriteBooleanText("MultiRule", value); }
        }

        /// <summary>
        /// Defaults to 10000 when no entry exists.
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

        public static List<HBIndicator> FindAll(HBRoot hbRoot = null)
        {
            // A null root falls back to HBNode.HouseBaseRoot, otherwise the root's HouseBasePath
            // is used, so both cases end in the string overload's single lookup.
            if (hbRoot == null)
                return FindAll(HBNode.HouseBaseRoot);
            else
                return FindAll(hbRoot.HouseBasePath);
        }

        /// <summary>
        /// Reads the same Indicator node as HBIconIndicator.FindAll.
        /// </summary>
        public static List<HBIndicator> FindAll(string houseBaseRoot)
        {
            // Each call builds new instances from the current sub-nodes, so indicators added later
            // appear only in a later call.
            return HBDevice.GetNode(HouseBaseType.Indicator, houseBaseRoot).SubNodes.
                Select(subNode => new HBIndicator(subNode.HouseBasePath)).ToList();
        }

        /// <summary>
        /// Always resolves against the global root, not a given HBRoot.
        /// </summary>
        [Obsolete("Do not use static variables for houseBasePath!")]
        public static HBIndicator FindByName(string indicatorName)
        {
            // Chains the Indicator node, the named sub-node and its path into a new instance.
            return new HBIndicator(HBNode.GetNode(HouseBaseType.Indicator).GetSubNode(indicatorName).HouseBasePath);
        }
    }
}
