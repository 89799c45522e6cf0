using System;

namespace HouseBaseData.Controls.CloudSync
{
    /// <summary>
    /// One local change (file or folder below a house base root) that the cloud sync must pass on.
    /// </summary>
    public class ChangeQueueEntry
    {
        public ChangeQueueEntry(string houseBaseRoot, string path)
        {
            HouseBaseRoot = houseBaseRoot;
            Path = path;
            Reason = Reason.Unknown;
        }

        public string HouseBaseRoot { get; set; }

        /// <summary>
        /// Path relative to the house base root.
        /// </summary>
        public string Path { get; set; }

        public DateTime Time { get; set; }

        public Reason Reason { get; set; }

        public void Update(DateTime time, Reason reason)
        {
            Time = time;
            Reason = reason;
        }
    }
}
