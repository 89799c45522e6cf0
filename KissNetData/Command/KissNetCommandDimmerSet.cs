namespace KissNetData.Command
{
    /// <summary>
    /// Sets a dimmer channel's level, 0..1: <c>channel;value</c>.
    /// </summary>
    public class KissNetCommandDimmerSet : KissNetCommandTelegram
    {
        private readonly float _value;

        public KissNetCommandDimmerSet(string addressFrom, string addressTo, int channel, float value)
            : base(addressFrom, addressTo)
        {
            Channel = channel;
            _value = value;
        }

        internal KissNetCommandDimmerSet(string addressFrom, string addressTo, string[] p)
            : base(addressFrom, addressTo)
        {
            TelegramText.Expect(p, 2);
            Channel = TelegramText.ParseInt(p[0]);
            _value = TelegramText.ParseFloat(p[1]);
        }

        protected override string[] Params
        {
            get { return new[] { TelegramText.Int(Channel), TelegramText.Float(_value) }; }
        }
    }
}
