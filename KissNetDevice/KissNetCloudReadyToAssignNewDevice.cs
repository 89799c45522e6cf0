/*
 * Builds the ready-to-assign lists for one cloud interface from the device tree it reports, and
 * turns pending gateway pair commands back into telegrams. Two lazily created queues, one for
 * devices and one for gateways, share a folder under the house base root named after the
 * interface's EntryName. CreateDevices walks each device's channel lists recursively and
 * dispatches by device type and channel subtype to the Create helpers. Each helper skips channels
 * the interface already holds as actors or sensors, and otherwise creates or merges a queue entry
 * whose id is built from address, type and channel. CheckForChanges reads and deletes stored pair
 * commands, and the small Logger class at the end forwards log text to a device's event log node.
 */
using System;
using System.Collections.Generic;
using System.IO;
using HouseBaseData;
using HouseBaseData.Controls.CloudGateways;
using HouseBaseData.Controls.ReadyToAssign;
using HouseBaseData.Enum;
using HouseBaseData.Log;
using KissNetData;
using KissNetData.Command;
using KissNetData.Enums;
using KissNetDevice.KissNetActorsAndSensorsElements;
using ReadyToAssignConfig = HouseBaseData.Controls.ReadyToAssign.ReadyToAssignConfig;

namespace KissNetDevice
{
    public class KissNetCloudReadyToAssignNewDevice
    {
        #region Properties

        /// <summary>
        /// Root folder of the house base data. Both queue properties build their folder path from
        /// it when they are first read.
        /// </summary>
        private string _houseBaseRootPath;
        /// <summary>
        /// Supplies EntryName, which is both the queue folder name and the filter used when
        /// deleting. It also supplies DeviceAddress and Type, written into every entry, and the set
        /// of existing actors and sensors used to skip known channels.
        /// </summary>
        private KissNetCloudInterface _interface;
        /// <summary>
        /// Backing field for the lazy HBReadyToAssignQueue property; it stays null until the
        /// property is first read.
        /// </summary>
        private HBReadyToAssignQueue _hbReadyToAssignQueue;
        private HBReadyToAssignGatewaysQueue _hbReadyToAssignGatewaysQueue;
        /// <summary>
        /// Separator inside dimmer addresses; the dimmer helpers show the part after it as the ID.
        /// Example: address "ab--v--12" splits into "ab" and "12", so the subtitle reads "ID: 12".
        /// </summary>
        private readonly string[] _addressDelimiter = { "--v--" };
        /// <summary>
        /// CheckForChanges calls it null-conditionally, but CreateDevices and CreateGateway call it
        /// directly, so a logger must be passed when those are used.
        /// </summary>
        ILog _logger;

        /// <summary>
        /// Only stores its arguments. No queue is created here, so nothing is read or written until
        /// a queue property is first accessed.
        /// </summary>
        public KissNetCloudReadyToAssignNewDevice(string houseBaseRootPath, KissNetCloudInterface interfaceClass, ILog logger)
        {
            _houseBaseRootPath = houseBaseRootPath;
            _interface = interfaceClass;
            _logger = logger;
        }

        public HBReadyToAssignQueue HBReadyToAssignQueue
        {
            get
            {
                // Created on first read and reused afterwards. The path joins root, "Controls",
                // "ReadyToAssign" and EntryName, so root "hb" with EntryName "Cloud" gives
                // hb/Controls/ReadyToAssign/Cloud with the platform separator.
                if (_hbReadyToAssignQueue == null)
                {
                    var path = Path.Combine(_houseBaseRootPath, "Controls", "ReadyToAssign", _interface.EntryName);
                    _hbReadyToAssignQueue = new HBReadyToAssignQueue(path, _houseBaseRootPath, _interface.EntryName);
                }
                return _hbReadyToAssignQueue;
            }
        }

        public HBReadyToAssignGatewaysQueue HBReadyToAssignGatewaysQueue
        {
            get
            {
                // Uses the same folder as the device queue, so the devices and gateways of one
                // interface are kept together. It has its own backing field and is created
                // independently.
                if (_hbReadyToAssignGatewaysQueue == null)
                {
                    var path = Path.Combine(_houseBaseRootPath, "Controls", "ReadyToAssign", _interface.EntryName);
                    _hbReadyToAssignGatewaysQueue = new HBReadyToAssignGatewaysQueue(path, _houseBaseRootPath, _interface.EntryName);
                }
                return _hbReadyToAssignGatewaysQueue;
            }
        }

