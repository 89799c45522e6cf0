/*
 * Records a cloud player as a MediaTube. It makes the type node and a sub node named by the
 * device's UniqueId, stores the player and household ids, and adds an Audio sub node. A device
 * with a LINE_IN capability also gets a Sources/LINE_IN entry, and a one-item JSON source list is
 * passed to CheckAndSetSources. InstantiateMediaTube then fills the common fields on the same sub
 * node, and a flag is set last on the type node.
 */
namespace HouseBaseData.Controls.Endpoints.Instantiate
{
    using System;
    using System.Linq;

    using HBEndpoint;
    using HouseBaseData.Actors;
    using HouseBaseData.Enum;
    using Newtonsoft.Json;
    using static HouseBaseData.Actors.HBMediaTube.AudioJson;

    /// <summary>
    /// The instantiate C 2 c.
    /// </summary>
    [Obsolete("use ReadyToAssign")]
    public class InstantiateC2C
    {
        /// <summary>
        /// The instantiate c 2 c sonos.
        /// </summary>
        /// <param name="endpoint">
        /// The endpoint.
        /// </param>
        /// <param name="device">
        /// The device.
        /// </param>
        /// <param name="posP">
        /// The pos p.
        /// </param>
        /// <param name="posX">
        /// The pos x.
        /// </param>
        /// <param name="posY">
        /// The pos y.
        /// </param>
        /// <returns>
        /// The <see cref="string"/>.
        /// </returns>
        public static string InstantiateC2CSonos(Endpoint endpoint, Endpoint.Device device, string posP, string posX, string posY)
        {
            HBNode node = HBNode.GetNode(HouseBaseType.MediaTube, GlobalParameters.HouseBaseRoot);
            // The first device of this type needs its parent made before the sub node below can be
            // made.
            if (!node.Exists())
            {
                node.MakePath();
            }

            HBNode subNode = node.GetSubNode(device.UniqueId);
            subNode.MakePath();

            HBMediaTube mediaTube = new HBMediaTube(subNode.HouseBasePath);
            mediaTube.WriteText("SonosPlayerId", device.Id, true);
            mediaTube.WriteText("HouseholdId", endpoint.MasterId, true);
            mediaTube.CreateSubNode("Audio", true);
            // Case is ignored, so "line_in" also matches; a device without it gets no Sources
            // node.
            if (device.Capabilities.Any(o => o.Equals(@"LINE_IN", StringComparison.CurrentCultureIgnoreCase)))
            {
                HBNode node2 = mediaTube.CreateSubNode("Sources", true);
                HBNode node3 = node2.CreateSubNode("LINE_IN", true);
                node3.WriteText("Description", "Line In", false);

                mediaTube.CheckAndSetSources(JsonConvert.SerializeObject(new Audio
                    {
                        Type = "Source",
                        Name = "Source",
                        Content = new System.Collections.Generic.List<Content>
                                      {
                                          new Content
                                              {
                                                  // The single source item gets id "1", with a Title
                                                  // and Subtitle but empty info and image fields.
                                                  id = "1",
                                                  Title = "LineIn",
                                                  Subtitle = "Line In Feed",
                                                  Info = string.Empty,
                                                  image_uri = string.Empty,
                                                  Image = string.Empty
                                              }
                                      }
                    }));
            }

            string retVal = InstantiateDefault.InstantiateMediaTube(endpoint, device, posP, posX, posY);
            // This is written to the type node, not the device sub node, so one flag is shared by
            // all media tubes and is set again for each Sonos device.
            node.WriteText("NewDevice.C2C.Sonos", "true", false);

            return retVal;
        }
    }
}
