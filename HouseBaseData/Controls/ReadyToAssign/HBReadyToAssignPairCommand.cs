/*
 * Holds a pair command of type ReadyToAssignConfig together with a username and password.
 * HBReadyToAssignGateway.PairCommand serializes it to JSON under the names pairCommand, username
 * and password, leaving out null or default members.
 */
using Newtonsoft.Json;
using System.Runtime.Serialization;

namespace HouseBaseData.Controls.ReadyToAssign
{
    public class HBReadyToAssignPairCommand
    {
        /// <summary>
        /// Pair command
        /// </summary>
        [JsonProperty("pairCommand")]
        [DataMember]
        public ReadyToAssignConfig PairCommand
        {
            get;
            set;
        }

        /// <summary>
        /// Username
        /// </summary>
        [JsonProperty("username")]
        [DataMember]
        public string Username
        {
            get;
            set;
        }

        /// <summary>
        /// Password
        /// </summary>
        [JsonProperty("password")]
        [DataMember]
        public string Password
        {
            get;
            set;
        }
    }
}
