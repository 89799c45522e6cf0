namespace HouseBaseData.Sensors.Meters
{
    /// <summary>
    /// A meter (counter) sensor node.
    /// </summary>
    public class HBMeter : HBSensor
    {
        public HBMeter(string houseBasePath)
            : base(houseBasePath)
        {
        }

        public HBMeter(HBNode node)
            : base(node)
        {
        }
    }
}
