namespace KissNetData.Event
{
    /// <summary>
    /// One setting of a shutter channel, as the device has it: <c>channel;config;value</c>.
    /// </summary>
    public class KissNetEventShutterConfig : KissNetEventTelegram
    {
        internal KissNetEventShutterConfig(string addressFrom, string addressTo, string[] p)
            : base(addressFrom, addressTo)
        {
            TelegramText.Expect(p, 3);
            Channel = TelegramText.ParseInt(p[0]);
            Config = p[1];
            Value = p[2];
        }

        public string Config { get; }

        public string Value { get; }

        protected override string[] Params
        {
            get { return new[] { TelegramText.Int(Channel), Config, Value }; }
        }
    }
}
