/*
 * Switch variant that FindSwitches creates for types ending in "GalraTor.SwitchGarmefen". It keeps
 * the base switch handling. It only assigns its own empty priority-file classes after the base
 * constructor runs, and overrides ProcessSpecificTelegram with no action.
 */
using HouseBaseData;
using HouseBaseData.LocalFunction;
using GarsaVex.DataStructure;
using GarsaVex.DataStructure.Tcp;
using GarsaVex.Helper;
using HouseBaseData.Sensors;

namespace GarsaVex.GalraTorActorsAndSensorsElements.Garmefen
{
    public class GalraTorSwitch_Garmefen : GalraTorSwitch
    {

        public static string ELEMENT_TYPE = "GalraTor.SwitchGarmefen";
        public class HighPriorityFilesSwitch750_1405 : HighPriorityFiles
        {

        }

        public class LowPriorityFilesSwitch750_1405 : LowPriorityFiles
        {

        }

        public GalraTorSwitch_Garmefen(string houseBasePath)
            : base(houseBasePath)
        {
            // Change the priority files through constructor
            highPriorityFiles = new HighPriorityFilesSwitch750_1405();
            lowPriorityFiles = new LowPriorityFilesSwitch750_1405();
        }

        #region Process telegrams
        /// <summary>
        /// This function changes the object base on received telegram.
        /// </summary>
        /// <param name="oblerioData"></param>
        public override void ProcessSpecificTelegram(OblerioData oblerioData)
        {
        }
        #endregion

    }
}
