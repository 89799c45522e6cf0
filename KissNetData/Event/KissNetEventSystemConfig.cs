namespace KissNetData.Event
{
    /// <summary>
    /// One setting of a device as a whole: <c>config;value</c>. It carries no channel; the receiver
    /// sets Channel from the config name.
    /// </summary>
    public class KissNetEventSystemConfig : KissNetEventTelegram
    {
        internal KissNetEventSystemConfig(string addressFrom, string addressTo, string[] p)
            : base(addressFrom, addressTo)
        {
            TelegramText.Expect(p, 2);
            Config = p[0];
            Value = p[1];
        }

        public string Config { get; }

        public string Value { get; }

        protected override string[] Params
        {
            get { return new[] { Config, Value }; }
        }
    }
}
