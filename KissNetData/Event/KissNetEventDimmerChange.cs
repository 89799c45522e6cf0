namespace KissNetData.Event
{
    /// <summary>
    /// A dimmer channel's level has changed: <c>channel;value</c> (0..1).
    /// </summary>
    public class KissNetEventDimmerChange : KissNetEventTelegram
    {
        internal KissNetEventDimmerChange(string addressFrom, string addressTo, string[] p)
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
