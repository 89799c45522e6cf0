/*
 * Data classes for a JSON document that holds an allowed list and an internal version block. The
 * Newtonsoft JsonProperty attributes bind the camel-case JSON keys to these properties.
 * AllowedListRoot holds the list of AllowedListEntry items and one Internal object.
 */
namespace GarsaVex.Helper
{
    using System.Collections.Generic;
    using System.ComponentModel;
    using System.Runtime.Serialization;
    using Newtonsoft.Json;

    public class AllowedListEntry
    {
        #region Properties

        [DataMember]
        [JsonProperty("id")]
        public ulong Id { get; set; }

        [DataMember]
        [JsonProperty("mode")]
        public string Mode { get; set; }

        /// <summary>
        /// SendTime has DefaultValue(0) and no DataMember. The DefaultValue attribute only matters
        /// when Newtonsoft default-value handling is set to use it.
        /// </summary>
        [JsonProperty("sendTime")]
        [DefaultValue(0)]
        public int SendTime { get; set; }

        #endregion Properties

        #region Nested Types

        /// <summary>
        /// Mode is typed as a string, not as this enum, so the JSON value is kept exactly as
        /// written.
        /// </summary>
        public enum ModeEnum
        {
            pass,
            rule,
            block
        }

        #endregion Nested Types
    }

    public class Internal
    {
        #region Properties

        [DataMember]
        [JsonProperty("version")]
        public string Version { get; set; }

        #endregion Properties
    }

    public class AllowedListRoot
    {
        #region Properties

        [DataMember]
        [JsonProperty("allowedList")]
        public List<AllowedListEntry> AllowedList { get; set; }

        [DataMember]
        [JsonProperty("internal")]
        public Internal Internal { get; set; }

        #endregion Properties
    }
}
