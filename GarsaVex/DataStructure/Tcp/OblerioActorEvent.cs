/*
 * Holds an actor state-change telegram made of an address, a function code and four raw data
 * bytes. An object built from bytes parses lazily: the first getter call runs EnsureParse, which
 * has the base class split the telegram and then reads the payload into the private fields. The
 * value constructors instead mark the object parsed and fill the fields directly. GetPayloadData
 * writes the same layout back. The EventDataAs properties reinterpret the four bytes as int,
 * short, ushort or float through BitConverter, in the machine's byte order.
 */
using System;
using System.Collections.Generic;

namespace GarsaVex.DataStructure.Tcp
{
    /// <summary>
    /// Event von Aktoren, die ihren Zustand geändert haben (Kurzzeit-, oder Langzeit-zustand, Ein oder Aus)
    /// *
    /// da es sich u.a. um Messwerte handeln kann (Zisterne Füllstand, Temp5000, etc), 
    /// wird der MessWert direkt von 2 byte nach 4 byte erweitert, so ist man fast auf der sicheren Seite...
    /// </summary>
    public class OblerioActorEvent : OblerioTcpData, IGalraTorAddress
    {
        /// <summary>
        /// Interne Variable, die angibt, ob das Telegramm schon geparsed wurde
        /// </summary>
        private bool _parsed = false;

        private GalraTorAddress _address;
        private EFunktionEvent _function;
        private byte _eventData1;
        private byte _eventData2;
        private byte _eventData3;
        private byte _eventData4;

        /// <summary>
        /// Payload layout: address bytes at offset 0, one function byte at offset BytesLength, then
        /// EventData1 to EventData4 in the next four bytes.
        /// </summary>
        protected override int PayloadLength => GalraTorAddress.BytesLength + 5;

        public OblerioActorEvent(byte[] bytes)
            : base(bytes)
        {
        }
        /// <summary>
        /// Stores the int's four bytes via BitConverter; on a little-endian machine 258 becomes
        /// EventData1..4 = 2, 1, 0, 0.
        /// </summary>
        public OblerioActorEvent(GalraTorAddress address, EFunktionEvent function, int eventData)
            : base(ETypTelegram.AktorenEventFromOblerio)
        {
            _parsed = true;
            Address = address;
            Function = function;
            EventData = BitConverter.GetBytes(eventData);
        }
        /// <summary>
        /// Fills only EventData1 and EventData2, while EventData3 and EventData4 keep their default
        /// of 0. On a little-endian machine EventDataAsUInt16 and EventDataAsInt therefore return
        /// the same number: 300 is stored as 44, 1, 0, 0.
        /// </summary>
        public OblerioActorEvent(GalraTorAddress address, EFunktionEvent function, ushort eventData)
            : base(ETypTelegram.AktorenEventFromOblerio)
        {
            _parsed = true;
            Address = address;
            Function = function;
            var twoBytes = BitConverter.GetBytes(eventData);
            EventData1 = twoBytes[0];
            EventData2 = twoBytes[1];
        }
        public OblerioActorEvent(GalraTorAddress address, EFunktionEvent function, float eventData)
    : base(ETypTelegram.AktorenEventFromOblerio)
        {
            _parsed = true;
            Address = address;
            Function = function;
            EventData = BitConverter.GetBytes(eventData);
        }
        public OblerioActorEvent(GalraTorAddress address, EFunktionEvent function, byte eventData1 = 0, byte eventData2 = 0, byte eventData3 = 0, byte eventData4 = 0)
            : base(ETypTelegram.AktorenEventFromOblerio)
        {
            _parsed = true;
            Address = address;
            Function = function;
            EventData1 = eventData1;
            EventData2 = eventData2;
            EventData3 = eventData3;
            EventData4 = eventData4;
        }

        /// <summary>
        /// Ausführen der Parse-Methoden
        /// </summary>
        private void Parse()
        {
            // Has the base class split the raw telegram first, so ParsedPayloadData is available
            // below.
            base.EnsureParse();
            // A payload of the wrong length throws OblerioException instead of reading past the data.
            if (ParsedPayloadData.Length != this.PayloadLength) { throw new OblerioException("ActorEvent ParsedPayloadData length should be " + (this.PayloadLength) + ", but is " + ParsedPayloadData.Length); }
            Address = new GalraTorAddress();
            // Address is read through its getter here; this does not re-enter Parse because
            // EnsureParse set _parsed before calling it.
            Address.Parse(ParsedPayloadData, 0);
            var pos = GalraTorAddress.BytesLength;

            var function = EFunktionEvent.Unbekannt;
            var typeValue = ParsedPayloadData[pos];
            pos++;
            // Codes not defined in EFunktionEvent become Unbekannt instead of an undefined enum
            // value; the position still advances past the byte.
            if (Enum.IsDefined(typeof(EFunktionEvent), typeValue)) { function = (EFunktionEvent)typeValue; }
            Function = function;

            EventData1 = ParsedPayloadData[pos];
            pos++;
            EventData2 = ParsedPayloadData[pos];
            pos++;
            EventData3 = ParsedPayloadData[pos];
            pos++;
            EventData4 = ParsedPayloadData[pos];
        }

