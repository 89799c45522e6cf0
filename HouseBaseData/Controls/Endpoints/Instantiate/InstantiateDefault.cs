/*
 * Fills a new node under a device type (dimmer, relais, meteo or media tube) from an endpoint and
 * one of its devices, and returns a "Type;UniqueId" key such as "Relais;abc". Each method finds
 * the node from the type node plus device.UniqueId and makes its path. It then wraps the node in
 * the typed class and writes identity, gateway, interface, start values, description and layout
 * position before applying device.Attributes. The Babylon and C2C classes write their own keys to
 * the same sub node first and then call these methods.
 */
namespace HouseBaseData.Controls.Endpoints.Instantiate
{
    using System;
    using HBEndpoint;
    using HouseBaseData.Actors;
    using HouseBaseData.Enum;
    using HouseBaseData.Sensors;

    /// <summary>
    /// The instantiate default.
    /// </summary>
    [Obsolete("use ReadyToAssign")]
    public class InstantiateDefault
    {
        /// <summary>
        /// The instantiate dimmer.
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
        public static string InstantiateDimmer(Endpoint endpoint, Endpoint.Device device, string posP, string posX, string posY)
        {
            HBNode node = HBNode.GetNode(HouseBaseType.Dimmer, GlobalParameters.HouseBaseRoot).GetSubNode(device.UniqueId);
            node.MakePath();
            // The path is made before the typed wrapper is built on it; Interface is set both
            // through the property and as a raw text key.
            HBDimmer dimmer = new HBDimmer(node.HouseBasePath);
            dimmer.Interface = endpoint.Interface;
            dimmer.WriteText("Type", device.Type, false);
            dimmer.WriteText("Id", device.Id, false);
            // Address is filled with device.Id, the same value as Id, and Gateway takes the
            // endpoint's MasterId.
            dimmer.WriteText("Address", device.Id, false);
            dimmer.WriteText("Gateway", endpoint.MasterId, false);
            dimmer.WriteText("Interface", endpoint.Interface, false);
            dimmer.WriteText("SmartIconType", EndPointHelpers.GetFontBasedOnType(endpoint.Type, endpoint.SubType), false);
            // A new dimmer starts with both the actual and the process value at 0.
            dimmer.ActValue = 0;
            dimmer.ProcValue = 0;
            // Any Type containing "Color" in any case, for example "ColorDimmer", gets an rgb256
            // color changer and a random start color.
            if (device.Type.IndexOf("Color", StringComparison.CurrentCultureIgnoreCase) >= 0)
            {
                dimmer.WriteText("ColorChanger", "rgb256", false);
                // The seed is the current millisecond, 0 to 999. Next's upper bound is exclusive,
                // so R is 100 to 254, G is 25 to 254 and B is 30 to 254; the same values go to
                // Proc and Act, so both start equal.
                Random random = new Random(DateTime.Now.Millisecond);
                int procColorR = random.Next(100, 255);
                int procColorG = random.Next(25, 255);
                int procColorB = random.Next(30, 255);
                dimmer.WriteText("ProcColorR", procColorR.ToString(), false);
                dimmer.WriteText("ProcColorG", procColorG.ToString(), false);
                dimmer.WriteText("ProcColorB", procColorB.ToString(), false);
                dimmer.WriteText("ActColorR", procColorR.ToString(), false);
                dimmer.WriteText("ActColorG", procColorG.ToString(), false);
                dimmer.WriteText("ActColorB", procColorB.ToString(), false);
            }

            // A blank or whitespace device description falls back to the endpoint's description.
            if (!string.IsNullOrWhiteSpace(device.Description))
            {
                dimmer.Description = device.Description;
            }
            else
            {
                dimmer.Description = endpoint.Description;
            }

            // posP is stored as given, while a blank posX or posY becomes "100"; for example, ("",
            // null) places the node at 100,100.
            dimmer.PosP = posP;
            if (string.IsNullOrWhiteSpace(posX))
            {
                posX = "100";
            }

            if (string.IsNullOrWhiteSpace(posY))
            {
                posY = "100";
            }

            dimmer.PosX = posX;
            dimmer.PosY = posY;

            // Device attributes are applied after all fixed fields; for UniqueId "abc" the result
            // key is "Dimmer;abc".
            EndPointHelpers.SetNodeAttribute(dimmer, device.Attributes);
            return "Dimmer;" + device.UniqueId;
        }

