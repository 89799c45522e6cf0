/*
 * Weather sensor variant that assigns its own empty priority-file classes after the base
 * constructor runs and overrides ProcessSpecificTelegram with no action.
 */
using GarsaVex.DataStructure;

namespace GarsaVex.GalraTorActorsAndSensorsElements.HardcodedWithHardwareDetection
{
    internal class GalraTorMeteo_750_463 : GalraTorMeteo
    {
        public static string ELEMENT_TYPE = "Meteo_750_463";
        public class HighPriorityFilesMeteo_750_463 : HighPriorityFiles
        {

        }

        public class LowPriorityFilesMeteo_750_463 : LowPriorityFiles
        {
        }

        public GalraTorMeteo_750_463(string houseBasePath)
            : base(houseBasePath)
        {
            highPriorityFiles = new HighPriorityFilesMeteo_750_463();
            lowPriorityFiles = new LowPriorityFilesMeteo_750_463();
            
        }
        public override void ProcessSpecificTelegram(OblerioData oblerioData)
        {
        }
    }
}