        /// <summary>
        /// Stellt sicher, das vor Benutzung des Objekts die Daten geparsed wurden
        /// </summary>
        private void EnsureParse()
        {
            // The flag is set before Parse runs, so getters called from inside Parse return the
            // fields as they are instead of starting another parse.
            if (!_parsed) { _parsed = true; Parse(); }
        }


        /* *********** NUTZDATEN  ************ */

        /// <summary>
        /// DataHighByte + DataLowByte + Unit = DBD-Adresse
        /// </summary>
        public GalraTorAddress Address { get { EnsureParse(); return _address; } set { _address = value; } }
        /// <summary>
        /// Gibt die Funktion des Telegramms zurück
        /// </summary>
        public EFunktionEvent Function { get { EnsureParse(); return _function; } set { _function = value; } }
        /// <summary>
        /// Parameter Byte 0.
        /// </summary>
        public byte EventData1 { get { EnsureParse(); return _eventData1; } set { _eventData1 = value; } }
        /// <summary>
        /// Parameter Byte 1.
        /// </summary>
        public byte EventData2 { get { EnsureParse(); return _eventData2; } set { _eventData2 = value; } }
        /// <summary>
        /// Parameter Byte 2.
        /// </summary>
        public byte EventData3 { get { EnsureParse(); return _eventData3; } set { _eventData3 = value; } }
        /// <summary>
        /// Parameter Byte 3.
        /// </summary>
        public byte EventData4 { get { EnsureParse(); return _eventData4; } set { _eventData4 = value; } }



        /// <summary>
        /// Each get builds a new four-byte array from the individual getters, so changing that
        /// array does not change the object. The setter reads indices 0 to 3 and needs at least
        /// four elements.
        /// </summary>
        public byte[] EventData { get { return new[] { EventData1, EventData2, EventData3, EventData4 }; } set { EventData1 = value[0]; EventData2 = value[1]; EventData3 = value[2]; EventData4 = value[3]; } }


        public int EventDataAsInt { get {
                var newValue = this.EventData;
                return BitConverter.ToInt32(newValue, 0);
            } }
        /// <summary>
        /// Reads only EventData1 and EventData2 as a signed 16-bit value and widens it to int, so
        /// the bytes 255, 255 give -1 rather than 65535.
        /// </summary>
        public int EventDataAsInt16 { get {
                var newValue = this.EventData;
                return BitConverter.ToInt16(newValue, 0);
            } }
        /// <summary>
        /// Reads the same two bytes unsigned: 255, 255 gives 65535.
        /// </summary>
        public int EventDataAsUInt16 { get {
                var newValue = this.EventData;
                return BitConverter.ToUInt16(newValue, 0);
            } }


        public float EventDataAsFloat
        {
            get
            {
                var newValue = this.EventData;
                return BitConverter.ToSingle(newValue, 0);
            }
        }




        /// <summary>
        /// Mirrors Parse, using the same offsets in the same order, so an object built from bytes
        /// re-serialises to its payload. For such an object the Address getter here triggers the
        /// lazy parse.
        /// </summary>
        protected override byte[] GetPayloadData()
        {
            var pos = GalraTorAddress.BytesLength;
            var data = new byte[PayloadLength];
            Address.GetOblerioAddressBytes().CopyTo(data, 0);
            data.SetValue((byte)Function, pos);
            pos++;
            data.SetValue(EventData1, pos);
            pos++;
            data.SetValue(EventData2, pos);
            pos++;
            data.SetValue(EventData3, pos);
            pos++;
            data.SetValue(EventData4, pos);
            return data;
        }

        public override string ToString()
        {
            return "Actor event: " + Address?.ToString() + " -> " + this.Function.ToString() + " " + this.EventData1 + " " + this.EventData2 + " " + this.EventData3 + " " + this.EventData4 + " ";
        }
    }
}
