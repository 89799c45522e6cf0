namespace KissNetData.Event
{
    /// <summary>
    /// A relais channel has switched: <c>channel;state</c> (state 1/0).
    /// </summary>
    public class KissNetEventRelaisChange : KissNetEventTelegram
    {
        internal KissNetEventRelaisChange(string addressFrom, string addressTo, string[] p)
            : base(addressFrom, addressTo)
        {
            TelegramText.Expect(p, 2);
            Channel = TelegramText.ParseInt(p[0]);
            State = TelegramText.ParseFlag(p[1]);
        }

        public bool State { get; }

        protected override string[] Params
        {
            get { return new[] { TelegramText.Int(Channel), TelegramText.Flag(State) }; }
        }
    }
}
