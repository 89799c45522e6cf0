/*
 * JSON object holding a version string under "version".
 */
using Newtonsoft.Json;

namespace EibDevice.Helper
{
    public class Internal
    {
        [System.Runtime.Serialization.DataMemberAttribute]
        [JsonProperty("version")]
        public string Version { get; set; }

    }
}
