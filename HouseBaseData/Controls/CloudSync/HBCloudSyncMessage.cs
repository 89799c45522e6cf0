/*
 * Enums for cloud sync: the kind of file or directory change, option flags for a value, and the
 * sync status.
 */
using System;

namespace HouseBaseData.Controls.CloudSync
{
    public enum Reason
    {
        FileCreate,
        FileChange,
        FileDelete,
        DirectoryCreate,
        DirectoryCreateRecursive,
        DirectoryDelete,
        Unknown
    }

	[Flags]
	public enum ValueOptions
    {
        None = 0,
        Compressed = 1,
    }

    /// <summary>
    /// Values are explicit, so member order does not matter.
    /// </summary>
    public enum SyncingStatus
    {
        ActivatedButNotAssigned = 1,
        ConnectedAndSyncing = 5,
        Disabled = 0,
        Error = 4,
        NotConnected = 3,
        Unknown = -1,
        ConnectetAndProcessingData = 2
    }
}
