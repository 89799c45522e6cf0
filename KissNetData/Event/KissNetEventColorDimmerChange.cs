namespace KissNetData.Event
{
    /// <summary>
    /// A colour dimmer channel has changed: <c>channel;H;S;V;Temp</c>. Temp -1 means the HSV colour
    /// holds (hue in degrees, saturation and value 0..1); otherwise the light is white at Temp Kelvin
    /// with level V.
    /// </summary>
    public class KissNetEventColorDimmerChange : KissNetEventTelegram
    {
        internal KissNetEventColorDimmerChange(string addressFrom, string addressTo, string[] p)
            : base(addressFrom, addressTo)
        {
            TelegramText.Expect(p, 5);
            Channel = TelegramText.ParseInt(p[0]);
            H = TelegramText.ParseFloat(p[1]);
            S = TelegramText.ParseFloat(p[2]);
            V = TelegramText.ParseFloat(p[3]);
            Temp = TelegramText.ParseInt(p[4]);
        }

        public float H { get; }

        public float S { get; }

        public float V { get; }

        public int Temp { get; }

        protected override string[] Params
        {
            get { return new[] { TelegramText.Int(Channel), TelegramText.Float(H), TelegramText.Float(S), TelegramText.Float(V), TelegramText.Int(Temp) }; }
        }
    }
}
