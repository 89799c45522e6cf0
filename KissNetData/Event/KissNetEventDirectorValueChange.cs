namespace KissNetData.Event
{
    /// <summary>
    /// A director (room thermostat) channel reports its setpoint: <c>channel;value</c>.
    /// </summary>
    public class KissNetEventDirectorValueChange : KissNetEventTelegram
    {
        internal KissNetEventDirectorValueChange(string addressFrom, string addressTo, string[] p)
            : base(addressFrom, addressTo)
        {
            TelegramText.Expect(p, 2);
            Channel = TelegramText.ParseInt(p[0]);
            Value = TelegramText.ParseFloat(p[1]);
        }

        public float Value { get; }

        protected override string[] Params
        {
            get { return new[] { TelegramText.Int(Channel), TelegramText.Float(Value) }; }
        }
    }
}
