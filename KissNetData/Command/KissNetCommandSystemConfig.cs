namespace KissNetData.Command
{
    /// <summary>
    /// Sets one setting of a device as a whole (e.g. Beep, Led, Brightness, RelaisLocal2): <c>config;value</c>, no channel.
    /// </summary>
    public class KissNetCommandSystemConfig : KissNetCommandTelegram
    {
        private readonly string _config;
        private readonly string _value;

        public KissNetCommandSystemConfig(string addressFrom, string addressTo, string config, string value)
            : base(addressFrom, addressTo)
        {
            _config = config;
            _value = value;
        }

        internal KissNetCommandSystemConfig(string addressFrom, string addressTo, string[] p)
            : base(addressFrom, addressTo)
        {
            TelegramText.Expect(p, 2);
            _config = p[0];
            _value = p[1];
        }

        protected override string[] Params
        {
            get { return new[] { _config, _value }; }
        }
    }
}
