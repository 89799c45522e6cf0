using KissNetData.Enums;

namespace KissNetData.Event
{
    /// <summary>
    /// A media tube channel reports a state: <c>channel;state;p1</c> (p1 empty when the state has no
    /// value).
    /// </summary>
    public class KissNetEventMediaChange : KissNetEventTelegram
    {
        internal KissNetEventMediaChange(string addressFrom, string addressTo, string[] p)
            : base(addressFrom, addressTo)
        {
            TelegramText.Expect(p, 3);
            Channel = TelegramText.ParseInt(p[0]);
            State = TelegramText.ParseEnum<MediaState>(p[1]);
            P1 = p[2];
        }

        public MediaState State { get; }

        public string P1 { get; }

        protected override string[] Params
        {
            get { return new[] { TelegramText.Int(Channel), State.ToString(), P1 }; }
        }
    }
}
