namespace KissNetData.Command
{
    /// <summary>
    /// Sets a colour dimmer channel: <c>channel;H;S;V;Temp</c>. Temp -1 means the HSV colour is
    /// meant (hue in degrees, saturation and value 0..1); otherwise the light goes white at Temp
    /// Kelvin with level V, and H and S are -1.
    /// </summary>
    public class KissNetCommandColorDimmerSet : KissNetCommandTelegram
    {
        private readonly float _h;
        private readonly float _s;
        private readonly float _v;
        private readonly int _temp;

        public KissNetCommandColorDimmerSet(string addressFrom, string addressTo, int channel, float h, float s, float v)
            : base(addressFrom, addressTo)
        {
            Channel = channel;
            _h = h;
            _s = s;
            _v = v;
            _temp = -1;
        }

        public KissNetCommandColorDimmerSet(string addressFrom, string addressTo, int channel, int temp, float level)
            : base(addressFrom, addressTo)
        {
            Channel = channel;
            _h = -1;
            _s = -1;
            _v = level;
            _temp = temp;
        }

        internal KissNetCommandColorDimmerSet(string addressFrom, string addressTo, string[] p)
            : base(addressFrom, addressTo)
        {
            TelegramText.Expect(p, 5);
            Channel = TelegramText.ParseInt(p[0]);
            _h = TelegramText.ParseFloat(p[1]);
            _s = TelegramText.ParseFloat(p[2]);
            _v = TelegramText.ParseFloat(p[3]);
            _temp = TelegramText.ParseInt(p[4]);
        }

        protected override string[] Params
        {
            get
            {
                return new[]
                {
                    TelegramText.Int(Channel), TelegramText.Float(_h), TelegramText.Float(_s), TelegramText.Float(_v),
                    TelegramText.Int(_temp)
                };
            }
        }
    }
}
