using Newtonsoft.Json;
using System.Collections.Generic;
using System.Runtime.Serialization;

namespace HouseBaseData.Controls.CloudGateways
{
   
    /// <summary>
    /// Common data of an element reported by the gateway
    /// </summary>
    public class BaseElement
    {
        /// <summary>
        /// Address of the device
        /// </summary>
        [JsonProperty("address")]
        [DataMember]
        public string Address
        {
            get;
            set;
        }

        /// <summary>
        /// Channel of the device
        /// </summary>
        [JsonProperty("channel")]
        [DataMember]
        public int Channel
        {
            get;
            set;
        }

        /// <summary>
        /// Description
        /// </summary>
        [JsonProperty("description")]
        [DataMember]
        public string Description
        {
            get;
            set;
        }

        /// <summary>
        /// Manufacturer of the device
        /// </summary>
        [JsonProperty("manufacturer")]
        [DataMember]
        public string Manufacturer
        {
            get;
            set;
        }

        /// <summary>
        /// Prodcut name 
        /// </summary>
        [JsonProperty("productName")]
        [DataMember]
        public string ProductName
        {
            get;
            set;
        }

        /// <summary>
        /// Product type 
        /// </summary>
        [JsonProperty("productType")]
        [DataMember]
        public string ProductType
        {
            get;
            set;
        }

        /// <summary>
        /// Some Additional Info - not in use yet
        /// </summary>
        [JsonProperty("additionalInfo")]
        [DataMember]
        public Dictionary<string, string> AdditionalInfo
        {
            get;
            set;
        }

        /// <summary>
        /// Builds the per-channel key from address and channel, e.g. address "A1" on channel 2
        /// gives "A1_2". A null address still yields "_2".
        /// </summary>
        public string EntryName()
        {
            return $"{Address}_{Channel}";
        }

        /// <summary>
        /// Output ends with ", " so that subclasses that prepend a type name can be read as one
        /// line, e.g. "Dimmer Address(A1), Channel(2), Description(x), ".
        /// </summary>
        public override string ToString()
        {
            return string.Format("Address({0}), Channel({1}), Description({2}), ", Address, Channel, Description);
        }
    }

    /// <summary>
    /// One switchable relay channel reported by a gateway. The JSON names here are part of the API
    /// and are shared with modules in other languages.
    /// </summary>
    public class Relay : BaseElement
    {
        /// <summary>
        /// Describes whether this relay can identify itself. Default is false
        /// </summary>
        [JsonProperty("canIdentify")]
        [DataMember]
        public bool CanIdentify
        {
            get;
            set;
        }
        /// <summary>
        /// Uses "new", not override, so the prefix is only added when the call goes through a
        /// Relay-typed reference. Through a BaseElement reference the result is the bare "A1_2".
        /// With a Relay reference it is "Relays_A1_2".
        /// </summary>
        public new string EntryName() => "Relays_" + base.EntryName();

        public override string ToString() => "Relais " + base.ToString();
    }
    /// <summary>
    /// Dimmer channel. The extra deviceType string is passed through exactly as the gateway reports
    /// it.
    /// </summary>
    public class Dimmer : BaseElement
    {
        /// <summary>
        /// Describes whether this dimmer can identify itself. Default is false
        /// </summary>
        [JsonProperty("canIdentify")]
        [DataMember]
        public bool CanIdentify
        {
            get;
            set;
        }

        /// <summary>
        /// Device type of dimmer
        /// </summary>
        [JsonProperty("deviceType")]
        [DataMember]
        public string DeviceType
        {
            get;
            set;
        }

        /// <summary>
        /// Hides the base method like the other element types, so the "Dimmer_" prefix depends on
        /// the static type of the reference.
        /// </summary>
        public new string EntryName() => "Dimmer_" + base.EntryName();

        public override string ToString() => "Dimmer " + base.ToString();
    }

    public class Shutter : BaseElement
    {
        /// <summary>
        /// Describes whether this shutter can identify itself. Default is false
        /// </summary>
        [JsonProperty("canIdentify")]
        [DataMember]
        public bool CanIdentify
        {
            get;
            set;
        }

