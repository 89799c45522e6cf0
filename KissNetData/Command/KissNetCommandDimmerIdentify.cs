namespace KissNetData.Command
{
    /// <summary>
    /// Makes a dimmer channel show itself (blink) for a number of seconds, so the user can find it:
    /// <c>channel;seconds</c>.
    /// </summary>
    public class KissNetCommandDimmerIdentify : KissNetCommandTelegram
    {
        private readonly uint _seconds;

        public KissNetCommandDimmerIdentify(string addressFrom, string addressTo, int channel, uint seconds)
            : base(addressFrom, addressTo)
        {
            Channel = channel;
            _seconds = seconds;
        }

        internal KissNetCommandDimmerIdentify(string addressFrom, string addressTo, string[] p)
            : base(addressFrom, addressTo)
        {
            TelegramText.Expect(p, 2);
            Channel = TelegramText.ParseInt(p[0]);
            _seconds = TelegramText.ParseUInt(p[1]);
        }

        protected override string[] Params
        {
            get { return new[] { TelegramText.Int(Channel), TelegramText.Int(_seconds) }; }
        }
    }
}
