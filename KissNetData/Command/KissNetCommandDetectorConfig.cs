namespace KissNetData.Command
{
    /// <summary>
    /// Sets one setting of a detector channel: <c>channel;config;value</c>.
    /// </summary>
    public class KissNetCommandDetectorConfig : KissNetCommandTelegram
    {
        private readonly string _config;
        private readonly string _value;

        public KissNetCommandDetectorConfig(string addressFrom, string addressTo, int channel, string config, string value)
            : base(addressFrom, addressTo)
        {
            Channel = channel;
            _config = config;
            _value = value;
        }

        internal KissNetCommandDetectorConfig(string addressFrom, string addressTo, string[] p)
            : base(addressFrom, addressTo)
        {
            TelegramText.Expect(p, 3);
            Channel = TelegramText.ParseInt(p[0]);
            _config = p[1];
            _value = p[2];
        }

        protected override string[] Params
        {
            get { return new[] { TelegramText.Int(Channel), _config, _value }; }
        }
    }
}
