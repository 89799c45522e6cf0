using KissNetData.Enums;

namespace KissNetData.Command
{
    /// <summary>
    /// Tells a gateway to search for new devices or to pair with the given credentials:
    /// <c>config;username;password;data</c>, no channel. A missing text is sent empty.
    /// </summary>
    public class KissNetCommandReadyToAssignConfig : KissNetCommandTelegram
    {
        private readonly ReadyToAssignConfig _config;
        private readonly string _username;
        private readonly string _password;
        private readonly string _data;

        public KissNetCommandReadyToAssignConfig(string addressFrom, string addressTo, ReadyToAssignConfig config, string username, string password, string data)
            : base(addressFrom, addressTo)
        {
            _config = config;
            _username = username;
            _password = password;
            _data = data;
        }

        internal KissNetCommandReadyToAssignConfig(string addressFrom, string addressTo, string[] p)
            : base(addressFrom, addressTo)
        {
            TelegramText.Expect(p, 4);
            _config = TelegramText.ParseEnum<ReadyToAssignConfig>(p[0]);
            _username = p[1];
            _password = p[2];
            _data = p[3];
        }

        protected override string[] Params
        {
            get { return new[] { _config.ToString(), _username, _password, _data }; }
        }
    }
}
