using System;
using System.Collections.Generic;
using System.Linq;
using HouseBaseData.Interface;
using HouseBaseData.Log;

namespace HouseBaseData.LocalFunction
{
    /// <summary>
    /// The local-function map of one gateway: the rules of all its sensors that support local
    /// functions. The gateway sends the map anew whenever it changes.
    /// </summary>
    public class LocalFunctionInterface
    {
        private readonly HBZalsazoGatewayInterface _hbInterface;
        private readonly ILog _logger;
        private string _lastMap;

        public LocalFunctionInterface(HBZalsazoGatewayInterface hbInterface, ILog logger = null)
        {
            _hbInterface = hbInterface;
            _logger = logger;
        }

        public List<LocalFunctionMapEntry> LocalFunctionMap { get; private set; } = new List<LocalFunctionMapEntry>();

        /// <summary>
        /// Reads the map from the devices again. True on the first call and whenever the map
        /// differs from the last one read.
        /// </summary>
        public bool ForceUpdateLocalFunctionMap(IList<HBDevice> actorsAndSensors)
        {
            var map = new List<LocalFunctionMapEntry>();
            foreach (HBDevice device in actorsAndSensors)
            {
                if (device is ILocalFunctionSensor sensor && sensor.IsLocalFunctionSupported)
                    map.AddRange(sensor.GetLocalFunctionMap());
            }

            string mapText = string.Join(Environment.NewLine, map.Select(e => string.Join("|", e.Sensor, e.Actor, e.LocalFunctionAction, e.LocalFunctionCode, e.P1, e.P2, e.P3)));
            LocalFunctionMap = map;
            if (mapText == _lastMap) return false;

            _lastMap = mapText;
            _logger?.LogAction($"[INFO] [Interface] [LocalFunction] {_hbInterface.EntryName}: {map.Count} entries");
            return true;
        }
    }
}