        #endregion

        /// <summary>
        /// Entry point for a freshly reported device tree. The cleanup runs before CreateDevices so
        /// that merging starts from the cleaned queue. A null list gets only the cleanup, because
        /// CreateDevices returns at once.
        /// </summary>
        public void UpdateReadyToAssign(List<Device> devices)
        {
            //To clear corrupt nodes that could not be deleted before due to allways already existing exceptions
            HBReadyToAssignQueue.DeleteCorruptAndNonExistingDevices();

            CreateDevices(devices);
        }

        /// <summary>
        /// Removes every queued device whose Interface matches this interface's EntryName. Entries
        /// of other interfaces returned by the queue are left in place.
        /// </summary>
        public void DeleteReadyToAssign()
        {
            //To clear corrupt nodes that could not be deleted before due to allways already existing exceptions
            HBReadyToAssignQueue.DeleteCorruptAndNonExistingDevices();

            foreach (var entryDevice in HBReadyToAssignQueue.GetAllNewDevices(true))
            {
                // Both sides are trimmed and compared ignoring case, so an entry with Interface "
                // cloud " matches EntryName "Cloud".
                if (string.Equals(entryDevice.Interface.Trim(), _interface.EntryName.Trim(), StringComparison.InvariantCultureIgnoreCase))
                {
                    try
                    {
                        // A failing delete is swallowed so the loop goes on with the next entry.
                        // That entry remains in the queue for the next cleanup call.
                        entryDevice.Delete();
                    }
                    catch (Exception) { }
                }
            }
        }

        public void DeleteReadyToAssignQueue()
        {
            //To clear corrupt nodes that could not be deleted before due to allways already existing exceptions
            DeleteReadyToAssign();
            // Runs after the entries have been deleted one by one, so the per-entry deletion works
            // on the queue while it still exists.
            HBReadyToAssignQueue.Delete();
        }

        /// <summary>
        /// Polls every gateway in the gateway queue for a stored PairCommand and turns each one
        /// into a config telegram from the cloud address to that gateway's address. The returned
        /// list can be empty but is never null.
        /// </summary>
        public KissNetTelegrams CheckForChanges()
        {
            var returnList = new KissNetTelegrams();

            foreach (var gateway in HBReadyToAssignGatewaysQueue.GetAllGateways())
            {
                try
                {
                    // Gateways without a stored pair command add no telegram and are left
                    // untouched.
                    if (gateway.ExistsText("PairCommand"))
                    {
                        // Start carries no credentials, while SaveConfigAndPair carries the stored
                        // user name and password. Any other value throws before the delete, so the
                        // command stays stored and is logged again on every later poll.
                        switch (gateway.PairCommand.PairCommand)
                        {
                            case ReadyToAssignConfig.Start:
                                // Two enums meet here: the value read from the gateway is the
                                // house base ReadyToAssignConfig, aliased in the usings. The value
                                // written into the telegram is the KissNetData one.
                                returnList.Add(new KissNetCommandReadyToAssignConfig(GlobalParameters.CloudAddress, gateway.Address, KissNetData.Enums.ReadyToAssignConfig.Start, null, null, null));
                                break;
                            case ReadyToAssignConfig.SaveConfigAndPair:
                                returnList.Add(new KissNetCommandReadyToAssignConfig(GlobalParameters.CloudAddress, gateway.Address, KissNetData.Enums.ReadyToAssignConfig.SaveConfigAndPair, gateway.PairCommand.Username, gateway.PairCommand.Password, null));
                                break;
                            default:
                                throw new ArgumentOutOfRangeException();
                        }

                        // Runs only after the telegram was added, so each stored command yields at
                        // most one telegram per poll. If this delete throws, the telegram is still
                        // returned and the command is read again on the next poll.
                        gateway.DeleteText("PairCommand");
                    }
                }
                catch (Exception e)
                {
                    // An exception for one gateway is logged, and the loop continues with the next
                    // gateway.
                    _logger?.LogAction($"Exception in KissNetCloudReadyToAssignNewDevice CheckForChanges(): {e.Message}");
                }
            }

            return returnList;
        }

