namespace KissNetData.Command
{
    /// <summary>
    /// Switches a relais channel: <c>channel;state</c> (state 1/0).
    /// </summary>
    public class KissNetCommandRelaisSet : KissNetCommandTelegram
    {
        private readonly bool _state;

        public KissNetCommandRelaisSet(string addressFrom, string addressTo, int channel, bool state)
            : base(addressFrom, addressTo)
        {
            Channel = channel;
            _state = state;
        }

        internal KissNetCommandRelaisSet(string addressFrom, string addressTo, string[] p)
            : base(addressFrom, addressTo)
        {
            TelegramText.Expect(p, 2);
            Channel = TelegramText.ParseInt(p[0]);
            _state = TelegramText.ParseFlag(p[1]);
        }

        protected override string[] Params
        {
            get { return new[] { TelegramText.Int(Channel), TelegramText.Flag(_state) }; }
        }
    }
}
