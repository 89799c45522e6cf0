namespace KissNetData.Event
{
    /// <summary>
    /// A shutter channel reports its movement: <c>channel;command;height;lamPos</c> (UP, DN or ST;
    /// height and slat position 0..1, -1 when not known).
    /// </summary>
    public class KissNetEventShutterChange : KissNetEventTelegram
    {
        internal KissNetEventShutterChange(string addressFrom, string addressTo, string[] p)
            : base(addressFrom, addressTo)
        {
            TelegramText.Expect(p, 4);
            Channel = TelegramText.ParseInt(p[0]);
            Command = p[1];
            Height = TelegramText.ParseFloat(p[2]);
            LamPos = TelegramText.ParseFloat(p[3]);
        }

        public string Command { get; }

        public float Height { get; }

        public float LamPos { get; }

        protected override string[] Params
        {
            get { return new[] { TelegramText.Int(Channel), Command, TelegramText.Float(Height), TelegramText.Float(LamPos) }; }
        }
    }
}
