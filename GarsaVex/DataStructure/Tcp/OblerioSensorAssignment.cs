/*
 * Models a sensor-assignment telegram that ties a sensor address and the action on it to an actor
 * address, a function and four parameter bytes. Received objects keep their bytes until a getter
 * first calls EnsureParse, and Parse then runs the base header check, requires the exact payload
 * size and reads the fields in order. GetPayloadData writes them back in the same order, and
 * CompareTo orders assignments by sensor address alone.
 */
using System;

namespace GarsaVex.DataStructure.Tcp
{
    /// <summary>
    /// Links a sensor input and its action to an actuator function with four parameter bytes;
    /// sorted by sensor address.
    /// </summary>
    public class OblerioSensorAssignment : OblerioTcpData, IComparable<OblerioSensorAssignment>
    {
        /// <summary>
        /// True from the start for built objects, and set just before Parse for received ones.
        /// </summary>
        private bool _parsed;

        private GalraTorAddress _sensorAddress;
        private EAktionDi _action;
        private GalraTorAddress _actorAddress;
        private EFunktionEvent _function;
        private byte _paramData1;
        private byte _paramData2;
        private byte _paramData3;
        private byte _paramData4;

        protected override int PayloadLength
        {
            get
            {
                // Sensor address, action byte, actor address, function byte and four parameter
                // bytes.
                return   GalraTorAddress.BytesLength + 1
                    + GalraTorAddress.BytesLength + 5;
            }
        }

        /// <summary>
        /// Only stores the buffer, so size, sync and length errors appear as an OblerioException on
        /// the first getter call.
        /// </summary>
        public OblerioSensorAssignment(byte[] bytes) : base(bytes)
        {
        }

        public OblerioSensorAssignment(GalraTorAddress sensorAddress, EAktionDi action,
            GalraTorAddress actorAddress, EFunktionEvent function,
            byte param1 = 0, byte param2 = 0, byte param3 = 0, byte param4 = 0)
            : base(ETypTelegram.SensorAssignmentToOblerio)
        {
            // Keeps getters from running Parse, where ParsedPayloadData would be null for a built
            // object.
            _parsed = true;
            SensorAddress = sensorAddress;
            Action = action;
            ActorAddress = actorAddress;
            Function = function;
            ParamData1 = param1;
            ParamData2 = param2;
            ParamData3 = param3;
            ParamData4 = param4;
        }

        private void Parse()
        {
            base.EnsureParse();

            // The exact size check is what lets the fixed-offset reads below run without any
            // bounds checks of their own.
            if (ParsedPayloadData.Length != PayloadLength)
                throw new OblerioException("SensorAssignment ParsedPayloadData length should be " + PayloadLength + ", but is " + ParsedPayloadData.Length);

            // With B standing for GalraTorAddress.BytesLength, the sensor address sits at 0, the
            // action at B, the actor address at B + 1, the function at 2B + 1 and the parameters
            // at 2B + 2 to 2B + 5, which is the last index of a payload of 2B + 6 bytes.
            int bufIndex = 0;

            SensorAddress = new GalraTorAddress();
            // The SensorAddress getter used here returns the new object directly, because _parsed
            // is already true.
            SensorAddress.Parse(ParsedPayloadData, bufIndex);
            bufIndex += GalraTorAddress.BytesLength;

            // Unknown action or function bytes become Unbekannt, so a round trip does not keep the
            // raw code.
            EAktionDi action = EAktionDi.Unbekannt;
            byte raw = ParsedPayloadData[bufIndex]; ++bufIndex;
            if (Enum.IsDefined(typeof(EAktionDi), raw))
                action = (EAktionDi)raw;
            Action = action;

            // The same raw variable is reused for the function byte, and each byte is checked
            // against its own enum before the cast.
            ActorAddress = new GalraTorAddress();
            ActorAddress.Parse(ParsedPayloadData, bufIndex);
            bufIndex += GalraTorAddress.BytesLength;

            EFunktionEvent function = EFunktionEvent.Unbekannt;
            raw = ParsedPayloadData[bufIndex]; ++bufIndex;
            if (Enum.IsDefined(typeof(EFunktionEvent), raw))
                function = (EFunktionEvent)raw;
            Function = function;

            // Byte order here has to match GetPayloadData exactly; the two methods define the same
            // layout.
            ParamData1 = ParsedPayloadData[bufIndex]; ++bufIndex;
            ParamData2 = ParsedPayloadData[bufIndex]; ++bufIndex;
            ParamData3 = ParsedPayloadData[bufIndex]; ++bufIndex;
            ParamData4 = ParsedPayloadData[bufIndex];
        }

