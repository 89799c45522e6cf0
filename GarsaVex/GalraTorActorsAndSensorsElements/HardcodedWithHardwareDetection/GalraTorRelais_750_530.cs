/*
 * Relay variant that FindRelaiss creates for types ending in "Relais_750_530" or equal to
 * "OblerioZeroConfig.Relais". It assigns its own empty priority-file classes and overrides both
 * hooks with no action. HasChanges caches its field sets under this type, separately from
 * GalraTorRelais.
 */
using System.Collections.Generic;
using GarsaVex.DataStructure;

namespace GarsaVex.GalraTorActorsAndSensorsElements.HardcodedWithHardwareDetection
{
    public class GalraTorRelais_750_530 : GalraTorRelais
    {
        public static string ELEMENT_TYPE = "Relais_750_530";
        public class HighPriorityFiles_750_530 : HighPriorityFiles
        {

        }

        public class LowPriorityFiles_750_530 : LowPriorityFiles
        {
        }

        public GalraTorRelais_750_530(string houseBasePath)
            : base(houseBasePath)
        {
            highPriorityFiles = new HighPriorityFiles_750_530();
            lowPriorityFiles = new LowPriorityFiles_750_530();
            
        }
        public override void ProcessSpecificTelegram(OblerioData oblerioData)
        {
        }

        public override void CheckForSpecificChanges(List<OblerioData> dataList)
        {
        }
    }
}
