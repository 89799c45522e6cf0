using System.Collections.Generic;
using System.Linq;

namespace HouseBaseData.Sensors
{
    /// <summary>
    /// A reader (card, key or tag reader) under Sensors/Reader: the token pages list the readers that
    /// read a token's kind (its CompatibilityKey, as the identity keys and tokens keep it).
    /// </summary>
    public class HBReader : HBSensor
    {
        public HBReader(string houseBasePath) : base(houseBasePath)
        {
        }

        public static List<HBReader> FindAll()
        {
            return HBNode.GetNode(Enum.HouseBaseType.Reader).SubNodes.Select(subNode => new HBReader(subNode.HouseBasePath)).ToList();
        }

        public string CompatibilityKey
        {
            get { return ReadText("CompatibilityKey"); }
        }
    }
}
