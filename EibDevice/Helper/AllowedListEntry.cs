/*
 * JSON entry of an allowed list, holding an id, a mode string and a send time.
 */
using System.ComponentModel;
using Newtonsoft.Json;

namespace EibDevice.Helper
{
    public class AllowedListEntry
    {
        [System.Runtime.Serialization.DataMemberAttribute]
        [JsonProperty("id")]
        public int Id { get; set; }

        [System.Runtime.Serialization.DataMemberAttribute]
        [JsonProperty("mode")]
        public string Mode { get; set; }


        /// <summary>
        /// Newtonsoft uses DefaultValue(0) only when a DefaultValueHandling setting is in effect.
        /// </summary>
        [DefaultValue(0)]
        [JsonProperty("sendTime")]
        public int SendTime { get; set; }


        public enum ModeEnum
        {
            pass,
            rule,
            block
        };
    }
}
