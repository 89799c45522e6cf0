using System;
using HouseBaseData.Interface;

namespace HouseBaseData.LocalFunction
{
    /// <summary>
    /// Rules for local functions, which a gateway runs between its own devices.
    /// </summary>
    public static class LocalFunctionHelper
    {
        /// <summary>
        /// True when both devices support local functions and their interfaces are gateways of the
        /// same type (the same gateway or peers that pass telegrams to each other).
        /// </summary>
        public static bool IsLocalFunctionSupported(HBDevice actor, HBDevice sensor)
        {
            if (!actor.IsLocalFunctionSupported || !sensor.IsLocalFunctionSupported) return false;
            if (string.IsNullOrEmpty(actor.Interface) || string.IsNullOrEmpty(sensor.Interface)) return false;

            string actorType = HBZalsazoGatewayInterface.FindByName(actor.HouseBaseRootOrBestGuess, actor.Interface).Type;
            string sensorType = HBZalsazoGatewayInterface.FindByName(sensor.HouseBaseRootOrBestGuess, sensor.Interface).Type;
            return !string.IsNullOrEmpty(actorType) && string.Equals(actorType, sensorType, StringComparison.InvariantCultureIgnoreCase);
        }
    }
}