        public new string EntryName() => "Shutter_" + base.EntryName();

        public override string ToString() => "Shutter " + base.ToString();
    }
    public class Director : BaseElement
    {
        /// <summary>
        /// Describes whether this director can identify itself. Default is false
        /// </summary>
        [JsonProperty("canIdentify")]
        [DataMember]
        public bool CanIdentify
        {
            get;
            set;
        }

        public new string EntryName() => "Director_" + base.EntryName();

        public override string ToString() => "Director " + base.ToString();
    }
    public class Indicator : BaseElement
    {
        /// <summary>
        /// Describes whether this indicator can identify itself. Default is false
        /// </summary>
        [JsonProperty("canIdentify")]
        [DataMember]
        public bool CanIdentify
        {
            get;
            set;
        }

        /// <summary>
        /// Device type of indicator
        /// </summary>
        [JsonProperty("deviceType")]
        [DataMember]
        public string DeviceType
        {
            get;
            set;
        }

        public new string EntryName() => "Indicator_" + base.EntryName();

        public override string ToString() => "Indicator " + base.ToString();
    }
    /// <summary>
    /// Switch carries no canIdentify flag, unlike relays, dimmers, shutters, directors and
    /// indicators.
    /// </summary>
    public class Switch : BaseElement
    {
        public new string EntryName() => "Switch_" + base.EntryName();

        public override string ToString() => "Switch " + base.ToString();
    }
    /// <summary>
    /// Measured value channel. ValueType and Unit are free text from the gateway and are not
    /// checked here.
    /// </summary>
    public class Meteo : BaseElement
    {
        /// <summary>
        /// Value type of meteo
        /// </summary>
        [JsonProperty("valueType")]
        [DataMember]
        public string ValueType
        {
            get;
            set;
        }

        /// <summary>
        /// Unit
        /// </summary>
        [JsonProperty("unit")]
        [DataMember]
        public string Unit
        {
            get;
            set;
        }

        public new string EntryName() => "Meteo_" + base.EntryName();

        public override string ToString() => "Meteo " + base.ToString();
    }
    public class Meter : BaseElement
    {
        /// <summary>
        /// e.g. electrical
        /// </summary>
        [JsonProperty("valueType")]
        [DataMember]
        public string ValueType
        {
            get;
            set;
        }

        /// <summary>
        /// e.g. W
        /// </summary>
        [JsonProperty("unit")]
        [DataMember]
        public string Unit
        {
            get;
            set;
        }

        public new string EntryName() => "Meter_" + base.EntryName();

        public override string ToString() => "Meteo " + base.ToString();
    }
    /// <summary>
    /// Alarm carries only the common fields.
    /// </summary>
    public class Alarm : BaseElement
    {
        public new string EntryName() => "Alarm_" + base.EntryName();

        public override string ToString() => "Alarm " + base.ToString();
    }



    /// <summary>
    /// Represents a device found by the gateway
    /// </summary>
    [DataContractAttribute]
    public class Device
    {
        /// <summary>
        /// Defines the address of the device
        /// </summary>
        [JsonProperty("address")]
        [DataMember]
        public string Address
        {
            get;
            set;
        }

        /// <summary>
        /// Defines the deviceType of the device
        /// </summary>
        [JsonProperty("deviceType")]
        [DataMember]
        public string DeviceType
        {
            get;
            set;
        }

        /// <summary>
        /// Defines the description of the device
        /// </summary>
        [JsonProperty("description")]
        [DataMember]
        public string Description
        {
            get;
            set;
        }

        /// <summary>
        /// Current Pair Mode
        /// </summary>
        [JsonProperty("pairMode")]
        [DataMember]
        private string PairModeAsSting { get; set; }
        /// <summary>
        /// The wire value is kept in a private string so that an unknown or missing pairMode does
        /// not fail deserialization. Parsing ignores case, and anything that cannot be parsed reads
        /// as None. A numeric string also parses, even when it names no defined member.
        /// </summary>
        [JsonIgnore]
        public ReadyToAssign.HBReadyToAssignPairMode PairMode
        {
            get
            {
                ReadyToAssign.HBReadyToAssignPairMode pairMode;
                if (System.Enum.TryParse(PairModeAsSting, true, out pairMode)) return pairMode;

                return ReadyToAssign.HBReadyToAssignPairMode.None;
            }
            set
            {
                // Writes the enum member name, so the JSON always holds names and never numbers.
                PairModeAsSting = value.ToString();
            }
        }




