/*
 * Collects the actor and sensor devices of one interface from the house base, caches them, and
 * routes incoming bus telegrams to them. The seven per-kind lists load lazily on first access.
 * ActorsAndSensors joins them in a fixed order, and ActorsAndSensorsByAddress indexes that joined
 * list's sensors by the group addresses they listen to. ProcessTelegram dispatches through that
 * index, while CheckForChanges polls the actors using a LastWrite.txt timestamp per actor and a
 * shared change table. DeleteCache drops every cached list and timestamp, so the next access
 * rebuilds them from the house base.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using EibDevice.Address;
using EibDevice.EibActorsAndSensorsElements;
using EibDevice.Helper;
using HouseBaseData;
using HouseBaseData.Log;

namespace EibDevice
{
    public class EibActorsAndSensors
    {
        private readonly string _deviceAddress;
        private IEibInterface _hbInterface;
        private readonly ILog _logger;

        /// <summary>
        /// Per-kind device lists: null means not yet loaded, and each property getter fills its own
        /// list on first read.
        /// </summary>
        private IList<EibRelais> _relaises;
        private IList<EibDimmer> _dimmers;
        private IList<EibShutterIntelligent> _shuttersIntelligent;
        private IList<EibDirector> _directors;
        private IList<EibMeteo> _meteos;
        private IList<EibDetector> _detectors;
        private IList<EibSwitch> _switches;

        /// <summary>
        /// Joined list of all seven kinds, built once from the per-kind lists and kept until
        /// DeleteCache.
        /// </summary>
        private List<HBDevice> _actorsAndSensors;
        /// <summary>
        /// Maps a listened group address to every sensor listening on it; built from
        /// _actorsAndSensors and cleared together with it.
        /// </summary>
        private Dictionary<EibGroupAddress, List<HBDevice>> _actorsAndSensorsByAddress;

        public EibActorsAndSensors(IEibInterface hbInterface, string deviceAddress = "", ILog logger = null)
        {
            _hbInterface = hbInterface;
            _deviceAddress = deviceAddress;
            _logger = logger;
        }

        public string DeviceAddress => _deviceAddress;

        public HBRoot HBRoot => _hbInterface.HouseBaseRootClass;

        public IEibInterface HBInterface => _hbInterface;


        public IList<HBDevice> ActorsAndSensors
        {
            get
            {
                if (_actorsAndSensors != null)
                {
                    return _actorsAndSensors;
                }

                _logger?.LogAction("create ActorsAndSensors");

                // The order of these AddRange calls fixes the device order in every later loop and
                // in each address list, so it decides the order in which ProcessTelegram hands a
                // telegram to sensors sharing an address.
                List<HBDevice> actorsAndSensors = new List<HBDevice>();
                // Each getter loads its kind from the house base if it is not loaded yet, so the
                // first build reads all seven kinds.
                actorsAndSensors.AddRange(Relaiss);
                actorsAndSensors.AddRange(Dimmers);
                actorsAndSensors.AddRange(ShuttersIntelligent);
                actorsAndSensors.AddRange(Directors);
                actorsAndSensors.AddRange(Meteos);
                actorsAndSensors.AddRange(Detectors);
                actorsAndSensors.AddRange(Switches);

                foreach (var hbDevice in actorsAndSensors)
                {
                    // Every device gets this instance's logger, which may be null because the
                    // constructor defaults it to null; sensors are also logged with their folder,
                    // address and data point type.
                    hbDevice.SetLogger(_logger);
                    if (hbDevice is IEibDeviceSensor deviceSensor)
                    {
                        _logger?.LogAction($"Found {deviceSensor.GetType()}  " + "Folder: " + deviceSensor.EntryName + "   Desc: " +
                                           deviceSensor.Description + " Adr: " + deviceSensor.AddressToLog + "  dpt: " +
                                           deviceSensor.DataPointType);
                    }
                }

                // The list is stored only after the loop finishes, so an exception from a finder
                // or from SetLogger leaves the cache null and the next read tries again.
                _actorsAndSensors = actorsAndSensors;
                return _actorsAndSensors;
            }
        }


        public Dictionary<EibGroupAddress, List<HBDevice>> ActorsAndSensorsByAddress
        {
            get
            {
                if (_actorsAndSensorsByAddress != null)
                {
                    return _actorsAndSensorsByAddress;
                }

                _logger?.LogAction("create ActorsAndSensorsByAddress");

                var actorsAndSensorsByAddress = new Dictionary<EibGroupAddress, List<HBDevice>>();

                // Reading ActorsAndSensors here builds that list first if needed; devices that are
                // not IEibDeviceSensor never appear in this map.
                foreach (var hbDevice in ActorsAndSensors)
                {
                    if (hbDevice is IEibDeviceSensor deviceSensor)
                    {
                        // A throwing sensor is logged and skipped, and any addresses it yielded
                        // before the exception stay in the map.
                        try
                        {
                            foreach (EibGroupAddress eibGroupAddress in deviceSensor.GetGrpAddressToListen())
                            {
                                // Null and invalid addresses are skipped. If a sensor yields an
                                // address the map already holds for it, that sensor is added to
                                // the list again, and ProcessTelegram then calls it once per
                                // entry.
                                if (eibGroupAddress != null && eibGroupAddress is EibGroupAddress eibAddress &&
                                    eibAddress.Valid)
                                {
                                    if (!actorsAndSensorsByAddress.ContainsKey(eibAddress))
                                    {
                                        actorsAndSensorsByAddress.Add(eibAddress,
                                            new List<HBDevice>() { hbDevice });
                                    }
                                    else
                                    {
                                        actorsAndSensorsByAddress[eibAddress].Add(hbDevice);
                                    }
                                }
                            }
                        }
                        catch (Exception e)
                        {
                            _logger?.LogAction($"Exception in GetGrpAddressToListen() from[{deviceSensor.EntryName}]  desc[{deviceSensor.Description}]: {e.Message}");
                        }
                    }
                }

                // As with the joined list, the map is stored only after a complete build.
                _actorsAndSensorsByAddress = actorsAndSensorsByAddress;
                return _actorsAndSensorsByAddress;
            }
        }


        /// <summary>
        /// Concatenates the allowed-list entries of every sensor in ActorsAndSensors order. A
        /// sensor whose GetAllowedList throws is logged and adds nothing, and no sensors at all
        /// gives an empty list.
        /// </summary>
        public List<AllowedListEntry> GetAllowedList()
        {
            List<AllowedListEntry> list = new List<AllowedListEntry>() { };
            foreach (var hbDevice in ActorsAndSensors)
            {
                if (hbDevice is IEibDeviceSensor deviceSensor)
                {
                    try
                    {
                        list.AddRange(deviceSensor.GetAllowedList());
                    }
                    catch (Exception e)
                    {
                        _logger?.LogAction($"Exception in GetAllowedList() from[{deviceSensor.EntryName}]  desc[{deviceSensor.Description}]: {e.Message}");
                    }
                }
            }
            return list;
        }


        /// <summary>
        /// Lazy per-kind getter: the first read asks the finder for devices of this interface and
        /// device address under HBRoot. Later reads return that same list until DeleteCache clears
        /// it or the setter replaces it.
        /// </summary>
        public IList<EibRelais> Relaiss
        {
            get
            {
                return _relaises ?? (_relaises = EibRelais.FindRelaiss(HBRoot, HBInterface.EntryName, DeviceAddress));
            }
            // Assigning here does not touch _actorsAndSensors or the address map, so a new list
            // reaches them only if they have not been built yet.
            set => _relaises = value;
        }

        public IList<EibDimmer> Dimmers
        {
            get { return _dimmers ?? (_dimmers = EibDimmer.FindDimmers(HBRoot, HBInterface.EntryName, DeviceAddress)); }
            set => _dimmers = value;
        }

        public IList<EibDirector> Directors
        {
            get
            {
                return _directors ?? (_directors = EibDirector.FindDirectors(HBRoot, HBInterface.EntryName, DeviceAddress));
            }
            set => _directors = value;
        }

        public IList<EibShutterIntelligent> ShuttersIntelligent
        {
            get
            {
                return _shuttersIntelligent ??
                       (_shuttersIntelligent =
                           EibShutterIntelligent.FindShutters(HBRoot, HBInterface.EntryName, DeviceAddress));
            }
            set => _shuttersIntelligent = value;
        }

        public IList<EibMeteo> Meteos
        {
            get { return _meteos ?? (_meteos = EibMeteo.FindMeteos(HBRoot, HBInterface.EntryName, DeviceAddress)); }
            set => _meteos = value;
        }

        public IList<EibSwitch> Switches
        {
            get { return _switches ?? (_switches = EibSwitch.FindSwitches(HBRoot, HBInterface.EntryName, DeviceAddress)); }
            set => _switches = value;
        }

        public IList<EibDetector> Detectors
        {
            get { return _detectors ?? (_detectors = EibDetector.FindDetectors(HBRoot, HBInterface.EntryName, DeviceAddress)); }
            set => _detectors = value;
        }

        /// <summary>
        /// The next read of any property reloads from the house base. Because the timestamp table
        /// is emptied, the next CheckForChanges treats every actor's LastWrite.txt as new.
        /// _listOfFileChanges is kept.
        /// </summary>
        public void DeleteCache()
        {
            _relaises = null;
            _dimmers = null;
            _shuttersIntelligent = null;
            _directors = null;
            _meteos = null;
            _detectors = null;
            _switches = null;

            _actorsAndSensors = null;
            _actorsAndSensorsByAddress = null;

            _listOfLastWriteFileDateTimes = new Hashtable();
        }

        /// <summary>
        /// Deletes every device of all seven kinds found under a separate HBRoot opened at
        /// houseBaseRootPath, using the finder overloads that take no interface name. A blank path
        /// or a root that does not exist does nothing, and this instance's caches are not cleared.
        /// </summary>
        public void DeleteSensorsAndActors(string houseBaseRootPath, string deviceAddress)
        {
            if (!string.IsNullOrWhiteSpace(houseBaseRootPath))
            {
                HBRoot hbRootLocal = new HBRoot(houseBaseRootPath); 
                if (hbRootLocal.Exists())
                {
                    List<HBDevice> actorsAndSensors = new List<HBDevice>() { };
                    actorsAndSensors.AddRange(EibRelais.FindRelaiss(hbRootLocal, deviceAddress));
                    actorsAndSensors.AddRange(EibDimmer.FindDimmers(hbRootLocal, deviceAddress));
                    actorsAndSensors.AddRange(EibShutterIntelligent.FindShutters(hbRootLocal, deviceAddress));
                    actorsAndSensors.AddRange(EibDirector.FindDirectors(hbRootLocal, deviceAddress));
                    actorsAndSensors.AddRange(EibMeteo.FindMeteos(hbRootLocal, deviceAddress));
                    actorsAndSensors.AddRange(EibDetector.FindDetectors(hbRootLocal, deviceAddress));
                    actorsAndSensors.AddRange(EibSwitch.FindSwitches(hbRootLocal, deviceAddress));
                    foreach (var hbDevice in actorsAndSensors)
                    {
                        hbDevice.Delete();
                    }
                }
            }
        }

        /// <summary>
        /// Maps a LastWrite.txt path to the write time seen at the last check.
        /// </summary>
        private Hashtable _listOfLastWriteFileDateTimes = new Hashtable();
        /// <summary>
        /// Passed to every actor's HasChanges; this class never reads or clears it itself.
        /// </summary>
        private readonly Hashtable _listOfFileChanges = new Hashtable();


        /// <summary>
        /// Returns true, and stores the current time, when the file is seen for the first time or
        /// its write time is later than the stored one; otherwise it returns false. Example: stored
        /// 10:00 and file now 10:05 gives true and stores 10:05, and a second call right after
        /// gives false.
        /// </summary>
        private bool HasChangedLastWriteActorsSensors(string filename)
        {
            if (!_listOfLastWriteFileDateTimes.ContainsKey(filename) ||
                File.GetLastWriteTime(filename) > (DateTime)_listOfLastWriteFileDateTimes[filename])
            {
                _listOfLastWriteFileDateTimes[filename] = File.GetLastWriteTime(filename);
                return true;
            }

            return false;
        }


        /// <summary>
        /// Polls every actor and collects the data it reports. With forceAll every actor's
        /// CheckForChanges runs; otherwise an actor is asked only when its LastWrite.txt is newer
        /// than last seen and its HasChanges also reports a change.
        /// </summary>
        public List<EibData> CheckForChanges(bool forceAll = false)
        {
            List<EibData> list = new List<EibData>();
            IEibDeviceActor deviceActorDoLog = null;

            foreach (var hbDevice in ActorsAndSensors)
            {
                if (hbDevice is IEibDeviceActor deviceActor)
                {
                    try
                    {
                        deviceActorDoLog = deviceActor;
                        // The && evaluates in this order, so the new timestamp is stored even when
                        // HasChanges then returns false; that actor is skipped until LastWrite.txt
                        // is written again. With forceAll neither check runs and the stored
                        // timestamps stay unchanged.
                        if (forceAll || (HasChangedLastWriteActorsSensors(Path.Combine(deviceActor.HouseBasePath, "LastWrite.txt")) && deviceActor.HasChanges(false, _listOfFileChanges)))
                        {
                            list.AddRange(deviceActor.CheckForChanges());
                        }
                    }
                    catch (Exception e)
                    {
                        // A failing actor is logged and skipped, and the remaining actors are
                        // still polled.
                        if (deviceActorDoLog != null)
                        {
                            _logger?.LogAction($"Exception in HasChanges() from[{deviceActorDoLog.EntryName}]  desc[{deviceActorDoLog.Description}]: {e.Message}");
                        }
                        else
                        {
                            _logger?.LogAction($"Exception in HasChanges() deviceActorDoLog is null");
                        }
                    }
                }
            }

            return list;
        }

        public List<EibData> CheckRules(bool forceAll = false)
        {
            List<EibData> list = new List<EibData>();
            return list;
        }

        /// <summary>
        /// Hands a telegram to each sensor listening on its target group address, in
        /// ActorsAndSensors order. Returns false when the target is not a group address or no
        /// sensor listens on it. Returns true if at least one sensor processed it without throwing;
        /// a throwing sensor is logged and the rest still run.
        /// </summary>
        public bool ProcessTelegram(EibData eibData)
        {
            bool anyFound = false;
            if (!(eibData.EibAddressTo is EibGroupAddress eibAddressTo))
            {
                return false;
            }

            // The first telegram builds the address index, and with it the device lists if they
            // are not loaded yet.
            if (ActorsAndSensorsByAddress.ContainsKey(eibAddressTo))
            {
                foreach (var hbDevice in ActorsAndSensorsByAddress[eibAddressTo])
                {
                    if (hbDevice is IEibDeviceSensor deviceSensor)
                    {
                        try
                        {
                            deviceSensor.ProcessTelegram(eibData);
                            anyFound = true;
                        }
                        catch (Exception e)
                        {
                            _logger?.LogAction(
                                $"Exception in ProcessTelegram() FromAdr[{eibData.EibAddressFrom}] ToAdr[{eibData.EibAddressTo}] Data[{eibData.EibDptDataToString()}]  HBDevice[{hbDevice.DisplayName}] -> {e.Message}");
                        }
                    }
                }
            }
           
            return anyFound;
        }
    }
}