        /// <summary>
        /// For each device the order is: relays, dimmers, directors, shutters, indicators,
        /// switches, alarms, meteos, then the gateway entry, then child devices. A parent's entries
        /// are therefore queued before its children's. Every channel has its own try, so one
        /// failing channel is logged and the rest still run.
        /// </summary>
        public void CreateDevices(List<Device> devices)
        {
            if(devices == null)
                return;

            foreach (var device in devices)
            {
                // A null channel list is skipped, and an empty list does nothing.
                if (device.Relays != null)
                {
                    foreach (var relay in device.Relays)
                    {
                        try
                        {
                            // Device types are compared ignoring case under the current culture.
                            // Relays of any other device type are passed over without a log line.
                            if (string.Equals(device.DeviceType, "MyStromSwitch", StringComparison.CurrentCultureIgnoreCase))
                                CreateRelay_MyStrom(relay, device.DeviceType);
                        }
                        catch (Exception ex)
                        {
                            _logger.LogAction($"[ERROR] [ReadyToAssignNewDevice] CreateDevices() Relay: {device}  Message: {ex.Message}");
                        }
                    }
                }

                if (device.Dimmers != null)
                {
                    foreach (var dimmer in device.Dimmers)
                    {
                        try
                        {
                            // Only this device type yields dimmer entries. Other device types and
                            // unknown dimmer subtypes are passed over without a log line.
                            if (string.Equals(device.DeviceType, "PhilipsHue", StringComparison.CurrentCultureIgnoreCase))
                            {
                                // "white" maps to the plain dimmer, "color" to the color dimmer,
                                // "tunableWhite" to the tunable white dimmer and "cct" to the cct
                                // dimmer. Each helper uses a different HouseBaseType, so each gets
                                // a different entry id.
                                if (string.Equals(dimmer.DeviceType, "white", StringComparison.CurrentCultureIgnoreCase))
                                    CreateDimmer_PhilipsHue(dimmer, device.DeviceType);
                                else if (string.Equals(dimmer.DeviceType, "color", StringComparison.CurrentCultureIgnoreCase))
                                    CreateColorDimmer_PhilipsHue(dimmer, device.DeviceType);
                                else if (string.Equals(dimmer.DeviceType, "tunableWhite", StringComparison.CurrentCultureIgnoreCase))
                                    CreateTunableWhiteDimmer_PhilipsHue(dimmer, device.DeviceType);
                                else if (string.Equals(dimmer.DeviceType, "cct", StringComparison.CurrentCultureIgnoreCase))
                                    CreateCctDimmer_PhilipsHue(dimmer, device.DeviceType);
                            }
                        }
                        catch (Exception ex)
                        {
                            _logger.LogAction($"[ERROR] [ReadyToAssignNewDevice] CreateDevices() Dimmer: {device}  Message: {ex.Message}");
                        }
                    }
                }

                if (device.Directors != null)
                {
                    foreach (var director in device.Directors)
                    {
                    }
                }

                if (device.Shutters != null)
                {
                    foreach (var shutter in device.Shutters)
                    {
                    }
                }

                if (device.Indicators != null)
                {
                    foreach (var indicator in device.Indicators)
                    {
                        try
                        {
                            // For any device type other than the two named here, each indicator
                            // writes a NotImplemented log line.
                            if (string.Equals(device.DeviceType, "GARMEFEN_BK08", StringComparison.CurrentCultureIgnoreCase) || string.Equals(device.DeviceType, "GARMEFEN_BK04", StringComparison.CurrentCultureIgnoreCase))
                            {
                                if (string.Equals(indicator.DeviceType, "RGB", StringComparison.InvariantCultureIgnoreCase))
                                {
                                }
                            }
                            else
                                _logger.LogAction($"[ERROR] [ReadyToAssignNewDevice] CreateDevices() Indicator: {device}  NotImplemented: {device.DeviceType}");
                        }
                        catch (Exception ex)
                        {
                            _logger.LogAction($"[ERROR] [ReadyToAssignNewDevice] CreateDevices() Indicator: {device}  Message: {ex.Message}");
                        }
                    }
                }

                if (device.Switches != null)
                {
                    foreach (var swt in device.Switches)
                    {
                        try
                        {
                            // For any device type other than the three named here, each switch
                            // writes a NotImplemented log line.
                            if (string.Equals(device.DeviceType, "Switch_750_1405", StringComparison.CurrentCultureIgnoreCase) || string.Equals(device.DeviceType, "GARMEFEN_BK08", StringComparison.CurrentCultureIgnoreCase) || string.Equals(device.DeviceType, "GARMEFEN_BK04", StringComparison.CurrentCultureIgnoreCase))
                            {
                            }
                            else
                                _logger.LogAction($"[ERROR] [ReadyToAssignNewDevice] CreateDevices() Switch: {device}  NotImplemented: {device.DeviceType}");
                        }
                        catch (Exception ex)
                        {
                            _logger.LogAction($"[ERROR] [ReadyToAssignNewDevice] CreateDevices() Switch: {device}  Message: {ex.Message}");
                        }
                    }
                }

                if (device.Alarms != null)
                {
                    foreach (var alarm in device.Alarms)
                    {
                    }
                }

                if (device.Meteos != null)
                {
                    foreach (var meteo in device.Meteos)
                    {
                        try
                        {
                            // Meteo channels are handled for the same device type as relays. Any
                            // other type is logged as NotImplemented, once per meteo channel.
                            if (string.Equals(device.DeviceType, "MyStromSwitch", StringComparison.CurrentCultureIgnoreCase))
                                CreateMeteo_MyStrom(meteo, device.DeviceType);
                            else
                                _logger.LogAction($"[ERROR] [ReadyToAssignNewDevice] CreateDevices() Meteo: {device}  NotImplemented: {device.DeviceType}");
                        }
                        catch (Exception ex)
                        {
                            _logger.LogAction($"[ERROR] [ReadyToAssignNewDevice] CreateDevices() Meteo: {device}  Message: {ex.Message}");
                        }
                    }
                }

                if (device != null)
                {
                    try
                    {
                        // Devices whose pair mode is Unknown get no gateway entry. All other pair
                        // modes are written or merged into the gateway queue.
                        if(device.PairMode != HBReadyToAssignPairMode.Unknown)
                            CreateGateway(device);
                    }
                    catch (Exception ex)
                    {
                        _logger.LogAction($"[ERROR] [ReadyToAssignNewDevice] CreateDevices() Devices: {device}  Message: {ex.Message}");
                    }
                }
                
                // Children go through the same method, each with its own inner error handling.
                // What still escapes, for example from a null entry in the child list, is logged
                // here against the parent device.
                if (device.Devices != null)
                {
                    try
                    {
                        CreateDevices(device.Devices);
                    }
                    catch (Exception ex)
                    {
                        _logger.LogAction($"[ERROR] [ReadyToAssignNewDevice] CreateDevices() Devices: {device}  Message: {ex.Message}");
                    }
                }
            }
        }

