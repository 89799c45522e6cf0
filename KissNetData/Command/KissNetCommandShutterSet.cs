namespace KissNetData.Command
{
    /// <summary>
    /// Moves a shutter channel: <c>channel;command;height;lamPos</c>. Commands: UP, DN, ST (stop),
    /// TU/TD (tilt) and HL (go to height and slat position, 0..1; -1 leaves one as it is).
    /// </summary>
    public class KissNetCommandShutterSet : KissNetCommandTelegram
    {
        private readonly string _command;

        public KissNetCommandShutterSet(string addressFrom, string addressTo, int channel, string command, float height, float lamPos)
            : base(addressFrom, addressTo)
        {
            Channel = channel;
            _command = command;
            Height = height;
            LamPos = lamPos;
        }

        internal KissNetCommandShutterSet(string addressFrom, string addressTo, string[] p)
            : base(addressFrom, addressTo)
        {
            TelegramText.Expect(p, 4);
            Channel = TelegramText.ParseInt(p[0]);
            _command = p[1];
            Height = TelegramText.ParseFloat(p[2]);
            LamPos = TelegramText.ParseFloat(p[3]);
        }

        public float Height { get; set; }

        public float LamPos { get; set; }

        protected override string[] Params
        {
            get { return new[] { TelegramText.Int(Channel), _command, TelegramText.Float(Height), TelegramText.Float(LamPos) }; }
        }
    }
}
