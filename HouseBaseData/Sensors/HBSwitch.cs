/*
 * Switch sensor node that holds program names for the different press kinds and the name of a
 * linked indicator under "Actors/Indicators" of the same house base root. GetLinkedIndicator and
 * GetLinkedIconIndicator both resolve that one name, each with its own existence check. Delete
 * removes the linked color indicator along with the switch.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using HouseBaseData.Actors;

namespace HouseBaseData.Sensors
{
    public class HBSwitch : HBSensor
    {
        public HBSwitch() : base (HBNode.GetNodePath(Enum.HouseBaseType.Switch))
        {
        }

        public HBSwitch(string houseBasePath) : base (houseBasePath)
        {
        }

        /// <summary>
        /// Only builds the object for a path under the static HouseBaseRoot; nothing is written to
        /// storage.
        /// </summary>
        public static HBSwitch Create(string switchName)
        {
            var path = Path.Combine(HouseBaseRoot, "Sensors", "Switch", switchName);
            var hbSwitch=new HBSwitch(path);
            return hbSwitch;
        }

        [Obsolete("Do not use static variables for houseBasePath!")]
        public static List<HBSwitch> FindAll()
        {
            // Forwards to the root overload with the static HouseBaseRoot.
            return FindAll(HouseBaseRoot);
        }

        public static List<HBSwitch> FindAll(string houseBaseRoot)
        {
            return HBDevice.GetNode(Enum.HouseBaseType.Switch, houseBaseRoot).SubNodes.Select(subNode => new HBSwitch(subNode.HouseBasePath)).ToList();
        }

        public bool IsCello
        {
            get
            {
                // Exact, case-sensitive comparison of the Type value.
                return string.Equals(Type,"Cloud.Switch");
            }
        }

        public string Prg_Long
        {
            get { return ReadText("Prg_Long"); }
            set { WriteText("Prg_Long", value); }
        }

        public string Prg_Press
        {
            get { return ReadText("Prg_Press"); }
            set { WriteText("Prg_Press", value); }
        }

        public string Prg_Rel
        {
            get { return ReadText("Prg_Rel"); }
            set { WriteText("Prg_Rel", value); }
        }

        public string Prg_Short
        {
            get { return ReadText("Prg_Short"); }
            set { WriteText("Prg_Short", value); }
        }
        public string Prg_XLong
        {
            get { return ReadText("Prg_XLong"); }
            set { WriteText("Prg_XLong", value); }
        }

        public string LinkIndicator
        {
            get { return ReadText("LinkIndicator"); }
            set { WriteText("LinkIndicator",value); }
        }

        public HBColorIndicator GetLinkedIndicator()
        {
            if (string.IsNullOrEmpty(LinkIndicator)) return null;
            // The root is derived from this switch's own path rather than the static root, so the
            // indicator is looked up in the same tree. Returns null when no name is set or the
            // indicator node does not exist.
            var linkedIndicator=new HBColorIndicator(Path.Combine(IOAccess.DetermineHouseBaseRoot(HouseBasePath),"Actors", "Indicators", LinkIndicator));
            if (linkedIndicator.Exists())
                return linkedIndicator;
            return null;
        }

        public HBIconIndicator GetLinkedIconIndicator()
        {
            if (string.IsNullOrEmpty(LinkIndicator)) return null;
            var linkedIconIndicator=new HBIconIndicator(Path.Combine(IOAccess.DetermineHouseBaseRoot(HouseBasePath), "Actors", "Indicators", LinkIndicator));
            // Besides the node existing, the icon variant also requires an "Icon2" entry.
            if (linkedIconIndicator.Exists() && linkedIconIndicator.ExistsText("Icon2"))
                return linkedIconIndicator;
            return null;
        }

        public bool LinkIndicatorAdvancedSettingsEnabled
        {
            get { return ReadBooleanText("LinkIndicatorAdvancedSettingsEnabled", false); }
            set { WriteBooleanText("LinkIndicatorAdvancedSettingsEnabled", value); }
        }

        public override void Delete()
        {
            // Deletes the linked indicator first, only when GetLinkedIndicator finds one, and then
            // deletes the switch node itself.
            var hbIndicator = GetLinkedIndicator();
            if(hbIndicator!=null)
                hbIndicator.Delete();
            base.Delete();
        }
    }
}
