namespace KissNetData.Event
{
    /// <summary>
    /// A detector channel has changed: <c>channel;state</c> (state 1/0, 1 = detected).
    /// </summary>
    public class KissNetEventDetectorChange : KissNetEventTelegram
    {
        internal KissNetEventDetectorChange(string addressFrom, string addressTo, string[] p)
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
