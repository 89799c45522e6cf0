using KissNetData;
using KissNetData.Command;
using KissNetData.Event;

namespace KissNetDevice.KissNetActorsAndSensorsElements.altaVio.Cello
{
    /// <summary>
    /// Director for device version Cello
    /// </summary>
    class KissNetCelloDirector : KissNetDirector
    {
        public KissNetCelloDirector(string houseBasePath) : base(houseBasePath)
        {
            highPriorityFiles = new HighPriorityFilesCello();
            lowPriorityFiles = new LowPriorityFilesCello();
        }

        /// <summary>
        /// Process specific answers for Director type Cello
        /// </summary>
        /// <param name="telegram">Parsed telegram</param>
        /// <returns>Answers to send</returns>
        public override KissNetTelegrams ProcessSpecificTelegram(KissNetTelegram telegram)
        {
            var specificAnswerTelegrams = new KissNetTelegrams();
            if (telegram is KissNetEventSystemConfig)
            {
                var systemConfig = (KissNetEventSystemConfig)telegram;
                if ((systemConfig.Config == "DirectorLocal") && (systemConfig.Channel == 1))
                {
                    // Accepts "true" in any letter case or "1", trimmed. Anything else is stored
                    // as "0". Writing the "last" file too stops an echo back to the device.
                    var locale = systemConfig.Value.Trim().ToLower() == "true" || systemConfig.Value.Trim() == "1";
                    this.WriteText(LowPriorityFilesCello.DirectorLocal, locale ? "1" : "0", false);
                    this.WriteText(LowPriorityFilesCello.strLast + LowPriorityFilesCello.DirectorLocal, locale ? "1" : "0", false);
                }
            }
            return specificAnswerTelegrams;
        }

        /// <summary>
        /// Create a specific telegram if file changed
        /// </summary>
        /// <param name="telegrams">Telegrams cloud</param>
        /// <param name="forceAll">True if all files must be sent</param>
        public override void CheckForSpecificChanges(KissNetTelegrams telegrams, bool forceAll = false)
        {
            if (forceAll ||
                this.HasFileChanged(LowPriorityFilesCello.DirectorLocal) ||
                this.HasFileChanged(LowPriorityFilesCello.FeedbackValueIsNew))
            {
                this.CheckLocal(telegrams, forceSend: forceAll);
            }
        }

        #region Specific part

        /// <summary>
        /// Checks for files changed
        /// </summary>
        /// <param name="telegrams">Telegrams already existing to send to the cloud</param>
        /// <param name="forceSend">True if all configurations files should be checked automatically</param>
        private void CheckLocal(KissNetTelegrams telegrams, bool forceSend = false)
        {
            // Locale
            bool director_locale_ctrl = this.ReadBooleanText(LowPriorityFilesCello.DirectorLocal, true);
            // The current value defaults to true and the last value to false, so a missing file
            // causes one send.
            bool director_locale_save = this.ReadBooleanText(LowPriorityFilesCello.strLast + LowPriorityFilesCello.DirectorLocal, false);
            if (forceSend || director_locale_ctrl != director_locale_save)
            {
                telegrams.Add(new KissNetCommandSystemConfig(GlobalParameters.CloudAddress, Address, "DirectorLocal", (director_locale_ctrl) ? "1" : "0"));
                this.LogAction("Send director config to actor: DirectorLocal = " + director_locale_ctrl.ToString());
                this.WriteBooleanText(LowPriorityFilesCello.strLast + LowPriorityFilesCello.DirectorLocal, this.ReadBooleanText(LowPriorityFilesCello.DirectorLocal, false));
            }
            // feedback
            if (forceSend || this.FeedbackValueIsNew)
            {
                // The flag is cleared before the telegram is queued, so each feedback value is
                // sent once unless a send is forced.
                this.FeedbackValueIsNew = false;
                // Two decimals, e.g. 21.456 becomes "21.46". The decimal separator follows the
                // current culture.
                var strTempFeedback = this.FeedbackValue.ToString("0.00");
                this.LogAction("Send director externalTemperature to actor: " + strTempFeedback);
                var director_telegram = new KissNetCommandDirectorConfig(GlobalParameters.CloudAddress, Address, Channel, "TemperatureExtern", strTempFeedback);
                telegrams.Add(director_telegram);
            }
        }

        #endregion

        /// <summary>
        /// High priority files for InternetDevice Cello Director
        /// </summary>
        public class HighPriorityFilesCello : HighPriorityFiles
        {
            public HighPriorityFilesCello() : base()
            {
            }
        }

        /// <summary>
        /// Low priority files for InternetDevice Cello Director
        /// </summary>
        public class LowPriorityFilesCello : LowPriorityFiles
        {
            public static string DirectorLocal = "DirectorLocal";
            public static string FeedbackValueIsNew = "FeedbackValueIsNew";

            public LowPriorityFilesCello() : base()
            {
            }
        }
    }
}
