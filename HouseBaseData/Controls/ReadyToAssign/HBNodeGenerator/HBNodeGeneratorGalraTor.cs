/*
 * Turns a queued ready-to-assign device into a HouseBase node. GenerateHBNode picks a builder from
 * the lowercased DeviceType and, for some types, from TypeInHouseBase. Most builders call the
 * base-class generator and then set IsLocalFunctionSupported. Switch builders may also build a
 * linked indicator from a second queued device and then delete it from the queue. The shutter and
 * ws_elsner meteo builders scan every HBMeteo or HBShutter under _hbRoot to link wind sensors to
 * shutters, so the result depends on nodes that already exist. An unknown type returns null, so
 * callers must check the result.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using HouseBaseData.Actors;
using HouseBaseData.LocalFunction;
using HouseBaseData.Sensors;
using HouseBaseData.Enum;
using System.IO;

namespace HouseBaseData.Controls.ReadyToAssign.HBNodeGenerator
{
    /// <summary>
    /// Generates HouseBase nodes based on imported list items.
    /// </summary>
    public class HBNodeGeneratorGalraTor : HBNodeGeneratorBase
    {
        /// <summary>
        /// Initializes a new instance of the <see cref="HBNodeGeneratorGalraTor"/> class.
        /// </summary>
        /// <param name="hbRoot">The HouseBase root for sensor and actor paths.</param>
        public HBNodeGeneratorGalraTor(HBRoot hbRoot) : base(hbRoot)
        {
        }

        /// <summary>
        /// Generate a HouseBase node from type.
        /// </summary>
        /// <param name="readyToAssignDevice">Device that dtermines the HouseBase node that will be generated.</param>
        /// <returns>The generated HouseBase node.</returns>
        public HBNode GenerateHBNode(IHBReadyToAssignDevice readyToAssignDevice)
        {
            // Matching runs on the lowercased DeviceType, so "Relais_750_530" and "relais_750_530"
            // pick the same builder. ToLower uses the current culture, and a null DeviceType
            // throws NullReferenceException before any case is tried.
            switch (readyToAssignDevice.DeviceType.ToLower())
            {
                // relay 750-530
                case "relais_750_530":
                    // Dispatches to the override below, which adds the local-function flag to the
                    // base relay.
                    return GenerateHBNodeForRelay(readyToAssignDevice);

                // WSwand selflearn 750-1405
                case "switch_750_1405":
                    return GenerateHBNodeForSwitch(readyToAssignDevice);

                // GARMEFEN 4x Switch
                case "switch_garmefen":
                    // This label and the garmefen_bk08/bk04 switch branch share one builder, which
                    // may also consume a linked indicator device from the queue.
                    return GenerateHBNodeForSwitchGarmefen(readyToAssignDevice);    

                // shutter 750-1504
                case "shutterintelligent_750_1504":
                    return GenerateHBNodeForShutter(readyToAssignDevice);

                // Several device types share GenerateHBNodeForMeteo; a new meteo type that needs
                // no extra setup can be added as another label here.
                case "meteo_750_463":
                    return GenerateHBNodeForMeteo(readyToAssignDevice);

                case "meteo_garmefen":
                    return GenerateHBNodeForMeteo(readyToAssignDevice);

                // alarm 750-430
                case "alarm_750_430":
                    return GenerateHBNodeForAlarm(readyToAssignDevice);

                // dimmer 750-559
                case "dimmer_750_559":
                    return GenerateHBNodeForDimmer(readyToAssignDevice);

                // director 750-504
                case "director_750_504":
                    return GenerateHBNodeForDirector(readyToAssignDevice);

                // These device types can stand for a switch or a meteo node, so TypeInHouseBase
                // decides the builder rather than DeviceType alone.
                case "garmefen_bk08":
                case "garmefen_bk04":
                    if (readyToAssignDevice.TypeInHouseBase == HouseBaseType.Switch)
                    {
                        return GenerateHBNodeForSwitchGarmefen(readyToAssignDevice);
                    }
                    else if (readyToAssignDevice.TypeInHouseBase == HouseBaseType.Meteo)
                    {
                        return GenerateHBNodeForMeteo(readyToAssignDevice);
                    }
                    else
                    {
                        // Any other TypeInHouseBase for these device types produces no node.
                        return null;
                    }
                // Same split as above, but switches go through the Cello2 builder, which creates
                // HBIconIndicator links instead of HBIndicator ones.
                case "cello2":
                    if (readyToAssignDevice.TypeInHouseBase == HouseBaseType.Switch)
                    {
                        return GenerateHBNodeForSwitchCello2(readyToAssignDevice);
                    }
                    else if (readyToAssignDevice.TypeInHouseBase == HouseBaseType.Meteo)
                    {
                        return GenerateHBNodeForMeteo(readyToAssignDevice);
                    }
                    else
                    {
                        return null;
                    }

                case "mbus_meter":
                  return GenerateHBNodeForMeteo(readyToAssignDevice);

                // For this type the split is meteo or alarm. The meteo builder may also change
                // existing shutters when the device reports wind.
                case "ws_elsner":
                    if (readyToAssignDevice.TypeInHouseBase == HouseBaseType.Meteo)
                    {
                        return GenerateHBNodeForMeteoWsElsner(readyToAssignDevice);
                    }
                    else if (readyToAssignDevice.TypeInHouseBase == HouseBaseType.Alarm)
                    {
                        return GenerateHBNodeForAlarmWsElsner(readyToAssignDevice);
                    }
                    else
                    {
                        return null;
                    }

                // DALI dimmers reuse the same override as dimmer_750_559.
                case "dimmer_dali":
                    return GenerateHBNodeForDimmer(readyToAssignDevice);

                case "colordimmer_rgbwdali":
                    return GenerateHBNodeForColorDimmer(readyToAssignDevice);

                // Both DT8 colour variants share one builder, which does not write the per-channel
                // addresses that the RGBW builder writes.
                case "colordimmer_dt8dali":
                case "colorwithwhitedimmer_dt8dali":
                    return GenerateHBNodeForDt8ColorDimmer(readyToAssignDevice);

                case "tunablewhitedimmer_dt8dali":
                    return GenerateHBNodeForTunableWhiteDimmer(readyToAssignDevice);

                case "cctdimmer_dt8dali":
                    return GenerateHBNodeForCctDimmer(readyToAssignDevice);

                case "meteo_dalimsensor":
                    return GenerateHBNodeForMeteo(readyToAssignDevice);

                // DALI sensor alarms get an AutoResetTime of "0" in addition to the normal alarm
                // entry.
                case "alarm_dalimsensor":
                    return GenerateHBNodeForAlarmDaliSensor(readyToAssignDevice);

                case "meteo_dali2sensor":
                    return GenerateHBNodeForMeteo(readyToAssignDevice);

                case "alarm_dali2sensor":
                    return GenerateHBNodeForAlarmDaliSensor(readyToAssignDevice);

                // Unknown device types return null instead of throwing, so callers must handle a
                // null node.
                default:
                    return null;
            }
        }

        /// <summary>
        /// Uses the base relay as built and only marks it as supporting local functions.
        /// </summary>
        public override HBRelais GenerateHBNodeForRelay(IHBReadyToAssignDevice hbReadyToAssignDevice)
        {
            HBRelais hbRelais = base.GenerateHBNodeForRelay(hbReadyToAssignDevice);
            hbRelais.IsLocalFunctionSupported = true;
            return hbRelais;
        }

        /// <summary>
        /// Generate a <see cref="HBSwitch"/>
        /// </summary>
        /// <param name="hbReadyToAssignDevice"></param>
        /// <returns></returns>
        public override HBSwitch GenerateHBNodeForSwitch(IHBReadyToAssignDevice hbReadyToAssignDevice)
        {
            HBSwitch hBSwitch = base.GenerateHBNodeForSwitch(hbReadyToAssignDevice);
            hBSwitch.IsLocalFunctionSupported = true;
            return hBSwitch;
        }

        /// <summary>
        /// Generate a <see cref="HBSwitch"/>
        /// </summary>
        /// <param name="hbReadyToAssignDevice"></param>
        /// <returns></returns>
        public HBSwitch GenerateHBNodeForSwitchGarmefen(IHBReadyToAssignDevice hbReadyToAssignDevice)
        {
            // The base generator picks the node path. A new HBSwitch is then opened on that same
            // HouseBasePath, so the properties below apply to the generated node's location.
            HBSwitch generatedHBSwitch = base.GenerateHBNodeForSwitch(hbReadyToAssignDevice);
            HBSwitch hBSwitch = new HBSwitch(generatedHBSwitch.HouseBasePath)
            {
                IsLocalFunctionSupported = true,
                PosG = hbReadyToAssignDevice.GetParameter("PosG"),
                PosGx = hbReadyToAssignDevice.GetParameterAsInt("PosGX") ?? 0,
                PosGy = hbReadyToAssignDevice.GetParameterAsInt("PosGY") ?? 0,
            };
            // Generate LinkIndicator to read from HostComm
            if (!string.IsNullOrWhiteSpace(hbReadyToAssignDevice.GetParameter("LinkIndicator")))
            {
                // Locates the queue of the interface the switch came from. For example, root
                // "C:\HB" and Interface "X" give "C:\HB\Controls\ReadyToAssign\X".
                string path = Path.Combine(_hbRoot.HouseBasePath, "Controls", "ReadyToAssign", hbReadyToAssignDevice.Interface);
                HBReadyToAssignQueue readyToAssignQueue = new HBReadyToAssignQueue(path, _hbRoot.HouseBasePath, hbReadyToAssignDevice.Interface);
                // The LinkIndicator parameter is used as the key of the indicator device in that
                // queue.
                HBReadyToAssignDevice readyToAssignDeviceLinkIndicator = readyToAssignQueue.GetNewDeviceInQueue(hbReadyToAssignDevice.GetParameter("LinkIndicator"));
                // If the referenced device is not in the queue, the switch is returned without an
                // indicator.
                if (readyToAssignDeviceLinkIndicator.Exists())
                {
                    HBNode linkIndicator = null;
                    HBIndicator hBIndicator = null;
                    // The indicator's DeviceType is compared case-insensitively with the current
                    // culture, unlike the lowercased switch above.
                    if (string.Equals(readyToAssignDeviceLinkIndicator.DeviceType, "Indicator_Garmefen", StringComparison.CurrentCultureIgnoreCase))
                    {
                        linkIndicator = GenerateHBNodeForIndicator(readyToAssignDeviceLinkIndicator);
                        hBIndicator = new HBIndicator(linkIndicator)
                        {
                            IsMultiRule = false
                        };
                    }
                    else if (string.Equals(readyToAssignDeviceLinkIndicator.DeviceType, "ColorIndicator_Garmefen", StringComparison.CurrentCultureIgnoreCase))
                    {
                        // A colour indicator is multi-rule and is linked both ways: the indicator
                        // stores the switch's EntryName and the switch stores the indicator's.
                        linkIndicator = GenerateHBNodeForColorIndicator(readyToAssignDeviceLinkIndicator);
                        hBIndicator = new HBIndicator(linkIndicator)
                        {
                            IsMultiRule = true,
                            LinkSwitch = hBSwitch.EntryName
                        };
                        hBSwitch.LinkIndicator = hBIndicator.EntryName;
                        // With advanced settings off for this link, the switch's indicator link is
                        // set up here and not left to manual configuration.
                        hBSwitch.LinkIndicatorAdvancedSettingsEnabled = false;

                        // Sets the three colour defaults and a blink time of 2 seconds on the
                        // colour indicator node.
                        var colorIndicator = new HBColorIndicator(linkIndicator)
                        {
                            Color = "0000FF",
                            Color2 = "00FF00",
                            Color3 = "FF0000",
                            BlinkTimeInSec = 2,
                        };
                    }
                    else
                    {
                        // Any other indicator type is built as a plain single-rule indicator with
                        // no link written on either side.
                        linkIndicator = GenerateHBNodeForIndicator(readyToAssignDeviceLinkIndicator);
                        hBIndicator = new HBIndicator(linkIndicator)
                        {
                            IsMultiRule = false
                        };
                    }
                    // Position values come from the indicator's own queue entry, not from the
                    // switch's. A missing value falls back to 0, as for the switch.
                    hBIndicator.PosG = readyToAssignDeviceLinkIndicator.GetParameter("PosG");
                    hBIndicator.PosGx = readyToAssignDeviceLinkIndicator.GetParameterAsInt("PosGX") ?? 0;
                    hBIndicator.PosGy = readyToAssignDeviceLinkIndicator.GetParameterAsInt("PosGY") ?? 0;

                    // Set the device to assigned
                    readyToAssignQueue.Delete(readyToAssignDeviceLinkIndicator);
                }
            }
            // Returned whether or not an indicator was created, so the result does not show if the
            // linked device was consumed.
            return hBSwitch;
        }

        /// <summary>
        /// Generate a <see cref="HBSwitch"/>
        /// </summary>
        /// <param name="hbReadyToAssignDevice"></param>
        /// <returns></returns>
        public HBSwitch GenerateHBNodeForSwitchCello2(IHBReadyToAssignDevice hbReadyToAssignDevice)
        {
            HBSwitch generatedHBSwitch = base.GenerateHBNodeForSwitch(hbReadyToAssignDevice);

            // Built the same way as the GARMEFEN switch, so the position values and the indicator
            // lookup follow the same rules.
            HBSwitch hBSwitch = new HBSwitch(generatedHBSwitch.HouseBasePath)
            {
                IsLocalFunctionSupported = true,
                PosG = hbReadyToAssignDevice.GetParameter("PosG"),
                PosGx = hbReadyToAssignDevice.GetParameterAsInt("PosGX") ?? 0,
                PosGy = hbReadyToAssignDevice.GetParameterAsInt("PosGY") ?? 0,
            };
            // Generate LinkIndicator to read from HostComm
            if (!string.IsNullOrWhiteSpace(hbReadyToAssignDevice.GetParameter("LinkIndicator")))
            {
                string path = Path.Combine(_hbRoot.HouseBasePath, "Controls", "ReadyToAssign", hbReadyToAssignDevice.Interface);
                HBReadyToAssignQueue readyToAssignQueue = new HBReadyToAssignQueue(path, _hbRoot.HouseBasePath, hbReadyToAssignDevice.Interface);
                HBReadyToAssignDevice readyToAssignDeviceLinkIndicator = readyToAssignQueue.GetNewDeviceInQueue(hbReadyToAssignDevice.GetParameter("LinkIndicator"));
                if (readyToAssignDeviceLinkIndicator.Exists())
                {
                    HBNode linkIndicator = null;
                    // Unlike the switch builder above, every indicator here is wrapped as
                    // HBIconIndicator, including the fallback branch.
                    HBIconIndicator hBIndicator = null;
                    // Only an Indicator_Cello2 device is linked both ways to the switch, and it
                    // stays single-rule.
                    if (string.Equals(readyToAssignDeviceLinkIndicator.DeviceType, "Indicator_Cello2", StringComparison.CurrentCultureIgnoreCase))
                    {
                        linkIndicator = GenerateHBNodeForIconIndicator(readyToAssignDeviceLinkIndicator);
                        hBIndicator = new HBIconIndicator(linkIndicator)
                        {
                            IsMultiRule = false,
                            LinkSwitch = hBSwitch.EntryName
                        };
                        hBSwitch.LinkIndicator = hBIndicator.EntryName;
                        hBSwitch.LinkIndicatorAdvancedSettingsEnabled = false;
                    }
                    else
                    {
                        // Other device types are built with the generic indicator generator but
                        // wrapped as an icon indicator, without links.
                        linkIndicator = GenerateHBNodeForIndicator(readyToAssignDeviceLinkIndicator);
                        hBIndicator = new HBIconIndicator(linkIndicator)
                        {
                            IsMultiRule = false
                        };
                    }
                    // Positions come from the indicator's own parameters and default to 0 when
                    // GetParameterAsInt gives null.
                    hBIndicator.PosG = readyToAssignDeviceLinkIndicator.GetParameter("PosG");
                    hBIndicator.PosGx = readyToAssignDeviceLinkIndicator.GetParameterAsInt("PosGX") ?? 0;
                    hBIndicator.PosGy = readyToAssignDeviceLinkIndicator.GetParameterAsInt("PosGY") ?? 0;

                    // Set the device to assigned
                    readyToAssignQueue.Delete(readyToAssignDeviceLinkIndicator);
                }
            }
            // Returned whether or not an indicator was consumed from the queue.
            return hBSwitch;
        }

        /// <summary>
        /// Besides setting the flag, the shutter builder tries to attach an existing wind sensor to
        /// the new shutter.
        /// </summary>
        public override HBShutter GenerateHBNodeForShutter(IHBReadyToAssignDevice hbReadyToAssignDevice)
        {
            HBShutter hBShutter = base.GenerateHBNodeForShutter(hbReadyToAssignDevice);
            hBShutter.IsLocalFunctionSupported = true;
            // Projector screens never get a wind link.
            if (hBShutter.ShutterType == HBShutter.ShutterTypeEnum.ProjectorScreen) return hBShutter;
            // don't change the wind sensor if a wind sensor is already set
            if (!string.IsNullOrWhiteSpace(hBShutter.Weather.WindSpeedMeteoLink)) return hBShutter;

            // Scans all meteo nodes under the root, so the result depends on which meteos exist
            // when the shutter is generated.
            IEnumerable<HBMeteo> hBMeteos = HBMeteo.FindAll(_hbRoot.HouseBasePath);
            foreach (HBMeteo meteo in hBMeteos)
            {
                // Only meteos whose ValueType is exactly "Wind", case-sensitive, qualify.
                if (!string.Equals(meteo.ValueType, "Wind", StringComparison.InvariantCulture)) continue;
                // Skips wind sensors that LocalFunctionHelper does not accept for this shutter and
                // meteo pair.
                if (!LocalFunctionHelper.IsLocalFunctionSupported(hBShutter, meteo)) continue;
                // link the first matching wind sensor
                hBShutter.Weather.WindSpeedMeteoLink = meteo.EntryName;
                // Activation is set only when no value is stored yet, so a stored setting,
                // including a disabled one, is kept.
                if (string.IsNullOrWhiteSpace(hBShutter.Weather.ReadText("WindSpeedActivated")))
                {
                    hBShutter.Weather.WindSpeedActivated = true;
                }
                // Default wind values depend on the shutter type, so this runs after the link is
                // set.
                hBShutter.Weather.SetWindDefaultValues(hBShutter.ShutterType);
                // Only the first match is linked, so the enumeration order of FindAll decides
                // which of several wind sensors wins.
                break;
            }
            return hBShutter;
        }

        /// <summary>
        /// Generates a HBMeteo.
        /// </summary>
        /// <param name="hbReadyToAssignDevice"></param>
        /// <returns></returns>
        public override HBMeteo GenerateHBNodeForMeteo(IHBReadyToAssignDevice hbReadyToAssignDevice)
        {
            // Overrides whatever the base set: HistoryVersion becomes 10, ValueFactor 1 and
            // ValueOffset 0.
            HBMeteo hBMeteo = base.GenerateHBNodeForMeteo(hbReadyToAssignDevice);
            hBMeteo.IsLocalFunctionSupported = true;
            hBMeteo.HistoryVersion = 10;
            hBMeteo.ValueFactor = 1F;
            hBMeteo.ValueOffset = 0F;

            return hBMeteo;
        }

        /// <summary>
        /// Generates a HBAlarm with an alarm entry.
        /// </summary>
        /// <param name="hbReadyToAssignDevice"></param>
        /// <returns></returns>
        public override HBAlarm GenerateHBNodeForAlarm(IHBReadyToAssignDevice hbReadyToAssignDevice)
        {
            HBAlarm hBAlarm = base.GenerateHBNodeForAlarm(hbReadyToAssignDevice);
            hBAlarm.IsLocalFunctionSupported = true;
            // Every alarm built here starts with one Alarm1 entry.
            hBAlarm.CreateAlarmEntry(HBAlarm.AlarmType.Alarm1);

            return hBAlarm;
        }

        /// <summary>
        /// Generates a HBAlarm for DALI sensors.
        /// </summary>
        /// <param name="hbReadyToAssignDevice"></param>
        /// <returns></returns>
        public HBAlarm GenerateHBNodeForAlarmDaliSensor(IHBReadyToAssignDevice hbReadyToAssignDevice)
        {
            HBAlarm hBAlarm = base.GenerateHBNodeForAlarm(hbReadyToAssignDevice);
            hBAlarm.IsLocalFunctionSupported = true;
            hBAlarm.CreateAlarmEntry(HBAlarm.AlarmType.Alarm1);

            // Stored as the text "0" directly on the node rather than through a typed property.
            hBAlarm.WriteText("AutoResetTime", "0");

            return hBAlarm;
        }

        /// <summary>
        /// Generates a HBMeteo and links it as wind sensor to the shutters.
        /// </summary>
        /// <param name="hbReadyToAssignDevice"></param>
        /// <returns></returns>
        public HBMeteo GenerateHBNodeForMeteoWsElsner(IHBReadyToAssignDevice hbReadyToAssignDevice)
        {
            // Starts with the same settings as GenerateHBNodeForMeteo, then works in the reverse
            // direction of the shutter builder.
            HBMeteo hBMeteo = base.GenerateHBNodeForMeteo(hbReadyToAssignDevice);
            hBMeteo.IsLocalFunctionSupported = true;
            hBMeteo.HistoryVersion = 10;
            hBMeteo.ValueFactor = 1F;
            hBMeteo.ValueOffset = 0F;
            // Checks the device's ValueType parameter, case-sensitive, before the node's own
            // ValueType is used anywhere.
            if (string.Equals(hbReadyToAssignDevice.GetParameter("ValueType"), "Wind", StringComparison.InvariantCulture))
            {
                IEnumerable<HBShutter> hBShutters = HBShutter.FindAll(_hbRoot.HouseBasePath);
                // Unlike the shutter builder, there is no break here: this one meteo is linked to
                // every eligible shutter.
                foreach (HBShutter hBShutter in hBShutters)
                {
                    if (hBShutter.ShutterType == HBShutter.ShutterTypeEnum.ProjectorScreen) continue;
                    // don't change the wind sensor if a wind sensor is already set
                    if (!string.IsNullOrWhiteSpace(hBShutter.Weather.WindSpeedMeteoLink)) continue; 
                    if (!LocalFunctionHelper.IsLocalFunctionSupported(hBShutter, hBMeteo)) continue;
                    hBShutter.Weather.WindSpeedMeteoLink = hBMeteo.EntryName;
                    // Activation is written only when nothing is stored, which keeps a setting
                    // that was already chosen.
                    if (string.IsNullOrWhiteSpace(hBShutter.Weather.ReadText("WindSpeedActivated")))
                    {
                        hBShutter.Weather.WindSpeedActivated = true;
                    }
                    hBShutter.Weather.SetWindDefaultValues(hBShutter.ShutterType);
                }
            }

            return hBMeteo;
        }

        /// <summary>
        /// Generates HBAlarms for Contacts, Motion Sensors or Glass-Break detectors that can be connected to an Elsner GW80011.
        /// </summary>
        /// <param name="hbReadyToAssignDevice"></param>
        /// <returns></returns>
        public HBAlarm GenerateHBNodeForAlarmWsElsner(IHBReadyToAssignDevice hbReadyToAssignDevice)
        {
            // Unlike GenerateHBNodeForAlarm, no Alarm1 entry is created here; only the flag is
            // added.
            HBAlarm hBAlarm = base.GenerateHBNodeForAlarm(hbReadyToAssignDevice);
            hBAlarm.IsLocalFunctionSupported = true;
            return hBAlarm;
        }

        /// <summary>
        /// Generates a HBDimmer from dimmer devices.
        /// </summary>
        /// <param name="hbReadyToAssignDevice"></param>
        /// <returns></returns>
        public override HBDimmer GenerateHBNodeForDimmer(IHBReadyToAssignDevice hbReadyToAssignDevice)
        {
            HBDimmer generatedHBDimmer = base.GenerateHBNodeForDimmer(hbReadyToAssignDevice);
            generatedHBDimmer.IsLocalFunctionSupported = true;
            return generatedHBDimmer;
        }

        /// <summary>
        /// Generates a HBDimmer from DALI RGBW device.
        /// </summary>
        /// <param name="hbReadyToAssignDevice"></param>
        /// <returns></returns>
        public override HBDimmer GenerateHBNodeForColorDimmer(IHBReadyToAssignDevice hbReadyToAssignDevice)
        {
            // The base colour dimmer is extended with optional per-channel addresses read from the
            // device parameters.
            HBDimmer generatedHBDimmer = base.GenerateHBNodeForColorDimmer(hbReadyToAssignDevice);

            // Set the color ranges addresses
            ulong? iValue = hbReadyToAssignDevice.GetParameterAsUlong("Address_Red");
            // Each address is written only when its parameter parses to a value, so a missing
            // channel leaves the node untouched. For example, Address_Red 17 is stored as the text
            // "17".
            if (iValue.HasValue)
            {
                generatedHBDimmer.WriteText("Address_Red", iValue.ToString());
            }
            iValue = hbReadyToAssignDevice.GetParameterAsUlong("Address_Green");
            if (iValue.HasValue)
            {
                generatedHBDimmer.WriteText("Address_Green", iValue.ToString());
            }
            iValue = hbReadyToAssignDevice.GetParameterAsUlong("Address_Blue");
            if (iValue.HasValue)
            {
                generatedHBDimmer.WriteText("Address_Blue", iValue.ToString());
            }
            iValue = hbReadyToAssignDevice.GetParameterAsUlong("Address_White");
            if (iValue.HasValue)
            {
                generatedHBDimmer.WriteText("Address_White", iValue.ToString());
            }

            // The flag is set after the addresses, and the same node is returned.
            generatedHBDimmer.IsLocalFunctionSupported = true;
            return generatedHBDimmer;
        }

        /// <summary>
        /// Generates a HBColorDimmer.
        /// </summary>
        /// <param name="hbReadyToAssignDevice"></param>
        /// <returns></returns>
        public HBDimmer GenerateHBNodeForDt8ColorDimmer(IHBReadyToAssignDevice hbReadyToAssignDevice)
        {
            // The DT8 colour types reuse the base colour dimmer but skip the four address writes
            // done for RGBW.
            HBDimmer generatedHBDimmer = base.GenerateHBNodeForColorDimmer(hbReadyToAssignDevice);
            generatedHBDimmer.IsLocalFunctionSupported = true;
            return generatedHBDimmer;
        }

        /// <summary>
        /// Generates a HBTunableWhiteDimmer.
        /// </summary>
        /// <param name="hbReadyToAssignDevice"></param>
        /// <returns></returns>
        public override HBDimmer GenerateHBNodeForTunableWhiteDimmer(IHBReadyToAssignDevice hbReadyToAssignDevice)
        {
            // Keeps the base tunable-white node and only adds the local-function flag.
            HBDimmer generatedHBDimmer = base.GenerateHBNodeForTunableWhiteDimmer(hbReadyToAssignDevice);
            generatedHBDimmer.IsLocalFunctionSupported = true;

            return generatedHBDimmer;
        }

        /// <summary>
        /// Generates a HBCctDimmer.
        /// </summary>
        /// <param name="hbReadyToAssignDevice"></param>
        /// <returns></returns>
        public override HBDimmer GenerateHBNodeForCctDimmer(IHBReadyToAssignDevice hbReadyToAssignDevice)
        {
            // Same pattern for CCT dimmers: base node plus the flag.
            HBDimmer generatedHBDimmer = base.GenerateHBNodeForCctDimmer(hbReadyToAssignDevice);
            generatedHBDimmer.IsLocalFunctionSupported = true;

            return generatedHBDimmer;
        }

        /// <summary>
        /// Generates a Director node.
        /// </summary>
        /// <returns></returns>
        public override HBDirector GenerateHBNodeForDirector(IHBReadyToAssignDevice hbReadyToAssignDevice)
        {
            // The director node is the base result with local-function support enabled.
            HBDirector generatedHBDirector = base.GenerateHBNodeForDirector(hbReadyToAssignDevice);
            generatedHBDirector.IsLocalFunctionSupported = true;
            return generatedHBDirector;
        }
    }
}