        /// <summary>
        /// Logs all five pairing values before writing, then creates the gateway record or merges
        /// them into an existing one. This is done through the gateway queue, not the device queue.
        /// </summary>
        private void CreateGateway(Device device)
        {
            _logger.LogAction($"CreateGateway  Address({device.Address}), DeviceType({device.DeviceType}), PairMode({device.PairMode}), PairStatus({device.PairStatus}), PairError({device.PairError})");

            HBReadyToAssignGatewaysQueue.CreateOrMergeGatewayInQueue(
                device.DeviceType,
                device.Address,
                device.PairMode,
                device.PairStatus,
                device.PairError);
        }

        private void CreateRelay_MyStrom(Relay relay, string deviceType)
        {
            // A channel the interface already holds as a relay, matching address, channel and
            // relay type, is not queued again. Only new channels reach the queue.
            if (_interface.KissNetActorsAndSensors.HasDevice(relay.Address, relay.Channel, typeof(KissNetRelais)))
                return;

            //Show the identify symbol at the right location in the control house
            var info = new DisplayCanIdentifyData
            {
                CanIdentify = true,
                ComChannel = EnumComChannel.ComChannelIndex1,
                Address = relay.Address,
                Command = new KissNetCommandRelaisIdentify(
                                GlobalParameters.CloudAddress,
                                relay.Address,
                                relay.Channel,
                                60u).DataWithoutCr
            };

            // The id combines address, Relay type and channel, so repeated scans merge into one
            // entry. Identify is always enabled, and the identify telegram text is built here and
            // stored with the entry. The subtitle shows the address as MAC.
            HBReadyToAssignQueue.CreateOrMergeNewDeviceInQueue(
                HBReadyToAssignDevice.MakeDeviceId(relay.Address, HouseBaseType.Relay, relay.Channel),
                relay.Address,
                _interface.DeviceAddress,
                new DisplayStringWithResourcesData { Message = "myStrom" },
                new DisplayStringWithResourcesData { Message = $"MAC: {relay.Address}" },
                _interface.Type,
                deviceType,
                ImageType.IMT_Kiss_Relay.ToString(),
                HouseBaseType.Relay,
                "tmi-power",
                relay.Channel,
                info,
                null,
                null,
                new DisplayStringWithResourcesData { Resource = "READY_TO_ASSIGN_MYSTROM_WIFI_SWITCH_RELAYS" },
                false,
                null);
        }

