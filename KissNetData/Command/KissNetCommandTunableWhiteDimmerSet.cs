namespace KissNetData.Command
{
    /// <summary>
    /// Sets a tunable-white dimmer channel: <c>channel;temp;value</c> (temperature in Kelvin,
    /// level 0..1).
    /// </summary>
    public class KissNetCommandTunableWhiteDimmerSet : KissNetCommandTelegram
    {
        private readonly int _temp;
        private readonly float _value;

        public KissNetCommandTunableWhiteDimmerSet(string addressFrom, string addressTo, int channel, int temp, float value)
            : base(addressFrom, addressTo)
        {
            Channel = channel;
            _temp = temp;
            _value = value;
        }

        internal KissNetCommandTunableWhiteDimmerSet(string addressFrom, string addressTo, string[] p)
            : base(addressFrom, addressTo)
        {
            TelegramText.Expect(p, 3);
            Channel = TelegramText.ParseInt(p[0]);
            _temp = TelegramText.ParseInt(p[1]);
            _value = TelegramText.ParseFloat(p[2]);
        }

        protected override string[] Params
        {
            get { return new[] { TelegramText.Int(Channel), TelegramText.Int(_temp), TelegramText.Float(_value) }; }
        }
    }
}
