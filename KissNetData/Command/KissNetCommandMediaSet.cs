using System;
using KissNetData.Enums;

namespace KissNetData.Command
{
    /// <summary>
    /// A media (sound) command to a media tube channel: <c>channel;command;parameters…</c>, with as
    /// many parameters as the command takes.
    /// </summary>
    public class KissNetCommandMediaSet : KissNetCommandTelegram
    {
        private readonly MediaCommand _command;
        private readonly string[] _parameters;

        public KissNetCommandMediaSet(string addressFrom, string addressTo, int channel, MediaCommand command, params string[] parameters)
            : base(addressFrom, addressTo)
        {
            Channel = channel;
            _command = command;
            _parameters = parameters;
        }

        internal KissNetCommandMediaSet(string addressFrom, string addressTo, string[] p)
            : base(addressFrom, addressTo)
        {
            TelegramText.ExpectAtLeast(p, 2);
            Channel = TelegramText.ParseInt(p[0]);
            _command = TelegramText.ParseEnum<MediaCommand>(p[1]);
            _parameters = new string[p.Length - 2];
            Array.Copy(p, 2, _parameters, 0, _parameters.Length);
        }

        protected override string[] Params
        {
            get
            {
                var result = new string[_parameters.Length + 2];
                result[0] = TelegramText.Int(Channel);
                result[1] = _command.ToString();
                _parameters.CopyTo(result, 2);
                return result;
            }
        }
    }
}
