using KissNetData;
using KissNetData.Command;
using KissNetData.Event;

namespace KissNetDevice.KissNetActorsAndSensorsElements.altaVio.Cello
{
    /// <summary>
    /// Meteo for device version Cello
    /// </summary>
    class KissNetCelloMeteo : KissNetMeteo
    {
        public KissNetCelloMeteo(string houseBasePath) : base(houseBasePath)
        {
            highPriorityFiles = new HighPriorityFilesCello();
            lowPriorityFiles = new LowPriorityFilesCello();
        }

        /// <summary>
        /// Process specific answers for Meteo type Cello
        /// </summary>
        /// <param name="telegram">Parsed telegram</param>
        /// <returns>Answers to send</returns>
        public override KissNetTelegrams ProcessSpecificTelegram(KissNetTelegram telegram)
        {
            var specificAnswerTelegrams = new KissNetTelegrams();
            return specificAnswerTelegrams;
        }

        /// <summary>
        /// Create a specific telegram if file changed
        /// </summary>
        /// <param name="telegrams">Telegrams cloud</param>
        /// <param name="forceAll">True if all files must be sent</param>
        public override void CheckForSpecificChanges(KissNetTelegrams telegrams, bool forceAll = false)
        {
        }

        /// <summary>
        /// High priority files for InternetDevice Cello Meteo
        /// </summary>
        public class HighPriorityFilesCello : HighPriorityFiles
        {
            public HighPriorityFilesCello() : base()
            {
            }
        }

        /// <summary>
        /// Low priority files for InternetDevice Cello Meteo
        /// </summary>
        public class LowPriorityFilesCello : LowPriorityFiles
        {
            public LowPriorityFilesCello() : base()
            {
            }
        }
    }
}
