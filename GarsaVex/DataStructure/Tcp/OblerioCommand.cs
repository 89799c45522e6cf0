/*
 * Represents a command telegram whose fixed five-byte payload holds one command code followed by
 * four parameter bytes. Built from bytes, it parses lazily on the first getter call via
 * EnsureParse, after the base class has split the telegram. Built from values, it is marked parsed
 * and the fields are set directly. GetPayloadData writes the fields back at the same offsets Parse
 * reads them from.
 */
using System;

namespace GarsaVex.DataStructure.Tcp
{
    /// <summary>
    /// Beschreibt einen Befehl.
    /// </summary>
    public class OblerioCommand : OblerioTcpData
    {
        /// <summary>
        /// Interne Variable, die angibt, ob das Telegramm schon geparsed wurde
        /// </summary>
        private bool _parsed = false;

        private ETypCommand _command;
        private byte _paramData1;
        private byte _paramData2;
        private byte _paramData3;
        private byte _paramData4;

        /// <summary>
        /// Byte 0 is the command code and bytes 1 to 4 are ParamData1 to ParamData4; Parse rejects
        /// any other payload length.
        /// </summary>
        protected override int PayloadLength => 5;

        public OblerioCommand(byte[] bytes)
            : base(bytes)
        {
        }
        public OblerioCommand(ETypCommand command, byte param1 = 0, byte param2 = 0, byte param3 = 0, byte param4 = 0)
            : base(ETypTelegram.Command)
        {
            // Marks the object parsed so the getters below never try to parse a telegram that was
            // never received.
            _parsed = true;
            Command = command;
            ParamData1 = param1;
            ParamData2 = param2;
            ParamData3 = param3;
            ParamData4 = param4;
        }

        /// <summary>
        /// Ausführen der Parse-Methoden
        /// </summary>
        private void Parse()
        {
            base.EnsureParse();
            // A payload of the wrong length throws OblerioException.
            if (ParsedPayloadData.Length != this.PayloadLength) { throw new OblerioException("Command ParsedPayloadData length should be " + (this.PayloadLength) + ", but is " + ParsedPayloadData.Length); }

            var pos = 0;

            var command = ETypCommand.Unbekannt;
            var typeValue = ParsedPayloadData[pos];
            pos++;
            // Values not defined in ETypCommand are read as Unbekannt, so re-serialising such a
            // telegram writes Unbekannt's code in place of the received byte.
            if (Enum.IsDefined(typeof(ETypCommand), typeValue)) { command = (ETypCommand)typeValue; }
            Command = command;

            ParamData1 = ParsedPayloadData[pos];
            pos++;
            ParamData2 = ParsedPayloadData[pos];
            pos++;
            ParamData3 = ParsedPayloadData[pos];
            pos++;
            ParamData4 = ParsedPayloadData[pos];
        }

        /// <summary>
        /// Stellt sicher, das vor Benutzung des Objekts die Daten geparsed wurden
        /// </summary>
        private void EnsureParse()
        {
            // Sets the flag before Parse so nested getter calls inside Parse cannot start a second
            // parse.
            if (!_parsed) { _parsed = true; Parse(); }
        }

        /* *********** NUTZDATEN  ************ */

        /// <summary>
        /// Gibt die Funktion des Telegramms zurück
        /// </summary>
        public ETypCommand Command { get { EnsureParse(); return _command; } set { _command = value; } }
        /// <summary>
        /// Parameter Byte 0.
        /// </summary>
        public byte ParamData1 { get { EnsureParse(); return _paramData1; } set { _paramData1 = value; } }
        /// <summary>
        /// Parameter Byte 1.
        /// </summary>
        public byte ParamData2 { get { EnsureParse(); return _paramData2; } set { _paramData2 = value; } }
        /// <summary>
        /// Parameter Byte 2.
        /// </summary>
        public byte ParamData3 { get { EnsureParse(); return _paramData3; } set { _paramData3 = value; } }
        /// <summary>
        /// Parameter Byte 3.
        /// </summary>
        public byte ParamData4 { get { EnsureParse(); return _paramData4; } set { _paramData4 = value; } }

        /// <summary>
        /// Read-only snapshot; each get returns a new array, so writes to it are lost.
        /// </summary>
        public byte[] ParamData { get { return new[] { ParamData1, ParamData2, ParamData3, ParamData4 }; } }

        /// <summary>
        /// Example: new OblerioCommand(c, 1, 2) yields the payload [(byte)c, 1, 2, 0, 0].
        /// </summary>
        protected override byte[] GetPayloadData()
        {
            var pos = 0;
            var data = new byte[PayloadLength];
            data.SetValue((byte)Command, pos);
            pos++;
            data.SetValue(ParamData1, pos);
            pos++;
            data.SetValue(ParamData2, pos);
            pos++;
            data.SetValue(ParamData3, pos);
            pos++;
            data.SetValue(ParamData4, pos);
            return data;
        }

        public override string ToString()
        {
            // Formats as "Command: name -> p1 p2 p3 p4"; reading Command here also triggers the
            // lazy parse.
            return "Command: " + Command.ToString() + " -> " + ParamData1.ToString() + " " +
                    ParamData2.ToString() + " " + ParamData3.ToString() + " " + ParamData4.ToString();
        }
    }
}
