/*
 * Vehicle sensor node that classifies itself by SmartIconType. The comparison ignores case, so
 * "Car" also counts as a car, and any other or missing value makes both IsCar and IsBike false.
 */
using System;

namespace HouseBaseData.Sensors
{
    public class HBVehicle : HBSensor
    {
        public HBVehicle(string houseBasePath) : base (houseBasePath)
        {
        }

        public HBVehicle(HBNode node) : base (node)
        {
        }

        public bool IsCar
        {
            get
            {
                return string.Equals(SmartIconType, "car", StringComparison.CurrentCultureIgnoreCase);
            }
        }

        public bool IsBike
        {
            get
            {
                return string.Equals(SmartIconType, "bike", StringComparison.CurrentCultureIgnoreCase);
            }
        }


    }
}
