/*
 * JSON root object holding the allowed-list entries under "allowedList" and an Internal block
 * under "internal".
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace EibDevice.Helper
{
    public class AllowedListRoot
    {
        [System.Runtime.Serialization.DataMemberAttribute]
        [JsonProperty("allowedList")]
        public List<AllowedListEntry> AllowedList { get; set; }

        [System.Runtime.Serialization.DataMemberAttribute]
        [JsonProperty("internal")]
        public Internal Internal { get; set; }

    }
}
