/*
 * Dimmer variant that assigns its own empty priority-file classes after the base constructor runs.
 * It overrides both device-specific hooks with no action, so neither hook adds anything to the
 * base processing.
 */
using System.Collections.Generic;
using GarsaVex.DataStructure;

namespace GarsaVex.GalraTorActorsAndSensorsElements.HardcodedWithHardwareDetection
{
    internal class GalraTorDimmer_750_559 : GalraTorDimmer
    {
        public static string ELEMENT_TYPE = "Dimmer_750_559";
        public class HighPriorityFilesDimmer_750_559 : HighPriorityFiles
        {

        }

        public class LowPriorityFilesDimmer_750_559 : LowPriorityFiles
        {
        }

        public GalraTorDimmer_750_559(string houseBasePath)
            : base(houseBasePath)
        {
            highPriorityFiles = new HighPriorityFilesDimmer_750_559();
            lowPriorityFiles = new LowPriorityFilesDimmer_750_559();
            
        }
        public override void ProcessSpecificTelegram(OblerioData oblerioData)
        {
        }

        public override void CheckForSpecificChanges(List<OblerioData> dataList)
        {
        }
    }
}
