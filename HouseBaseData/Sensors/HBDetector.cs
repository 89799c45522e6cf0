/*
 * Detector sensor node that exposes its current on/off value and the names of the programs for
 * switching on and off, all kept as text entries. Detector nodes are found under the detector type
 * node, either by the static default or under a given root.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using HouseBaseData;
using HouseBaseData.Systems.ProcessControl;

namespace HouseBaseData.Sensors
{
    public class HBDetector : HBSensor
    {
        public HBDetector(string houseBasePath) : base(houseBasePath)
        {
        }

        [Obsolete("Do not use static variables for houseBasePath!")]
        public HBDetector() : base(HBNode.GetNode(Enum.HouseBaseType.Detector).HouseBasePath)
        {
        }

        [Obsolete("Do not use static variables for houseBasePath!")]
        public static List<HBDetector> FindAll()
        {
            return HBNode.GetNode(Enum.HouseBaseType.Detector).SubNodes.Select(subNode => new HBDetector(subNode.HouseBasePath)).ToList();
        }

        /// <summary>
        /// Creates one HBDetector for each sub node of the detector type node under the given root.
        /// </summary>
        public static List<HBDetector> FindAll(string houseBaseRoot)
        {
            return HBDevice.GetNode(Enum.HouseBaseType.Detector, houseBaseRoot).SubNodes.Select(subNode => new HBDetector(subNode.HouseBasePath)).ToList();
        }

        public bool ActValue
        {
            // Only a stored 1 reads as true; a missing entry falls back to 0.
            get { return ReadIntegerText("ActValue", 0) == 1; }
            set { WriteText("ActValue", value ? "1" : "0"); }
        }

        public string PrgOn
        {
            get { return ReadText("Prg_On"); }
            set { WriteText("Prg_On", value); }
        }

        public string PrgOff
        {
            get { return ReadText("Prg_Off"); }
            set { WriteText("Prg_Off", value); }
        }
    }
}
