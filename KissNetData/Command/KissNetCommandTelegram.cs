namespace KissNetData.Command
{
    /// <summary>
    /// A telegram the cloud sends to a device.
    /// </summary>
    public abstract class KissNetCommandTelegram : KissNetTelegram
    {
        protected KissNetCommandTelegram(string addressFrom, string addressTo)
            : base(addressFrom, addressTo)
        {
        }

        /// <summary>
        /// The device channel addressed; 0 for the telegrams that address a whole device (system,
        /// camera and ready-to-assign config), which carry no channel.
        /// </summary>
        public int Channel { get; set; }
    }
}
