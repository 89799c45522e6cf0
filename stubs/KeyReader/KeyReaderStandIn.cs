// Stand-in for the interface of the key readers (Sensors/Reader/<reader>), which no part of the tree holds. The
// token page (ConfigToken.aspx) writes a reader's Command "Enroll|identity|token|name|option"; a reader's
// interface reads the token presented and gives it to the identity (Tokens/<token>), then answers in CommandDone.
// This stand-in reads every token as the token data it is given.
using System;
using System.IO;
using System.Threading;
using HouseBaseData.Controls.Identity;
using HouseBaseData.Sensors;

namespace KeyReader
{
    public sealed class KeyReaderStandIn : IDisposable
    {
        private readonly string _root;
        private readonly string _tokenData;
        private readonly Timer _timer;

        /// <summary>Answers the readers of the data root <paramref name="root"/>, looking every half second.</summary>
        public KeyReaderStandIn(string root, string tokenData)
        {
            _root = root;
            _tokenData = tokenData;
            _timer = new Timer(state => Poll(), null, 0, 500);
        }

        /// <summary>Carries out each reader's pending enrollment.</summary>
        public void Poll()
        {
            string readers = Path.Combine(_root, "Sensors", "Reader");
            if (!Directory.Exists(readers))
            {
                return;
            }
            foreach (string folder in Directory.GetDirectories(readers))
            {
                var reader = new HBReader(folder);
                string[] command = reader.Command.Split('|');
                if (command.Length < 5 || command[0] != "Enroll" || !string.IsNullOrEmpty(reader.CommandDone))
                {
                    continue;
                }
                var identity = new HBIdentity(Path.Combine(_root, "Controls", "Identity", "Identities", command[1]));
                identity.AddNewToken(command[2], command[4], reader.DisplayName, reader.CompatibilityKey, _tokenData, command[3], reader.EntryName);
                reader.ConsoleOut = "Token " + _tokenData + " read";
                reader.Command = "";
                reader.CommandDone = string.Join("|", command);
            }
        }

        public void Dispose()
        {
            _timer.Dispose();
        }
    }
}
