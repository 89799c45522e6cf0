namespace KissNetData.Command
{
    /// <summary>
    /// Sets one setting of a dimmer channel: <c>channel;config;value</c>.
    /// </summary>
    public class KissNetCommandDimmerConfig : KissNetCommandTelegram
    {
        private readonly string _value;

        public KissNetCommandDimmerConfig(string addressFrom, string addressTo, int channel, string config, string value)
            : base(addressFrom, addressTo)
        {
            Channel = channel;
            Config = config;
            _value = value;
        }

        internal KissNetCommandDimmerConfig(string addressFrom, string addressTo, string[] p)
            : base(addressFrom, addressTo)
        {
            TelegramText.Expect(p, 3);
            Channel = TelegramText.ParseInt(p[0]);
            Config = p[1];
            _value = p[2];
        }

        /// <summary>
        /// The name of the setting, e.g. DimValueMin.
        /// </summary>
        public string Config { get; }

        protected override string[] Params
        {
            get { return new[] { TelegramText.Int(Channel), Config, _value }; }
        }
    }
}
