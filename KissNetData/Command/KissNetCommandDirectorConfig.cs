namespace KissNetData.Command
{
    /// <summary>
    /// Sets one setting of a director channel: <c>channel;config;value</c>.
    /// </summary>
    public class KissNetCommandDirectorConfig : KissNetCommandTelegram
    {
        private readonly string _config;
        private readonly string _value;

        public KissNetCommandDirectorConfig(string addressFrom, string addressTo, int channel, string config, string value)
            : base(addressFrom, addressTo)
        {
            Channel = channel;
            _config = config;
            _value = value;
        }

        internal KissNetCommandDirectorConfig(string addressFrom, string addressTo, string[] p)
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
