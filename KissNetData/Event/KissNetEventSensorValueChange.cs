namespace KissNetData.Event
{
    /// <summary>
    /// A sensor channel reports a reading: <c>channel;value;unit</c>.
    /// </summary>
    public class KissNetEventSensorValueChange : KissNetEventTelegram
    {
        internal KissNetEventSensorValueChange(string addressFrom, string addressTo, string[] p)
            : base(addressFrom, addressTo)
        {
            TelegramText.Expect(p, 3);
            Channel = TelegramText.ParseInt(p[0]);
            SensorValue = TelegramText.ParseFloat(p[1]);
            SensorUnit = p[2];
        }

        public float SensorValue { get; }

        public string SensorUnit { get; }

        protected override string[] Params
        {
            get { return new[] { TelegramText.Int(Channel), TelegramText.Float(SensorValue), SensorUnit }; }
        }
    }
}
