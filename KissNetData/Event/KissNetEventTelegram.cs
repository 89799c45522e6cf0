namespace KissNetData.Event
{
    /// <summary>
    /// A telegram a device sends to the cloud. Events are only read from text (see
    /// <see cref="KissNetFactory"/>).
    /// </summary>
    public abstract class KissNetEventTelegram : KissNetTelegram
    {
        protected KissNetEventTelegram(string addressFrom, string addressTo)
            : base(addressFrom, addressTo)
        {
        }

        /// <summary>
        /// The device channel the event comes from. A system config event carries none; the
        /// receiver sets it from the config name.
        /// </summary>
        public int Channel { get; set; }
    }
}
