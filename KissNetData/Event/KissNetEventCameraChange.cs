namespace KissNetData.Event
{
    /// <summary>
    /// A camera channel sends its still picture: <c>channel;state</c> (the JPEG in Base64).
    /// </summary>
    public class KissNetEventCameraChange : KissNetEventTelegram
    {
        internal KissNetEventCameraChange(string addressFrom, string addressTo, string[] p)
            : base(addressFrom, addressTo)
        {
            TelegramText.Expect(p, 2);
            Channel = TelegramText.ParseInt(p[0]);
            State = p[1];
        }

        public string State { get; }

        protected override string[] Params
        {
            get { return new[] { TelegramText.Int(Channel), State }; }
        }
    }
}
