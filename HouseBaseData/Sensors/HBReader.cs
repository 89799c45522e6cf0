using System.Collections.Generic;
using System.Linq;

namespace HouseBaseData.Sensors
{
    /// <summary>
    /// A reader (card, key or tag reader) under Sensors/Reader: the token pages list the readers that
    /// read a token's kind (its CompatibilityKey, as the identity keys and tokens keep it) and enroll a
    /// token on one: the page writes the reader's Command ("Enroll|identity|token|name|option"), the
    /// reader's interface answers in ConsoleOut and, when done, CommandDone.
    /// </summary>
    public class HBReader : HBSensor
    {
        public HBReader(string houseBasePath) : base(houseBasePath)
        {
        }

        public static List<HBReader> FindAll()
        {
            return HBNode.GetNode(Enum.HouseBaseType.Reader).SubNodes.Select(subNode => new HBReader(subNode.HouseBasePath)).ToList();
        }

        /// <summary>
        /// The reader with this entry name, or null.
        /// </summary>
        public static HBReader FindReaderByName(string name)
        {
            return FindAll().FirstOrDefault(reader => reader.EntryName.Equals(name, System.StringComparison.CurrentCultureIgnoreCase));
        }

        public string CompatibilityKey
        {
            get { return ReadText("CompatibilityKey"); }
        }

        /// <summary>
        /// The ways the reader can read a token ("finger", "fingerx3", "rfid"), its Options value
        /// separated by ';'.
        /// </summary>
        public List<string> OptionsList
        {
            get { return ReadText("Options").Split(';').Select(option => option.Trim()).Where(option => option.Length > 0).ToList(); }
        }

        public bool HasOptions
        {
            get { return OptionsList.Count > 0; }
        }

        public string Command
        {
            get { return ReadText("Command"); }
            set { WriteText("Command", value); }
        }

        public string CommandDone
        {
            get { return ReadText("CommandDone"); }
            set { WriteText("CommandDone", value); }
        }

        public string ConsoleOut
        {
            get { return ReadText("ConsoleOut"); }
            set { WriteText("ConsoleOut", value); }
        }

        /// <summary>
        /// What the reader reports, as the page shows it: the reader writes its text in the user's
        /// language, so it is shown as written.
        /// </summary>
        public string LocalizedConsoleOut
        {
            get { return ConsoleOut; }
        }
    }
}