        private void EnsureParse()
        {
            if (!_parsed)
            {
                // Setting the flag first stops recursion through the getters inside Parse, and it
                // means a Parse that throws is not attempted again.
                _parsed = true;
                Parse();
            }
        }

        public GalraTorAddress SensorAddress
        {
            get
            {
                EnsureParse();
                return _sensorAddress;
            }
            set
            {
                _sensorAddress = value;
            }
        }

        public EAktionDi Action
        {
            get
            {
                EnsureParse();
                return _action;
            }
            set
            {
                _action = value;
            }
        }

        public GalraTorAddress ActorAddress
        {
            get
            {
                EnsureParse();
                return _actorAddress;
            }
            set
            {
                _actorAddress = value;
            }
        }

        public EFunktionEvent Function
        {
            get
            {
                EnsureParse();
                return _function;
            }
            set
            {
                _function = value;
            }
        }

        public byte ParamData1
        {
            get
            {
                EnsureParse();
                return _paramData1;
            }
            set
            {
                _paramData1 = value;
            }
        }

        public byte ParamData2
        {
            get
            {
                EnsureParse();
                return _paramData2;
            }
            set
            {
                _paramData2 = value;
            }
        }

        public byte ParamData3
        {
            get
            {
                EnsureParse();
                return _paramData3;
            }
            set
            {
                _paramData3 = value;
            }
        }

        public byte ParamData4
        {
            get
            {
                EnsureParse();
                return _paramData4;
            }
            set
            {
                _paramData4 = value;
            }
        }

        /// <summary>
        /// The setter needs at least four elements and ignores anything past them.
        /// </summary>
        public byte[] ParamData
        {
            // Returns a new array on each read, so changing its elements does not change the
            // assignment; to change the parameters, assign a whole array through the setter.
            get
            {
                return new byte[] { ParamData1, ParamData2, ParamData3, ParamData4 };
            }
            set
            {
                ParamData1 = value[0];
                ParamData2 = value[1];
                ParamData3 = value[2];
                ParamData4 = value[3];
            }
        }

        protected override byte[] GetPayloadData()
        {
            int bufIndex = 0;
            byte[] payloadData = new byte[PayloadLength];
            // Both addresses must be non-null here, unlike in ToString, which uses ?. for them.
            SensorAddress.GetOblerioAddressBytes().CopyTo(payloadData, bufIndex);
            bufIndex += GalraTorAddress.BytesLength;
            payloadData.SetValue((byte)Action, bufIndex); ++bufIndex;
            ActorAddress.GetOblerioAddressBytes().CopyTo(payloadData, bufIndex);
            bufIndex += GalraTorAddress.BytesLength;
            // Action and Function are each narrowed to one byte, so a value that was read as
            // Unbekannt goes out as Unbekannt, not as the received code.
            payloadData.SetValue((byte)Function, bufIndex); ++bufIndex;

            payloadData.SetValue(ParamData1, bufIndex); ++bufIndex;
            payloadData.SetValue(ParamData2, bufIndex); ++bufIndex;
            payloadData.SetValue(ParamData3, bufIndex); ++bufIndex;
            payloadData.SetValue(ParamData4, bufIndex); ++bufIndex;

            return payloadData;
        }

        /// <summary>
        /// Sorting with this comparison groups assignments by sensor address, and this method does
        /// not decide their order within a group.
        /// </summary>
        public int CompareTo(OblerioSensorAssignment other)
        {
            // Only the sensor address is compared, so two assignments for the same sensor with
            // different actors compare equal; a null other throws.
            return SensorAddress.GetOblerioAddress().CompareTo(other.SensorAddress.GetOblerioAddress());
        }

        public override string ToString()
        {
            // Reads every property, so a received object is parsed here, and the parameters come
            // from a fresh ParamData copy.
            return "Sensor assignment "
                + SensorAddress?.ToString() + "[" + Action.ToString()
                + "] -> "
                + ActorAddress?.ToString() + "[" + Function.ToString() + "] -> "
                + BytesToString(ParamData);
        }
    }
}
