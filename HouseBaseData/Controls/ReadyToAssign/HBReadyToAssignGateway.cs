/*
 * Exposes one cloud gateway that waits to be paired as an HBNode whose properties are named text
 * entries. Pairing state is stored as enum names and read back case-insensitively, with None as
 * the fallback. The pair command is stored as JSON and the seen times as date texts. MakeGatewayId
 * builds the identifier that the queue uses to match gateways.
 */
using Newtonsoft.Json;
using System;

namespace HouseBaseData.Controls.ReadyToAssign
{
    public class HBReadyToAssignGateway : HBNode
    {
        public HBReadyToAssignGateway(String houseBasePath) : base(houseBasePath)
        {
        }

        public HBReadyToAssignGateway(HBNode node) : base(node)
        {
        }
        public String Interface
        {
            get { return ReadText("Interface", "", false); }
            set { WriteText("Interface", value, false); }
        }

        /// <summary>
        /// Address of cloud gateway
        /// </summary>
        public string Address
        {
            get { return ReadText("Address", "", false); }
            set { WriteText("Address", value, false); }
        }


        /// <summary>
        /// Cloud gateway device type
        /// </summary>
        public string DeviceType
        {
            get { return ReadText("DeviceType", "", false); }
            set { WriteText("DeviceType", value, false); }
        }

        public HBReadyToAssignPairMode PairMode
        {
            get
            {
                HBReadyToAssignPairMode pairMode;
                // TryParse ignores case, so "NONE" and "none" both parse. An empty or unrecognised
                // entry returns None instead of throwing, while a numeric string parses even if no
                // member has that value. PairStatus and PairError read the same way.
                if (System.Enum.TryParse(ReadText("PairMode", "", false), true, out pairMode)) return pairMode;

                return HBReadyToAssignPairMode.None;
            }
            set
            {
                // Stores the member name from ToString, which the getter parses back.
                WriteText("PairMode", value.ToString(), false);
            }
        }

        public HBReadyToAssignPairStatus PairStatus
        {
            get
            {
                HBReadyToAssignPairStatus pairStatus;
                if (System.Enum.TryParse(ReadText("PairStatus", "", false), true, out pairStatus)) return pairStatus;

                return HBReadyToAssignPairStatus.None;
            }
            set
            {
                WriteText("PairStatus", value.ToString(), false);
            }
        }

        public HBReadyToAssignPairError PairError
        {
            get
            {
                HBReadyToAssignPairError pairError;
                if (System.Enum.TryParse(ReadText("PairError", "", false), true, out pairError)) return pairError;

                return HBReadyToAssignPairError.None;
            }
            set
            {
                WriteText("PairError", value.ToString(), false);
            }
        }

        public HBReadyToAssignPairCommand PairCommand
        {
            // Newtonsoft returns null for an empty entry, so a gateway with no stored command
            // gives null. Text that is not valid JSON throws.
            get { return JsonConvert.DeserializeObject<HBReadyToAssignPairCommand>(ReadText("PairCommand", "", false)); }
            set
            {
                // Default-valued members, such as a null Username or Password, are omitted from
                // the stored JSON.
                WriteText("PairCommand", JsonConvert.SerializeObject(value,
                    new JsonSerializerSettings
                    {
                        DefaultValueHandling = DefaultValueHandling.Ignore
                    }), false);
            }
        }

        public String DeviceId
        {
            get { return ReadText("DeviceId", "", false); }
            set { WriteText("DeviceId", value, false); }
        }

        public DateTime FirstSeen
        {
            get { return ReadDateTimeText("FirstSeen", DateTime.MinValue, "dd.MM.yyyy HH:mm:ss"); }
            set { WriteDateTimeText("FirstSeen", value, false); }
        }

        public DateTime LastSeen
        {
            // Parsed with the pattern dd.MM.yyyy HH:mm:ss, with DateTime.MinValue as the default.
            // The queue refreshes this on every CreateOrMergeGatewayInQueue call, while it sets
            // FirstSeen only once.
            get { return ReadDateTimeText("LastSeen", DateTime.MinValue, "dd.MM.yyyy HH:mm:ss"); }
            set { WriteDateTimeText("LastSeen", value, false); }
        }

        public static string MakeGatewayId(string deviceType, string address)
        {
            // E.g. deviceType "Hub" and address "42" give "Hub_42". The queue compares this id
            // case-insensitively to find an existing entry.
            return deviceType + "_" + address;
        }

        
    }
}
