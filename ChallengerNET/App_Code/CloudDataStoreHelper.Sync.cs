using HouseBaseData.Controls.CloudSync;

public static partial class CloudDataStoreHelper
{
    /// <summary>
    /// Whether the house base is paired with the cloud (Controls/CloudSync PairingKey) and its
    /// sync is on.
    /// </summary>
    public static bool IsSyncedHouseBase(string houseBaseRoot)
    {
        var sync = new HBCloudSync(houseBaseRoot);
        return !string.IsNullOrEmpty(sync.PairingKey) && !sync.SyncDisabled;
    }
}
