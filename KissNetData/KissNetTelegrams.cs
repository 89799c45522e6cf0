using System.Collections.Generic;

namespace KissNetData
{
    /// <summary>
    /// Telegrams in the order they are to be sent.
    /// </summary>
    public class KissNetTelegrams : List<KissNetTelegram>
    {
        /// <summary>
        /// Appends all telegrams of another list.
        /// </summary>
        public void Add(KissNetTelegrams telegrams)
        {
            AddRange(telegrams);
        }
    }
}
