using System;
using System.IO;
using Newtonsoft.Json;

namespace HouseBaseData.Controls.CloudSync
{
    /// <summary>
    /// Settings and state of the cloud sync of one house, kept under Controls/CloudSync, and the
    /// queue of local changes it passes on (ChangeQueue.txt there, one JSON entry a line).
    /// </summary>
    public class HBCloudSync : HBNode
    {
        public HBCloudSync() : this(HouseBaseRoot)
        {
        }

        public HBCloudSync(string houseBaseRoot) : base(System.IO.Path.Combine(houseBaseRoot, "Controls", "CloudSync"))
        {
            _houseBaseRoot = houseBaseRoot;
        }

        public bool SyncDisabled
        {
            get { return ReadBooleanText("SyncDisabled", false); }
            set { WriteText("SyncDisabled", value.ToString()); }
        }

        public string HouseBaseGuid
        {
            get { return ReadText("HouseBaseGuid"); }
            set { WriteText("HouseBaseGuid", value); }
        }

        public string PairingKey
        {
            get { return ReadText("PairingKey"); }
            set { WriteText("PairingKey", value); }
        }

        public bool InitialSyncCompleted
        {
            get { return ReadBooleanText("InitialSyncCompleted", false); }
            set { WriteText("InitialSyncCompleted", value.ToString()); }
        }

        /// <summary>
        /// Unknown when nothing or no known status is stored.
        /// </summary>
        public SyncingStatus ActStatus
        {
            get
            {
                SyncingStatus status;
                return System.Enum.TryParse(ReadText("ActStatus"), out status) ? status : SyncingStatus.Unknown;
            }
            set { WriteText("ActStatus", value.ToString()); }
        }

        public string ActStatusDetail
        {
            get { return ReadText("ActStatusDetail"); }
            set { WriteText("ActStatusDetail", value); }
        }

        public string ChangeQueueFile
        {
            get { return System.IO.Path.Combine(HouseBasePath, "ChangeQueue.txt"); }
        }

        /// <summary>
        /// Appends the entry to the change queue. Written with System.IO directly, since a write
        /// through IOAccess would queue itself again.
        /// </summary>
        public void AddToChangeQueueIoAccess(ChangeQueueEntry entry)
        {
            Directory.CreateDirectory(HouseBasePath);
            File.AppendAllText(ChangeQueueFile, JsonConvert.SerializeObject(entry) + Environment.NewLine);
        }

        /// <summary>
        /// A command to the cloud sync program (e.g. "reset"), which it reads from here.
        /// </summary>
        public string Command
        {
            get { return ReadText("Command"); }
            set { WriteText("Command", value); }
        }

        /// <summary>
        /// The cloud server the house is paired with; empty when it is unpaired.
        /// </summary>
        public string CloudHost
        {
            get { return ReadText("CloudHost"); }
            set { WriteText("CloudHost", value); }
        }

        /// <summary>
        /// Whether the text can be a pairing key: the key's form is not known here, so any text
        /// that is not blank passes; the cloud decides on pairing.
        /// </summary>
        public static bool IsValidPairingKey(string pairingKey)
        {
            return !string.IsNullOrWhiteSpace(pairingKey);
        }
    }
}
