namespace HouseBaseData.Controls.Endpoints.Instantiate
{
    using System;

    using HBEndpoint;
    using HouseBaseData.Actors;
    using HouseBaseData.Enum;
    using HouseBaseData.Sensors;

    /// <summary>
    /// The instantiate babylon.
    /// </summary>
    [Obsolete("use ReadyToAssign")]
    public class InstantiateBabylon
    {
        /// <summary>
        /// The instantiate babylon dimmer.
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
        public static string InstantiateBabylonDimmer(Endpoint endpoint, Endpoint.Device device, string posP, string posX, string posY)
        {
            // This is the same UniqueId-keyed node the default dimmer instantiation uses, so
            // DeviceAddress stays on that record.
            HBNode node = HBNode.GetNode(HouseBaseType.Dimmer, GlobalParameters.HouseBaseRoot).GetSubNode(device.UniqueId);
            node.MakePath();
            // DeviceAddress takes the form "altavio_babylon_<MasterId>".
            // HBCloudDevice.FindAllActorsAndSensors matches on this value against a cloud device's
            // entry name.
            node.WriteText("DeviceAddress", "altavio_babylon_" + endpoint.MasterId, false);
            return InstantiateDefault.InstantiateDimmer(endpoint, device, posP, posX, posY);
        }

        /// <summary>
        /// The instantiate babylon relais.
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
        public static string InstantiateBabylonRelais(Endpoint endpoint, Endpoint.Device device, string posP, string posX, string posY)
        {
            // Same pattern as the dimmer: the address is written first, then the default relais
            // setup fills the same node.
            HBNode node = HBNode.GetNode(HouseBaseType.Relais, GlobalParameters.HouseBaseRoot).GetSubNode(device.UniqueId);
            node.MakePath();
            node.WriteText("DeviceAddress", "altavio_babylon_" + endpoint.MasterId, false);
            return InstantiateDefault.InstantiateRelais(endpoint, device, posP, posX, posY);
        }

        /// <summary>
        /// The instantiate babylon meteo.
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
        public static string InstantiateBabylonMeteo(Endpoint endpoint, Endpoint.Device device, string posP, string posX, string posY)
        {
            // Same pattern for meteo; the default setup does not overwrite DeviceAddress.
            HBNode node = HBNode.GetNode(HouseBaseType.Meteo, GlobalParameters.HouseBaseRoot).GetSubNode(device.UniqueId);
            node.MakePath();
            node.WriteText("DeviceAddress", "altavio_babylon_" + endpoint.MasterId, false);

            return InstantiateDefault.InstantiateMeteo(endpoint, device, posP, posX, posY);
        }
    }
}