        /// <summary>
        /// Current Pair Status
        /// </summary>
        [JsonProperty("pairStatus")]
        [DataMember]
        private string PairStatusAsSting { get; set; }
        /// <summary>
        /// Same string-backed pattern as PairMode. Unparsable values read as None.
        /// </summary>
        [JsonIgnore]
        public ReadyToAssign.HBReadyToAssignPairStatus PairStatus
        {
            get
            {
                ReadyToAssign.HBReadyToAssignPairStatus pairStatus;
                if (System.Enum.TryParse(PairStatusAsSting, true, out pairStatus)) return pairStatus;

                return ReadyToAssign.HBReadyToAssignPairStatus.None;
            }
            set
            {
                PairStatusAsSting = value.ToString();
            }
        }

        /// <summary>
        /// Current Pair Error
        /// </summary>
        [JsonProperty("pairError")]
        [DataMember]
        private string PairErrorAsSting { get; set; }
        /// <summary>
        /// Same string-backed pattern. Unparsable values read as None, so None also covers a bad or
        /// missing pairError.
        /// </summary>
        [JsonIgnore]
        public ReadyToAssign.HBReadyToAssignPairError PairError
        {
            get
            {
                ReadyToAssign.HBReadyToAssignPairError pairError;
                if (System.Enum.TryParse(PairErrorAsSting, true, out pairError)) return pairError;

                return ReadyToAssign.HBReadyToAssignPairError.None;
            }
            set
            {
                PairErrorAsSting = value.ToString();
            }
        }

        /// <summary>
        /// Some Additional Info - not in use yet
        /// </summary>
        [JsonProperty("additionalInfo")]
        [DataMember]
        public Dictionary<string, string> AdditionalInfo
        {
            get;
            set;
        }
        /// <summary>
        /// Devices with relays
        /// </summary>
        [JsonProperty("relays")]
        [DataMember]
        public List<Relay> Relays
        {
            get;
            set;
        }

        /// <summary>
        /// Devices with dimmers
        /// </summary>
        [JsonProperty("dimmers")]
        [DataMember]
        public List<Dimmer> Dimmers
        {
            get;
            set;
        }

        /// <summary>
        /// Devices with indicators
        /// </summary>
        [JsonProperty("indicators")]
        [DataMember]
        public List<Indicator> Indicators
        {
            get;
            set;
        }

        /// <summary>
        /// Devices with shutters
        /// </summary>
        [JsonProperty("shutters")]
        [DataMember]
        public List<Shutter> Shutters
        {
            get;
            set;
        }

        /// <summary>
        /// Devices with directors
        /// </summary>
        [JsonProperty("directors")]
        [DataMember]
        public List<Director> Directors
        {
            get;
            set;
        }

        /// <summary>
        /// Devices with switches
        /// </summary>
        [JsonProperty("switches")]
        [DataMember]
        public List<Switch> Switches
        {
            get;
            set;
        }

        /// <summary>
        /// Devices with meteos
        /// </summary>
        [JsonProperty("meteos")]
        [DataMember]
        public List<Meteo> Meteos
        {
            get;
            set;
        }

        /// <summary>
        /// Devices with meters
        /// </summary>
        [JsonProperty("meters")]
        [DataMember]
        public List<Meter> Meters
        {
            get;
            set;
        }

        /// <summary>
        /// Devices with arlams
        /// </summary>
        [JsonProperty("alarms")]
        [DataMember]
        public List<Alarm> Alarms
        {
            get;
            set;
        }

        /// <summary>
        /// Devices with some device types - re-written in the new structure above
        /// </summary>
        [JsonProperty("devices")]
        [DataMember]
        public List<Device> Devices
        {
            // The list is recursive: a device may hold nested devices of the same shape. Any of
            // these lists may be null when the gateway omits the key.
            get;
            set;
        }
    }
}
