/*
 * Switch variant that FindSwitches creates for types ending in "Switch_750_1405" or equal to
 * "OblerioZeroConfig.Switch"; it only assigns its own empty priority-file classes after the base
 * constructor runs.
 */
using GarsaVex.DataStructure.Tcp;

namespace GarsaVex.GalraTorActorsAndSensorsElements.HardcodedWithHardwareDetection
{
    internal class GalraTorSwitch_750_1405 : GalraTorSwitch
    {
        public static string ELEMENT_TYPE = "Switch_750_1405";
        public class HighPriorityFiles_750_1405 : HighPriorityFiles
        {

        }

        public class LowPriorityFiles_750_1405 : LowPriorityFiles
        {
        }

        public GalraTorSwitch_750_1405(string houseBasePath)
            : base(houseBasePath)
        {
            highPriorityFiles = new HighPriorityFiles_750_1405();
            lowPriorityFiles = new LowPriorityFiles_750_1405();
            
        }
    }
}
