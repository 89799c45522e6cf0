using System.Collections.Generic;
using HouseBaseData;

namespace HBEndpoint
{
    /// <summary>
    /// Helpers for writing endpoint devices into HouseBase nodes.
    /// </summary>
    public static class EndPointHelpers
    {
        /// <summary>
        /// The smart icon for an endpoint type, as the ready-to-assign generators choose it;
        /// an unknown type gets none (empty text). The sub type does not change the icon.
        /// </summary>
        public static string GetFontBasedOnType(string type, string subType)
        {
            switch ((type ?? string.Empty).ToLower())
            {
                case "relais":
                case "dimmer":
                    return "tmi-lightblup";
                case "shutter":
                    return "tmi-shutter-0";
                case "director":
                    return "tmi-hot";
                case "detector":
                    return "tmi-detector";
                case "meteo":
                    return "tmi-chart";
                case "switch":
                    return "tmi-stop";
                default:
                    return string.Empty;
            }
        }

        /// <summary>
        /// Writes each attribute as a text entry of the node. Attributes must not be null.
        /// </summary>
        public static void SetNodeAttribute(HBNode node, Dictionary<string, string> attributes)
        {
            foreach (KeyValuePair<string, string> attribute in attributes)
            {
                node.WriteText(attribute.Key, attribute.Value);
            }
        }
    }
}