        /// <summary>
        /// The meteo value type chooses icon, image type, unit and the ValueType configuration.
        /// Unlike relays, meteo entries get no identify data.
        /// </summary>
        private void CreateMeteo_MyStrom(Meteo meteo, string deviceType)
        {
            // Channels already held as meteo sensors with the same address and channel are
            // skipped.
            if (_interface.KissNetActorsAndSensors.HasDevice(meteo.Address, meteo.Channel, typeof(KissNetMeteo)))
                return;

            var configuration = new Dictionary<string, string>();
            var canIdentify = false;
            string faIcon = "tmi-chart";
            string imageType = "";

            DisplayStringWithResourcesData deviceName = null;

            // Matching ignores case, so ValueType "TEMP" gives unit °C, ValueType Temp, the
            // thermometer image and the temperature resource name.
            if (string.Equals(meteo.ValueType, "temp", StringComparison.InvariantCultureIgnoreCase))
            {
                faIcon = "tmi-hot";
                imageType = ImageType.IMT_Kiss_Thermometer.ToString();
                configuration.Add("Unit", "°C");
                configuration.Add("ValueType", "Temp");

                deviceName = new DisplayStringWithResourcesData { Resource = "READY_TO_ASSIGN_MYSTROM_WIFI_SWITCH_TEMP" };
            }
            else if (string.Equals(meteo.ValueType, "power", StringComparison.InvariantCultureIgnoreCase))
            {
                faIcon = "tmi-measurements";
                imageType = ImageType.IMT_Kiss_Measurement.ToString();
                configuration.Add("Unit", "W");
                configuration.Add("ValueType", "Power");

                deviceName = new DisplayStringWithResourcesData { Resource = "READY_TO_ASSIGN_MYSTROM_WIFI_SWITCH_POWER" };
            }
            else
            {
                // Any other value type, including null, ends here. It gets an empty unit and
                // ValueType SetPoint, and deviceName stays null.
                faIcon = "tmi-chart";
                imageType = ImageType.IMT_Kiss_SetPoint.ToString();
                configuration.Add("Unit", "");
                configuration.Add("ValueType", "SetPoint");
            }

            // The configuration always holds exactly two keys, Unit and ValueType. The identify
            // flag passed is false.
            HBReadyToAssignQueue.CreateOrMergeNewDeviceInQueue(
                HBReadyToAssignDevice.MakeDeviceId(meteo.Address, HouseBaseType.Meteo, meteo.Channel),
                meteo.Address,
                _interface.DeviceAddress,
                new DisplayStringWithResourcesData { Message = "myStrom" },
                new DisplayStringWithResourcesData { Message = $"MAC: {meteo.Address}" },
                _interface.Type,
                deviceType,
                imageType,
                HouseBaseType.Meteo,
                faIcon,
                meteo.Channel,
                null,
                null,
                null,
                deviceName,
                canIdentify,
                configuration);
        }

