namespace KissNetData.Event
{
    /// <summary>
    /// A tunable-white dimmer channel has changed: <c>channel;temp;value</c> (Kelvin, level 0..1).
    /// </summary>
    public class KissNetEventTunableWhiteDimmerChange : KissNetEventTelegram
    {
        internal KissNetEventTunableWhiteDimmerChange(string addressFrom, string addressTo, string[] p)
            : base(addressFrom, addressTo)
        {
            TelegramText.Expect(p, 3);
            Channel = TelegramText.ParseInt(p[0]);
            Temp = TelegramText.ParseInt(p[1]);
            Value = TelegramText.ParseFloat(p[2]);
        }

        public int Temp { get; }

        public float Value { get; }

        protected override string[] Params
        {
            get { return new[] { TelegramText.Int(Channel), TelegramText.Int(Temp), TelegramText.Float(Value) }; }
        }
    }
}
