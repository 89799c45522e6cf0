using Avro.Specific;
using System;

namespace HouseBaseData.Sensors.Meteo
{
    [System.CodeDom.Compiler.GeneratedCode("avrogen", "1.11.1")]
    public class HBValueRecord : ISpecificRecord
    {
        public static Avro.Schema _SCHEMA = Avro.Schema.Parse("{\"type\":\"record\",\"name\":\"HBValueRecord\",\"namespace\":\"HouseBaseData.Sensors.Meteo\",\"fields\":[{\"name\":\"Timestamp\",\"type\":[\"null\",{\"type\":\"long\",\"logicalType\":\"timestamp-millis\"}]},{\"name\":\"Value\",\"type\":\"float\"}]}");

        private DateTime _Timestamp;
        private float _Value;

        public virtual Avro.Schema Schema
        {
            get { return _SCHEMA; }
        }

        public DateTime Timestamp
        {
            get { return _Timestamp; }
            set { _Timestamp = value; }
        }

        public float Value
        {
            get { return _Value; }
            set { _Value = value; }
        }

        public virtual object Get(int fieldPos)
        {
            switch (fieldPos)
            {
                case 0: return Timestamp;
                case 1: return Value;
                default: throw new Avro.AvroRuntimeException("Bad index " + fieldPos.ToString() + " in Get()");
            }
        }

        public virtual void Put(int fieldPos, object fieldValue)
        {
            switch (fieldPos)
            {
                case 0: Timestamp = (DateTime)fieldValue; break;
                case 1: Value = (float)fieldValue; break;
                default: throw new Avro.AvroRuntimeException("Bad index " + fieldPos.ToString() + " in Put()");
            }
        }

        public override string ToString()
        {
            return $"Timestamp: {Timestamp}, Value: {Value}";
        }
    }
}
