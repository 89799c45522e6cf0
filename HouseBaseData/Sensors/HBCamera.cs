/*
 * Camera sensor node that stores video login values as text entries and finds camera nodes through
 * the camera type node, either by the static default or under a given root.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using HouseBaseData;
using HouseBaseData.Systems.ProcessControl;

namespace HouseBaseData.Sensors
{
    public class HBCamera : HBSensor
    {
        public HBCamera(string houseBasePath) : base(houseBasePath)
        {
        }

        [Obsolete("Do not use static variables for houseBasePath!")]
        public HBCamera() : base(HBNode.GetNode(Enum.HouseBaseType.Camera).HouseBasePath)
        {
        }

        public string VideoUserName
        {
            // A missing entry reads as an empty string rather than null; the same holds for
            // VideoPassword.
            get { return ReadText("VideoUserName", ""); }
            set { WriteText("VideoUserName", value); }
        }

        public string VideoPassword
        {
            get { return ReadText("VideoPassword", ""); }
            set { WriteText("VideoPassword", value); }
        }

        [Obsolete("Do not use static variables for houseBasePath!")]
        public static List<HBCamera> FindAll()
        {
            return HBNode.GetNode(Enum.HouseBaseType.Camera).SubNodes.Select(subNode => new HBCamera(subNode.HouseBasePath)).ToList();
        }

        /// <summary>
        /// Creates one HBCamera for each sub node of the camera type node under the given root.
        /// </summary>
        public static List<HBCamera> FindAll(string houseBaseRoot)
        {
            return HBDevice.GetNode(Enum.HouseBaseType.Camera, houseBaseRoot).SubNodes.Select(subNode => new HBCamera(subNode.HouseBasePath)).ToList();
        }

    }
}
