/*
 * Loads the actor and sensor devices for one interface and device address from a HouseBase root,
 * and keeps each device kind in its own cached list. It merges those lists into one flat list and
 * into an index by address. Change polling, incoming event telegrams and heartbeat stamps all run
 * over these cached lists, which are built on first access and reused until DeleteCache clears
 * them. CheckForChanges picks devices by a forced flag, by a LastWrite.txt timestamp in cloud
 * mode, or by the device's own change check, and then asks each picked device for telegrams.
 * ProcessTelegram routes an event by its runtime type to the matching kinds and hands it to the
 * first device whose address and channel match. A heartbeat-age test gates both paths, and cloud
 * mode inverts that test.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Text;
using HouseBaseData;
using HouseBaseData.Log;
using KissNetData;
using KissNetData.Event;
using KissNetDevice.Helper;
using KissNetDevice.KissNetActorsAndSensorsElements;

namespace KissNetDevice
{
    public class KissNetActorsAndSensors
    {

        /// <summary>
        /// Per-kind device lists. Each stays null until its property getter fills it through that
        /// kind's Find method. Null means "not loaded yet", and DeleteCache sets every list back to
        /// null.
        /// </summary>
        private IList<KissNetRelais> _relaises;
        private IList<KissNetDimmer> _dimmers;
        private IList<KissNetColorDimmer> _colorDimmers;
        private IList<KissNetTunableWhiteDimmer> _tunableWhiteDimmers;
        private IList<KissNetCctDimmer> _cctDimmers;
        private IList<KissNetDirector> _directors;
        private IList<KissNetShutter> _shutters;
        private IList<KissNetMediaTube> _mediaTubes;
        private IList<KissNetMeteo> _meteos;
        private IList<KissNetSwitch> _switches;
        private IList<KissNetCamera> _cameras;
        private IList<KissNetDetector> _detectors;

        /// <summary>
        /// Passed, together with the interface's entry name and root, to every per-kind Find call
        /// made by the list getters.
        /// </summary>
        private string _deviceAddress;
        private IKissNetInterface _hbInterface;
        private ILog _logger;
        /// <summary>
        /// Cloud mode makes change detection use LastWrite.txt timestamps instead of each device's
        /// HasChanges, and it inverts the heartbeat-age test in CheckHeartBeat.
        /// </summary>
        private bool _isCloud;


        /// <summary>
        /// Flat union of all per-kind lists. The ActorsAndSensors getter builds it once and then
        /// returns it as is.
        /// </summary>
        private List<IKissNetDevice> _actorsAndSensors;

        /// <summary>
        /// Maps an address to the devices registered under it. Several devices, such as two
        /// channels of one address, can share a key, which is why each value is a list.
        /// </summary>
        private Dictionary<string, List<HBDevice>> _actorsAndSensorsByAddress;

        /// <summary>
        /// Maps a LastWrite.txt path to the write time last seen for it. Only cloud mode uses it.
        /// DeleteCache replaces it with an empty table, so every file counts as changed on the next
        /// poll.
        /// </summary>
        private Hashtable _listOfLastWriteFileDateTimes = new Hashtable();
        /// <summary>
        /// Handed to each device's HasChanges in non-cloud mode, which fills and reads it.
        /// DeleteCache does not reset it, so it keeps its entries across cache rebuilds.
        /// </summary>
        private Hashtable _listOfFileChanges = new Hashtable();

        /// <summary>
        /// Only stores its arguments; no devices are loaded until a list property is read. The
        /// logger may be null, and every logging call below checks for that first.
        /// </summary>
        public KissNetActorsAndSensors(IKissNetInterface hbInterface, string deviceAddress, ILog logger, bool isCloud)
        {
            _hbInterface = hbInterface;
            _deviceAddress = deviceAddress;
            _logger = logger;
            _isCloud = isCloud;
        }

        public string DeviceAddress
        {
            get
            {
                return _deviceAddress;
            }
        }

        public HBRoot HBRoot
        {
            get
            {
                // Read from the interface on each access, so every Find call uses whatever root
                // the interface holds at that moment.
                return _hbInterface.HouseBaseRootClass;
            }
        }
        public IKissNetInterface HBInterface
        {
            get { return _hbInterface; }
        }

        public IEnumerable<IKissNetDevice> ActorsAndSensors
        {
            get
            {
                // Returns the cached list once built. Lists set later through the per-kind setters
                // do not show up here until DeleteCache clears this cache.
                if (_actorsAndSensors != null)
                {
                    return _actorsAndSensors;
                }

                if (_logger != null)
                {
                    _logger.LogAction("create ActorsAndSensors");
                }

                // The kinds are added in a fixed order, relays first and detectors last. This
                // order decides which device the change poll and the heartbeat loops visit first.
                // Reading each property also runs any Find call that has not run yet.
                var list = new List<IKissNetDevice>();
                list.AddRange(Relaiss);
                list.AddRange(this.Dimmers);
                list.AddRange(this.ColorDimmers);
                list.AddRange(this.TunableWhiteDimmers);
                list.AddRange(this.CctDimmers);
                list.AddRange(Directors);
                list.AddRange(Shutters);
                list.AddRange(Meteos);
                list.AddRange(MediaTubes);
                list.AddRange(Switches);
                list.AddRange(Cameras);
                list.AddRange(Detectors);

                foreach (IKissNetDevice iKissNetDevice in list)
                {
                    // Only devices that are HBDevice get the logger and a log line. Other
                    // IKissNetDevice entries stay in the list unchanged.
                    if (iKissNetDevice is HBDevice)
                    {
                        var device = (HBDevice) iKissNetDevice;

                        device.SetLogger(_logger);
                        if (_logger != null)
                        {
                            _logger.LogAction(string.Format("Found {0}  ", device.GetType()) + "Folder: " + device.EntryName + "   Desc: " + device.Description + " Adr: " + device.Address + "  Ch: " + device.AddressChannel);
                        }
                    }
                }

                _actorsAndSensors = list;

                return _actorsAndSensors;
            }
        }

        public Dictionary<string, List<HBDevice>> ActorsAndSensorsByAddress
        {
            get
            {
                // Built once, from ActorsAndSensors, so the first read also loads every per-kind
                // list.
                if (_actorsAndSensorsByAddress == null)
                {
                    if (_logger != null)
                    {
                        _logger.LogAction("create ActorsAndSensorsByAddress");
                    }

                    var result = new Dictionary<string, List<HBDevice>>();
                    foreach (var actorsAndSensor in ActorsAndSensors)
                    {
                        if (actorsAndSensor != null)
                        {
                            var tmp = actorsAndSensor;
                            try
                            {
                                if (actorsAndSensor is HBDevice)
                                {
                                    var hbDevice = (HBDevice) actorsAndSensor;
                                    // A null Address makes ContainsKey throw. The catch below logs
                                    // that device and skips it, and the rest of the devices are
                                    // still indexed.
                                    if (!result.ContainsKey(tmp.Address))
                                    {
                                        result.Add(tmp.Address, new List<HBDevice>() { hbDevice });
                                    }
                                    else
                                    {
                                        result[tmp.Address].Add(hbDevice);
                                    }
                                }
                                
                            }
                            catch (Exception e)
                            {
                                if (_logger != null)
                                {
                                    _logger.LogAction(string.Format("Exception in ActorsAndSensorsByAddress() from[{0}]  desc[{1}]: {2}", tmp.EntryName, tmp.Description, e.Message));
                                }
                            }
                        }
                    }

                    // The dump of every key and entry name happens only when a logger is set;
                    // otherwise the loop does nothing.
                    foreach (var entry in result)
                    {
                        if (_logger != null)
                        {
                            foreach (var tmp in entry.Value)
                            {
                                _logger.LogAction("actorsAndSensorsByAddress -> key: " + entry.Key + "   value: " + tmp.EntryName);
                            }
                        }
                    }

                    _actorsAndSensorsByAddress = result;
                }

                return _actorsAndSensorsByAddress;
            }
        }

        /// <summary>
        /// After this runs, the next read of any list property runs its Find call again, and the
        /// flat list and the address index are rebuilt from the new lists.
        /// </summary>
        public void DeleteCache()
        {
            _relaises = null;
            _dimmers = null;
            _colorDimmers = null;
            _tunableWhiteDimmers = null;
            _cctDimmers = null;
            _shutters = null;
            _directors = null;
            _meteos = null;
            _switches = null;
            _mediaTubes = null;
            _cameras = null;
            _detectors = null;
            _actorsAndSensors = null;
            _actorsAndSensorsByAddress = null;
            // Emptying the timestamp table makes every device report a change on the next cloud
            // poll, because HasChangedLastWriteActorsSensors returns true for any file it has not
            // recorded.
            _listOfLastWriteFileDateTimes = new Hashtable();
        }

        public IList<KissNetRelais> Relaiss
        {
            // Loads once through `??`. An empty list is cached as well, so only a null field, such
            // as after DeleteCache or after the setter stores null, triggers a new Find call.
            get { return _relaises ?? (_relaises = KissNetRelais.FindRelaiss(this.HBRoot, this.HBInterface.EntryName, this.DeviceAddress)); }
            set { _relaises = value; }
        }

        public IList<KissNetDimmer> Dimmers
        {
            get { return _dimmers ?? (_dimmers = KissNetDimmer.FindDimmers(this.HBRoot, this.HBInterface.EntryName, this.DeviceAddress)); }
            set { _dimmers = value; }
        }

        public IList<KissNetColorDimmer> ColorDimmers
        {
            get { return _colorDimmers ?? (_colorDimmers = KissNetColorDimmer.FindDimmers(this.HBRoot, this.HBInterface.EntryName, this.DeviceAddress)); }
            set { _colorDimmers = value; }
        }

        public IList<KissNetTunableWhiteDimmer> TunableWhiteDimmers
        {
            get { return _tunableWhiteDimmers ?? (_tunableWhiteDimmers = KissNetTunableWhiteDimmer.FindDimmers(this.HBRoot, this.HBInterface.EntryName, this.DeviceAddress)); }
            set { _tunableWhiteDimmers = value; }
        }

        public IList<KissNetCctDimmer> CctDimmers
        {
            get { return _cctDimmers ?? (_cctDimmers = KissNetCctDimmer.FindDimmers(this.HBRoot, this.HBInterface.EntryName, this.DeviceAddress)); }
            set { _cctDimmers = value; }
        }

        public IList<KissNetDirector> Directors
        {
            get { return _directors ?? (_directors = KissNetDirector.FindDirectors(this.HBRoot, this.HBInterface.EntryName, this.DeviceAddress)); }
            set { _directors = value; }
        }

        public IList<KissNetShutter> Shutters
        {
            get { return _shutters ?? (_shutters = KissNetShutter.FindShutters(this.HBRoot, this.HBInterface.EntryName, this.DeviceAddress)); }
            set { _shutters = value; }
        }

        public IList<KissNetMeteo> Meteos
        {
            get { return _meteos ?? (_meteos = KissNetMeteo.FindMeteos(this.HBRoot, this.HBInterface.EntryName, this.DeviceAddress)); }
            set { _meteos = value; }
        }

        public IList<KissNetMediaTube> MediaTubes
        {
            get { return _mediaTubes ?? (_mediaTubes = KissNetMediaTube.FindMediaTubes(this.HBRoot, this.HBInterface.EntryName, this.DeviceAddress)); }
            set { _mediaTubes = value; }
        }

        public IList<KissNetSwitch> Switches
        {
            get { return _switches ?? (_switches = KissNetSwitch.FindSwitches(this.HBRoot, this.HBInterface.EntryName, this.DeviceAddress)); }
            set { _switches = value; }
        }
        public IList<KissNetCamera> Cameras
        {
            get { return _cameras ?? (_cameras = KissNetCamera.FindCameras(this.HBRoot, this.HBInterface.EntryName, this.DeviceAddress)); }
            set { _cameras = value; }
        }
        public IList<KissNetDetector> Detectors
        {
            get { return _detectors ?? (_detectors = KissNetDetector.FindDetectors(this.HBRoot, this.HBInterface.EntryName, this.DeviceAddress)); }
            set { _detectors = value; }
        }

        /// <summary>
        /// Builds its own root from the given path instead of using the interface's root, and uses
        /// the two-argument Find overloads, which take no interface entry name. The cached lists
        /// and indexes of this instance are not cleared here.
        /// </summary>
        public void DeleteSensorsAndActors(string houseBaseRootPath, string deviceAddress)
        {
            // A blank or whitespace path, or a root that does not exist, turns the call into a
            // no-op.
            if (!string.IsNullOrWhiteSpace(houseBaseRootPath))
            {
                var hbRoot = new HBRoot(houseBaseRootPath);
                if (hbRoot.Exists())
                {
                    var list = new List<HBDevice>();
                    list.AddRange(KissNetRelais.FindRelaiss(hbRoot, deviceAddress));
                    list.AddRange(KissNetDimmer.FindDimmers(hbRoot, deviceAddress));
                    list.AddRange(KissNetColorDimmer.FindDimmers(hbRoot, deviceAddress));
                    list.AddRange(KissNetTunableWhiteDimmer.FindDimmers(hbRoot, deviceAddress));
                    list.AddRange(KissNetCctDimmer.FindDimmers(hbRoot, deviceAddress));
                    list.AddRange(KissNetShutter.FindShutters(hbRoot, deviceAddress));
                    list.AddRange(KissNetDirector.FindDirectors(hbRoot, deviceAddress));
                    list.AddRange(KissNetMediaTube.FindMediaTubes(hbRoot, deviceAddress));
                    list.AddRange(KissNetMeteo.FindMeteos(hbRoot, deviceAddress));
                    list.AddRange(KissNetSwitch.FindSwitches(hbRoot, deviceAddress));
                    list.AddRange(KissNetCamera.FindCameras(hbRoot, deviceAddress));
                    list.AddRange(KissNetDetector.FindDetectors(hbRoot, deviceAddress));

                    // Devices are deleted in the order collected above. An exception from Delete
                    // ends the loop, and the remaining devices are not deleted.
                    foreach (var hbDevice in list)
                    {
                        hbDevice.Delete();
                    }
                }
            }
        }

        /// <summary>
        /// Returns true, and records the file's current write time, when the file has not been seen
        /// before or its write time is newer than the recorded one. For example, the first call for
        /// a path returns true, and a second call with the file untouched returns false.
        /// </summary>
        private bool HasChangedLastWriteActorsSensors(string filename)
        {
            if (!_listOfLastWriteFileDateTimes.ContainsKey(filename) || File.GetLastWriteTime(filename) > (DateTime)_listOfLastWriteFileDateTimes[filename])
            {
                _listOfLastWriteFileDateTimes[filename] = File.GetLastWriteTime(filename);
                return true;
            }

            return false;
        }
        
        /// <summary>
        /// With forceAll set, every device counts as changed, whatever its timestamps or change
        /// state. The heartbeat check still applies.
        /// </summary>
        public KissNetTelegrams CheckForChanges(bool forceAll = false)
        {
            var telegrams = new KissNetTelegrams();

            telegrams.Add(CheckForChanges(ActorsAndSensors, forceAll));
            return telegrams;
        }

        private KissNetTelegrams CheckForChanges(IEnumerable<IKissNetDevice> kissNetDevices, bool forceAll = false)
        {
            var telegrams = new KissNetTelegrams();

            foreach (var kissNetDevice in kissNetDevices)
            {
                var hasChanges = false;
                if (forceAll)
                {
                    hasChanges = true;
                }
                else if (_isCloud)
                {
                    // In cloud mode the change signal is the write time of LastWrite.txt in the
                    // device's HouseBasePath, tracked per file in _listOfLastWriteFileDateTimes.
                    var filename = Path.Combine(kissNetDevice.HouseBasePath, "LastWrite.txt");
                    if (HasChangedLastWriteActorsSensors(filename))
                    {
                        hasChanges = true;
                    }
                }
                else 
                {
                    // In local mode each device decides for itself, using the shared
                    // _listOfFileChanges table.
                    if (kissNetDevice.HasChanges(false, _listOfFileChanges))
                    {
                        hasChanges = true;
                    }
                }

                // A changed device whose heartbeat check fails produces no telegrams. In cloud
                // mode its timestamp has already been recorded, so that change is not reported
                // again unless the file is written again.
                if (hasChanges)
                {
                    if (CheckHeartBeat(kissNetDevice))
                    {
                        telegrams.Add(kissNetDevice.CheckForChanges(forceAll));
                    }
                }
            }

            return telegrams;
        }


        /// <summary>
        /// Dispatches by runtime type, and the first branch whose type test passes wins. The method
        /// returns false in every case, so results reach the caller only through returnTelegrams
        /// and the WriteToQueueIn flag on the telegram.
        /// </summary>
        public bool ProcessTelegram(KissNetTelegram telegram, KissNetTelegrams returnTelegrams)
        {
            

            if (telegram is KissNetEventRelaisChange)
            {
                ProcessTelegramEvent(telegram, Relaiss, returnTelegrams);
            }
            else if (telegram is KissNetEventDimmerChange)
            {
                // When one telegram goes to several kinds, each ProcessTelegramEvent call sets
                // WriteToQueueIn, and the last call's value remains. For example, a dimmer change
                // matched by a plain dimmer sets false, and if no CCT dimmer then matches, that
                // call sets true.
                ProcessTelegramEvent(telegram, Dimmers, returnTelegrams);
                ProcessTelegramEvent(telegram, CctDimmers, returnTelegrams);
            }
            else if (telegram is KissNetEventColorDimmerChange)
            {
                ProcessTelegramEvent(telegram, ColorDimmers, returnTelegrams);
                ProcessTelegramEvent(telegram, CctDimmers, returnTelegrams);
                ProcessTelegramEvent(telegram, TunableWhiteDimmers, returnTelegrams);
            }
            else if (telegram is KissNetEventTunableWhiteDimmerChange)
            {
                ProcessTelegramEvent(telegram, TunableWhiteDimmers, returnTelegrams);
                ProcessTelegramEvent(telegram, CctDimmers, returnTelegrams);
            }
            else if (telegram is KissNetEventDimmerConfig)
            {
                ProcessTelegramEvent(telegram, Dimmers, returnTelegrams, true);
                ProcessTelegramEvent(telegram, ColorDimmers, returnTelegrams, true);
                ProcessTelegramEvent(telegram, TunableWhiteDimmers, returnTelegrams, true);
                ProcessTelegramEvent(telegram, CctDimmers, returnTelegrams, true);
            }
            else if (telegram is KissNetEventSensorValueChange)
            {
                ProcessTelegramEvent(telegram, Meteos, returnTelegrams);
            }
            else if (telegram is KissNetEventDirectorValueChange)
            {
                ProcessTelegramEvent(telegram, Directors, returnTelegrams);
            }
            else if (telegram is KissNetEventDirectorConfig)
            {
                ProcessTelegramEvent(telegram, Directors, returnTelegrams, true);
            }

            else if (telegram is KissNetEventMediaChange)
            {
                ProcessTelegramEvent(telegram, MediaTubes, returnTelegrams);
            }
            else if (telegram is KissNetEventShutterChange)
            {
                ProcessTelegramEvent(telegram, Shutters, returnTelegrams);
            }
            else if (telegram is KissNetEventShutterConfig)
            {
                ProcessTelegramEvent(telegram, Shutters, returnTelegrams, true);
            }
            else if (telegram is KissNetEventSwitchGesture)
            {
                ProcessTelegramEvent(telegram, Switches, returnTelegrams);
            }
            else if (telegram is KissNetEventSystemConfig)
            {
                var kissNetEventSystemConfig = telegram as KissNetEventSystemConfig;

                // The Config string chooses the device kind and the channel. Channel is
                // overwritten on the telegram before matching, so "RelaisLocal2" reaches only
                // relays on channel 2. Any unlisted string goes to switches on channel 1.
                switch (kissNetEventSystemConfig.Config)
                {
                    case "RelaisLocal":
                    case "RelaisAutoTurnOff":
                    case "RelaisGroupAll":
                        kissNetEventSystemConfig.Channel = 1;
                        ProcessTelegramEvent(kissNetEventSystemConfig, Relaiss, returnTelegrams, true);
                        break;

                    case "RelaisLocal2":
                    case "RelaisAutoTurnOff2":
                    case "RelaisGroupAll2":
                        kissNetEventSystemConfig.Channel = 2;
                        ProcessTelegramEvent(kissNetEventSystemConfig, Relaiss, returnTelegrams, true);
                        break;

                    case "ShutterLocal":
                    case "ShutterGroupAll":
                        kissNetEventSystemConfig.Channel = 1;
                        ProcessTelegramEvent(kissNetEventSystemConfig, Shutters, returnTelegrams, true);
                        break;

                    case "ShutterLocal2":
                    case "ShutterGroupAll2":
                        kissNetEventSystemConfig.Channel = 2;
                        ProcessTelegramEvent(kissNetEventSystemConfig, Shutters, returnTelegrams, true);
                        break;

                    case "DirectorLocal":
                        kissNetEventSystemConfig.Channel = 1;
                        ProcessTelegramEvent(kissNetEventSystemConfig, Directors, returnTelegrams, true);
                        break;

                    case "DimmerLocal":
                    case "DimmerGroupAll":
                    case "DimmerAutoTurnOff":
                        kissNetEventSystemConfig.Channel = 1;
                        ProcessTelegramEvent(kissNetEventSystemConfig, Dimmers, returnTelegrams, true);
                        ProcessTelegramEvent(kissNetEventSystemConfig, ColorDimmers, returnTelegrams, true);
                        ProcessTelegramEvent(kissNetEventSystemConfig, TunableWhiteDimmers, returnTelegrams, true);
                        ProcessTelegramEvent(kissNetEventSystemConfig, CctDimmers, returnTelegrams, true);
                        break;
                    default:
                        kissNetEventSystemConfig.Channel = 1;
                        ProcessTelegramEvent(kissNetEventSystemConfig, Switches, returnTelegrams, true);
                        break;
                }
            }
            else if (telegram is KissNetEventCameraChange)
            {
                ProcessTelegramEvent(telegram, Cameras, returnTelegrams);
            }
            else if (telegram is KissNetEventDetectorChange || telegram is KissNetEventDetectorConfig)
            {
                // Detector config telegrams are passed without isConfig, so a matched detector
                // leaves WriteToQueueIn false, unlike the other config branches.
                ProcessTelegramEvent(telegram, Detectors, returnTelegrams);
            }

            return false;
        }

        /// <summary>
        /// Hands the telegram to the first device whose address equals AddressFrom, compared
        /// case-insensitively under the current culture, and whose channel equals the telegram's
        /// channel. Later devices are not tried. It returns true after a device has taken the
        /// telegram, and false when the matched device fails the heartbeat check or nothing
        /// matches.
        /// </summary>
        private bool ProcessTelegramEvent(KissNetTelegram telegram, IEnumerable<IKissNetDevice> kissNetDevices, KissNetTelegrams returnTelegrams, bool isConfig = false)
        {
            foreach (IKissNetDevice kissNetDevice in kissNetDevices)
            {
                try
                {
                    // The cast to KissNetEventTelegram throws for any other telegram type. The
                    // catch logs it for that device and the loop moves on, so such a telegram ends
                    // with no match.
                    if (
                        string.Equals(telegram.AddressFrom, kissNetDevice.Address, StringComparison.CurrentCultureIgnoreCase) &&
                        ((KissNetEventTelegram)telegram).Channel == kissNetDevice.Channel)
                    {
                        // A config telegram stays queued for further handling even after a device
                        // has processed it. A plain event is marked as consumed.
                        if (isConfig)
                        {
                            telegram.WriteToQueueIn = true;
                        }
                        else
                        {
                            telegram.WriteToQueueIn = false;
                        }

                        if (CheckHeartBeat(kissNetDevice))
                        {
                            returnTelegrams.Add(kissNetDevice.ProcessTelegram(telegram, true));
                        }
                        else
                        {
                            // Returns false while keeping the WriteToQueueIn value set just above;
                            // it does not fall through to the reset at the end.
                            return false;
                        }

                        return true;
                    }
                }
                catch (Exception e)
                {
                    if (_logger != null)
                    {
                        _logger.LogAction(string.Format("Exception in ActorsAndSensors ProcessTelegramEvent() from[{0}]  desc[{1}]: {2} - {3}", kissNetDevice.EntryName, kissNetDevice.Description, e.Message, e.StackTrace));
                    }
                }
            }

            //// telegram bleibt in der Queue für den/die, der sich darum kümmert
            telegram.WriteToQueueIn = true;

            return false;
        }

        /// <summary>
        /// Local mode accepts a device whose heartbeat is less than 15 minutes old, while cloud
        /// mode accepts only a device whose heartbeat is 15 minutes old or older. For example, a
        /// heartbeat 10 minutes ago gives true locally and false in the cloud, and one 20 minutes
        /// ago gives the reverse.
        /// </summary>
        private bool CheckHeartBeat(IKissNetDevice kissNetDevice)
        {
            if (_isCloud)
            {
                if ((DateTime.Now - kissNetDevice.HeartBeat).TotalMinutes >= 15)
                {
                    return true;
                }
            }
            else
            {
                if ((DateTime.Now - kissNetDevice.HeartBeat).TotalMinutes < 15)
                {
                    return true;
                }
            }
            return false;
        }

        /// <summary>
        /// Writes the time to HeartBeat.txt in the folder of each device whose device id, parsed
        /// from DeviceAddress, equals macAddress case-insensitively. Several channels of one device
        /// each get their own write. The file is overwritten in day.month.year form with 24-hour
        /// time.
        /// </summary>
        public void SetHeartBeat(string macAddress, DateTime dt)
        {
            foreach (var actorsAndSensor in ActorsAndSensors)
            {
                if (actorsAndSensor is HBDevice)
                {
                    var device = (HBDevice) actorsAndSensor;
                    var m = KissNetHelper.GetManufacturerAndDeviceInfo(device.DeviceAddress);
                    // A device whose address does not parse into a valid manufacturer and device
                    // info is skipped without any log line.
                    if (m.Valid)
                    {
                        if (string.Equals(m.DeviceId, macAddress, StringComparison.CurrentCultureIgnoreCase))
                        {
                            var filename = Path.Combine(device.HouseBasePath, "HeartBeat.txt");
                            var format = "dd.MM.yyyy HH:mm:ss";
                            var s = dt.ToString(format);
                            // An exception from the file write is not caught here, so it ends the
                            // loop and the remaining devices are not stamped.
                            File.WriteAllText(filename, s, Encoding.Default);
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Batch form of the overload above. The lookup uses the dictionary's own key comparer, so
        /// the id match is case-sensitive unless the caller built the dictionary with another
        /// comparer.
        /// </summary>
        public void SetHeartBeat(Dictionary<string, DateTime> dict)
        {
            foreach (var actorsAndSensor in ActorsAndSensors)
            {
                if (actorsAndSensor is HBDevice)
                {
                    var device = (HBDevice)actorsAndSensor;
                    var m = KissNetHelper.GetManufacturerAndDeviceInfo(device.DeviceAddress);
                    if (m.Valid)
                    {
                        if (dict.ContainsKey(m.DeviceId))
                        {
                            var filename = Path.Combine(device.HouseBasePath, "HeartBeat.txt");
                            var format = "dd.MM.yyyy HH:mm:ss";
                            var s = dict[m.DeviceId].ToString(format);
                            File.WriteAllText(filename, s, Encoding.Default);
                        }
                    }
                }
            }
        }

        public KissNetTelegrams CheckRules()
        {
            var telegrams = new KissNetTelegrams();

            return telegrams;
        }

        /// <summary>
        /// Returns false for an unknown address. A known address alone is enough when no type is
        /// given or the channel is -1. Otherwise a device of that exact type or a subclass must be
        /// on that channel. Passing an interface as deviceType never matches, because neither type
        /// test covers interfaces.
        /// </summary>
        public bool HasDevice(string deviceAddress, int channel, Type deviceType = null)
        {
            // This key lookup uses the dictionary's default comparer, so it is case-sensitive,
            // unlike the address match in ProcessTelegramEvent.
            if (!ActorsAndSensorsByAddress.ContainsKey(deviceAddress))
            {
                return false;
            }
            if (deviceType == null || channel == -1)
            {
                return true;
            }

            // Example: HasDevice("A", 2, typeof(KissNetRelais)) is true only if some relay, or a
            // device derived from the relay type, is stored under "A" with Channel 2.
            foreach (var device in ActorsAndSensorsByAddress[deviceAddress])
            {
                if (device.GetType() == deviceType || device.GetType().IsSubclassOf(deviceType))
                {
                    if (device is IKissNetDevice)
                    {
                        var kissNetDevice = (IKissNetDevice) device;
                        if (kissNetDevice.Channel == channel)
                        {
                            return true;
                        }
                    }
               }
            }

            return false;
        }
    }
}