        /// <summary>
        /// The instantiate relais.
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
        public static string InstantiateRelais(Endpoint endpoint, Endpoint.Device device, string posP, string posX, string posY)
        {
            HBNode node = HBNode.GetNode(HouseBaseType.Relais, GlobalParameters.HouseBaseRoot).GetSubNode(device.UniqueId);
            node.MakePath();
            HBRelais relais = new HBRelais(node.HouseBasePath);
            relais.Interface = endpoint.Interface;
            relais.WriteText("Type", device.Type, false);
            relais.WriteText("Id", device.Id, false);
            // Unlike the dimmer, relais and meteo also store UniqueId under its own key.
            relais.WriteText("UniqueId", device.UniqueId, false);
            relais.WriteText("Address", device.Id, false);
            relais.WriteText("Gateway", endpoint.MasterId, false);
            relais.WriteText("Interface", endpoint.Interface, false);
            relais.WriteText("SmartIconType", EndPointHelpers.GetFontBasedOnType(endpoint.Type, endpoint.SubType), false);
            // A new relais starts with both the actual and the process value false.
            relais.ActValue = false;
            relais.ProcValue = false;

            if (!string.IsNullOrWhiteSpace(device.Description))
            {
                relais.Description = device.Description;
            }
            else
            {
                relais.Description = endpoint.Description;
            }

            relais.PosP = posP;
            if (string.IsNullOrWhiteSpace(posX))
            {
                posX = "100";
            }

            if (string.IsNullOrWhiteSpace(posY))
            {
                posY = "100";
            }

            relais.PosX = posX;
            relais.PosY = posY;
            EndPointHelpers.SetNodeAttribute(relais, device.Attributes);


            // The key has the same form as the dimmer's, "Relais;" followed by UniqueId.
            return "Relais;" + device.UniqueId;
        }

        /// <summary>
        /// The instantiate meteo.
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
        public static string InstantiateMeteo(Endpoint endpoint, Endpoint.Device device, string posP, string posX, string posY)
        {
            HBNode node = HBNode.GetNode(HouseBaseType.Meteo, GlobalParameters.HouseBaseRoot).GetSubNode(device.UniqueId);
            node.MakePath();
            HBMeteo meteo = new HBMeteo(node.HouseBasePath);
            meteo.Interface = endpoint.Interface;
            meteo.WriteText("Type", device.Type, false);
            meteo.WriteText("Id", device.Id, false);
            meteo.WriteText("UniqueId", device.UniqueId, false);
            meteo.WriteText("Address", device.Id, false);
            meteo.WriteText("Gateway", endpoint.MasterId, false);
            meteo.WriteText("Interface", endpoint.Interface, false);
            // The meteo type enum is taken from device.SubType, not Type, and the attributes for
            // that type are set before the start value.
            meteo.SetAttributesBasedOnType(meteo.GetMeteoTypeEnum(device.SubType), string.Empty, true, true);
            meteo.UseAutoMinMax = true;
            // ActValue is written as the text "0" rather than through a typed property.
            meteo.WriteText("ActValue", "0", false);
            if (!string.IsNullOrWhiteSpace(device.Description))
            {
                meteo.Description = device.Description;
            }
            else
            {
                meteo.Description = endpoint.Description;
            }

            meteo.PosP = posP;
            if (string.IsNullOrWhiteSpace(posX))
            {
                posX = "100";
            }

            if (string.IsNullOrWhiteSpace(posY))
            {
                posY = "100";
            }

            meteo.PosX = posX;
            meteo.PosY = posY;
            EndPointHelpers.SetNodeAttribute(meteo, device.Attributes);

            return "Meteo;" + device.UniqueId;
        }

        /// <summary>
        /// The instantiate media tube.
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
        public static string InstantiateMediaTube(Endpoint endpoint, Endpoint.Device device, string posP, string posX, string posY)
        {
            HBNode node = HBNode.GetNode(HouseBaseType.MediaTube, GlobalParameters.HouseBaseRoot).GetSubNode(device.UniqueId);
            node.MakePath();
            HBMediaTube mediaTube = new HBMediaTube(node.HouseBasePath);
            mediaTube.Interface = endpoint.Interface;
            // Type is written through the plain node, which points at the same path as mediaTube.
            node.WriteText("Type", device.Type, false);
            mediaTube.MusicId = endpoint.MasterId;
            mediaTube.WriteText("SmartIconType", EndPointHelpers.GetFontBasedOnType(endpoint.Type, endpoint.SubType), false);
            // Only the endpoint's description is used here; device.Description is not consulted.
            mediaTube.Description = endpoint.Description;
            // Mute and volume start at 0, and the play command and current title are emptied.
            mediaTube.ParMute = 0;
            mediaTube.ParVolume = 0;
            mediaTube.PlayCommand = string.Empty;
            mediaTube.ActPlaying = string.Empty;
            mediaTube.PosP = posP;
            if (string.IsNullOrWhiteSpace(posX))
            {
                posX = "100";
            }

            if (string.IsNullOrWhiteSpace(posY))
            {
                posY = "100";
            }

            mediaTube.PosX = posX;
            mediaTube.PosY = posY;

            // Only this method checks device.Attributes for null before applying them.
            if (device.Attributes != null)
            {
                EndPointHelpers.SetNodeAttribute(mediaTube, device.Attributes);
            }

            // The key is "MediaTube;" plus UniqueId, which the C2C caller passes back unchanged.
            return "MediaTube;" + device.UniqueId;
        }
    }
}
