using System.Collections.Generic;

namespace HBEndpoint
{
    /// <summary>
    /// A cloud endpoint (a gateway such as a Sonos household or a Babylon bridge) with the devices
    /// it offers, as the endpoint instantiation reads it.
    /// </summary>
    public class Endpoint
    {
        /// <summary>
        /// Id of the gateway itself (e.g. the Sonos household id).
        /// </summary>
        public string MasterId { get; set; }

        /// <summary>
        /// Name of the HouseBase interface the devices are assigned to.
        /// </summary>
        public string Interface { get; set; }

        public string Type { get; set; }

        public string SubType { get; set; }

        public string Description { get; set; }

        /// <summary>
        /// One device of the endpoint.
        /// </summary>
        public class Device
        {
            /// <summary>
            /// Unique over all endpoints; the HouseBase node is named after it.
            /// </summary>
            public string UniqueId { get; set; }

            /// <summary>
            /// Id of the device within its endpoint.
            /// </summary>
            public string Id { get; set; }

            public string Type { get; set; }

            public string SubType { get; set; }

            public string Description { get; set; }

            public List<string> Capabilities { get; set; }

            /// <summary>
            /// Further node entries (entry name, text) written to the node as they are.
            /// </summary>
            public Dictionary<string, string> Attributes { get; set; }
        }
    }
}
