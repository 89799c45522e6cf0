namespace HouseBaseData.Interface
{
    /// <summary>
    /// The cloud's interface node (Interface/Cloud), which the interface list opens on the cloud
    /// settings page; it is switched off while the cloud sync is.
    /// </summary>
    public class HBCloudInterface : HBInterface
    {
        public HBCloudInterface() : base(System.IO.Path.Combine(HouseBaseRoot, "Interface", "Cloud"))
        {
        }

        /// <summary>
        /// Sets the node's Disabled to the cloud sync's SyncDisabled (when the node exists).
        /// </summary>
        public void UpdateDisabled()
        {
            if (Exists())
            {
                WriteText("Disabled", new Controls.CloudSync.HBCloudSync().SyncDisabled.ToString());
            }
        }
    }
}