        /// <summary>
        /// Queues a plain dimmer channel. Its identify flag comes from the dimmer itself rather
        /// than being fixed to true as for relays.
        /// </summary>
        private void CreateDimmer_PhilipsHue(Dimmer dimmer, string deviceType)
        {
            // Channels already held as dimmers with the same address and channel are skipped.
            if (_interface.KissNetActorsAndSensors.HasDevice(dimmer.Address, dimmer.Channel, typeof(KissNetDimmer)))
                return;

            //Show the identify symbol at the right location in the control house
            var info = new DisplayCanIdentifyData
            {
                CanIdentify = dimmer.CanIdentify,
                ComChannel = EnumComChannel.ComChannelIndex1,
                Address = dimmer.Address,
                Command = new KissNetCommandDimmerIdentify(
                                GlobalParameters.CloudAddress,
                                dimmer.Address,
                                dimmer.Channel,
                                60u).DataWithoutCr
            };

            // The image type appends ProductType to the enum name, so ProductType "X1" gives
            // "IMT_Kiss_HelogenX1". An address without the separator makes the index-1 lookup
            // throw. The per-dimmer catch in CreateDevices then logs it, and no entry is written.
            HBReadyToAssignQueue.CreateOrMergeNewDeviceInQueue(
                HBReadyToAssignDevice.MakeDeviceId(dimmer.Address, HouseBaseType.Dimmer, dimmer.Channel),
                dimmer.Address,
                _interface.DeviceAddress,
                new DisplayStringWithResourcesData { Message = "Philips Hue" },
                new DisplayStringWithResourcesData { Message = $"ID: {dimmer.Address.Split(_addressDelimiter, StringSplitOptions.None)[1]}" },
                _interface.Type,
                deviceType,
                $"{ImageType.IMT_Kiss_Helogen}{dimmer.ProductType}",
                HouseBaseType.Dimmer,
                "tmi-lightblup",
                dimmer.Channel,
                info,
                null,
                null,
                new DisplayStringWithResourcesData { Message = dimmer.Description },
                false,
                null);
        }

        /// <summary>
        /// Dimmer to control color and brightness of one light
        /// </summary>
        private void CreateColorDimmer_PhilipsHue(Dimmer dimmer, string deviceType)
        {
            // Skipped when the channel is already a color dimmer. The check is type-specific, so a
            // channel known as a plain dimmer is not skipped here.
            if (_interface.KissNetActorsAndSensors.HasDevice(dimmer.Address, dimmer.Channel, typeof(KissNetColorDimmer)))
                return;

            //Show the identify symbol at the right location in the control house
            var info = new DisplayCanIdentifyData
            {
                CanIdentify = dimmer.CanIdentify,
                ComChannel = EnumComChannel.ComChannelIndex1,
                Address = dimmer.Address,
                Command = new KissNetCommandColorDimmerIdentify(
                                GlobalParameters.CloudAddress,
                                dimmer.Address,
                                dimmer.Channel,
                                60u).DataWithoutCr
            };

            // Same layout as the plain dimmer, but the id and type use ColorDimmer, so it never
            // merges with a plain dimmer entry on the same channel.
            HBReadyToAssignQueue.CreateOrMergeNewDeviceInQueue(
                HBReadyToAssignDevice.MakeDeviceId(dimmer.Address, HouseBaseType.ColorDimmer, dimmer.Channel),
                dimmer.Address,
                _interface.DeviceAddress,
                new DisplayStringWithResourcesData { Message = "Philips Hue" },
                new DisplayStringWithResourcesData { Message = $"ID: {dimmer.Address.Split(_addressDelimiter, StringSplitOptions.None)[1]}" },
                _interface.Type,
                deviceType,
                $"{ImageType.IMT_Kiss_Helogen}{dimmer.ProductType}",
                HouseBaseType.ColorDimmer,
                "tmi-lightblup",
                dimmer.Channel,
                info,
                null,
                null,
                new DisplayStringWithResourcesData { Message = dimmer.Description },
                false,
                null);
        }

        /// <summary>
        /// Dimmer to control brightness and temperature (from warm to cold white) of one light
        /// </summary>
        private void CreateTunableWhiteDimmer_PhilipsHue(Dimmer dimmer, string deviceType)
        {
            // Skipped when the channel is already known as a tunable white dimmer.
            if (_interface.KissNetActorsAndSensors.HasDevice(dimmer.Address, dimmer.Channel, typeof(KissNetTunableWhiteDimmer)))
                return;

            //Show the identify symbol at the right location in the control house
            var info = new DisplayCanIdentifyData
            {
                CanIdentify = dimmer.CanIdentify,
                ComChannel = EnumComChannel.ComChannelIndex1,
                Address = dimmer.Address,
                Command = new KissNetCommandTunableWhiteDimmerIdentify(
                                GlobalParameters.CloudAddress,
                                dimmer.Address,
                                dimmer.Channel,
                                60u).DataWithoutCr
            };

            // AdditionalInfo must not be null, because enumerating null throws and the caller logs
            // it with no entry written. Keys other than ct_min and ct_max are ignored.
            var configuration = new Dictionary<string, string>();
            foreach (var addInfo in dimmer.AdditionalInfo)
            {
                switch (addInfo.Key)
                {
                    case "ct_min":
                        // Example: an AdditionalInfo pair ct_min=153 becomes configuration
                        // MinTemperature=153, and ct_max=500 becomes MaxTemperature=500. The
                        // values are copied as text.
                        configuration.Add("MinTemperature", addInfo.Value);
                        break;
                    case "ct_max":
                        configuration.Add("MaxTemperature", addInfo.Value);
                        break;
                }
            }

            // Unlike the plain and color dimmers, this entry passes the temperature limits as
            // configuration. The id uses TunableWhiteDimmer.
            HBReadyToAssignQueue.CreateOrMergeNewDeviceInQueue(
                HBReadyToAssignDevice.MakeDeviceId(dimmer.Address, HouseBaseType.TunableWhiteDimmer, dimmer.Channel),
                dimmer.Address,
                _interface.DeviceAddress,
                new DisplayStringWithResourcesData { Message = "Philips Hue" },
                new DisplayStringWithResourcesData { Message = $"ID: {dimmer.Address.Split(_addressDelimiter, StringSplitOptions.None)[1]}" },
                _interface.Type,
                deviceType,
                $"{ImageType.IMT_Kiss_Helogen}{dimmer.ProductType}",
                HouseBaseType.TunableWhiteDimmer,
                "tmi-lightblup",
                dimmer.Channel,
                info,
                null,
                null,
                new DisplayStringWithResourcesData { Message = dimmer.Description },
                false,
                configuration);
        }

