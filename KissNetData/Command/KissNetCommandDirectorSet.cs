namespace KissNetData.Command
{
    /// <summary>
    /// Sets a director (room thermostat) channel: <c>channel;unit;value</c>, e.g. unit CEL with the
    /// setpoint in degrees Celsius.
    /// </summary>
    public class KissNetCommandDirectorSet : KissNetCommandTelegram
    {
        private readonly string _unit;
        private readonly float _value;

        public KissNetCommandDirectorSet(string addressFrom, string addressTo, int channel, string unit, float value)
            : base(addressFrom, addressTo)
        {
            Channel = channel;
            _unit = unit;
            _value = value;
        }

        internal KissNetCommandDirectorSet(string addressFrom, string addressTo, string[] p)
            : base(addressFrom, addressTo)
        {
            TelegramText.Expect(p, 3);
            Channel = TelegramText.ParseInt(p[0]);
            _unit = p[1];
            _value = TelegramText.ParseFloat(p[2]);
        }

        protected override string[] Params
        {
            get { return new[] { TelegramText.Int(Channel), _unit, TelegramText.Float(_value) }; }
        }
    }
}
