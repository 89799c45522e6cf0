namespace KissNetData.Command
{
    /// <summary>
    /// Makes a tunable-white dimmer channel show itself (blink) for a number of seconds, so the user can find it:
    /// <c>channel;seconds</c>.
    /// </summary>
    public class KissNetCommandTunableWhiteDimmerIdentify : KissNetCommandTelegram
    {
        private readonly uint _seconds;

        public KissNetCommandTunableWhiteDimmerIdentify(string addressFrom, string addressTo, int channel, uint seconds)
            : base(addressFrom, addressTo)
        {
            Channel = channel;
            _seconds = seconds;
        }

        internal KissNetCommandTunableWhiteDimmerIdentify(string addressFrom, string addressTo, string[] p)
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