        /// <summary>
        /// Dimmer to control color and brightness of one light, with color temperature limits
        /// </summary>
        private void CreateCctDimmer_PhilipsHue(Dimmer dimmer, string deviceType)
        {
            // Skipped when the channel is already known as a cct dimmer.
            if (_interface.KissNetActorsAndSensors.HasDevice(dimmer.Address, dimmer.Channel, typeof(KissNetCctDimmer)))
                return;

            //Show the identify symbol at the right location in the control house
            var info = new DisplayCanIdentifyData
            {
                CanIdentify = dimmer.CanIdentify,
                ComChannel = EnumComChannel.ComChannelIndex1,
                Address = dimmer.Address,
                Command = new KissNetCommandColorDimmerIdentify(
                                GlobalParameters.CloudAddress,
                                dimmer.Address,
                                dimmer.Channel,
                                60u).DataWithoutCr
            };

            // Same mapping as for tunable white: ct_min to MinTemperature and ct_max to
            // MaxTemperature, other keys ignored.
            var configuration = new Dictionary<string, string>();
            foreach (var addInfo in dimmer.AdditionalInfo)
            {
                switch (addInfo.Key)
                {
                    case "ct_min":
                        configuration.Add("MinTemperature", addInfo.Value);
                        break;
                    case "ct_max":
                        configuration.Add("MaxTemperature", addInfo.Value);
                        break;
                }
            }

            // The id and type use CctDimmer, so the entry stays separate from the other dimmer
            // kinds on the same address and channel.
            HBReadyToAssignQueue.CreateOrMergeNewDeviceInQueue(
                HBReadyToAssignDevice.MakeDeviceId(dimmer.Address, HouseBaseType.CctDimmer, dimmer.Channel),
                dimmer.Address,
                _interface.DeviceAddress,
                new DisplayStringWithResourcesData { Message = "Philips Hue" },
                new DisplayStringWithResourcesData { Message = $"ID: {dimmer.Address.Split(_addressDelimiter, StringSplitOptions.None)[1]}" },
                _interface.Type,
                deviceType,
                $"{ImageType.IMT_Kiss_Helogen}{dimmer.ProductType}",
                HouseBaseType.CctDimmer,
                "tmi-lightblup",
                dimmer.Channel,
                info,
                null,
                null,
                new DisplayStringWithResourcesData { Message = dimmer.Description },
                false,
                configuration);
        }
    }

    /// <summary>
    /// Adapter that routes ILog calls into the event log of a single house base device.
    /// </summary>
    internal class Logger : ILog
    {
        private HBDevice _hbDevice;

        /// <summary>
        /// The device is stored, not checked. Each LogAction call reads its EventLogNode, so the
        /// device must be non-null by then.
        /// </summary>
        public Logger(HBDevice hbDevice)
        {
            _hbDevice = hbDevice;
        }

        public void LogAction(string logText)
        {
            // Each call writes one event log line with the text unchanged; nothing is buffered or
            // filtered.
            _hbDevice.EventLogNode.WriteEventLog(logText);
        }
    }
}
