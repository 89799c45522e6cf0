/*
 * Merges DALI project data, read by DaliXMLFile from hbInterface.HBDocsAndTools, into an existing
 * gateway configuration and returns the same object after changing it in place. Each DALI module
 * is paired by position with the gateway devices of type "753_647": the first module goes to the
 * first such device, the second to the second, and so on. Into the paired device it then adds, in
 * order, group dimmers, RGB/RGBW colour dimmers, single control-gear dimmers, and sensor alarms
 * and meteos. A per-module list of short addresses and device names is filled by the group and
 * colour steps and checked by the single-dimmer steps, so their order matters. Gear already
 * covered by a group or colour section is not added again as its own dimmer.
 */
using HouseBaseData;
using HouseBaseData.Actors;
using HouseBaseData.Controls.CloudGateways;
using HouseBaseData.Controls.ReadyToAssign;
using HouseBaseData.Log;
using Newtonsoft.Json;
using System;
using System.Collections.Generic;
using System.Linq;
using GarsaVex.DataStructure;
using GarsaVex.DataStructure.Tcp;

namespace GarsaVex.Helper
{
    public class DaliFileToGatewayConfigData
    {
        public static GatewayConfigData MergeDaliFileToGatewayConfigData(GatewayConfigData gatewayConfigData, GalraTorInterface hbInterface, ILog logger)
        {
            DaliXMLFile daliFile = new DaliXMLFile();
            // If the XML files cannot be read, the configuration is returned unchanged.
            if (!daliFile.readXMLFiles(hbInterface.HBDocsAndTools, true))
                return gatewayConfigData;

            // A missing solution or module list also leaves the configuration untouched.
            if (daliFile.Solution == null || daliFile.Modules == null)
                return gatewayConfigData;

            // Zero-based index of the current module, used to pick the matching "753_647" gateway
            // device by position.
            Int32 daliModul = 0;
            foreach (var module in daliFile.Modules)
            {
                Device deviceToAdd = null;
                var daliCounter = 0;
                foreach (var gwDevice in gatewayConfigData.Devices)
                {
                    if (gwDevice.DeviceType == "753_647")
                    {
                        if (daliCounter == daliModul)
                        {
                            deviceToAdd = gwDevice;
                            daliCounter++;
                            break;
                        }
                        daliCounter++;
                    }
                }
                // Advances even when no device matched, so module N always pairs with the N-th
                // "753_647" device. A module with no partner is skipped instead of shifting onto
                // the next one.
                daliModul++;

                // No gateway device for this module, so its DALI data is dropped.
                if (deviceToAdd == null || string.IsNullOrWhiteSpace(deviceToAdd.DeviceType))
                    continue;

                // Shared by all the Add helpers for this module. Group member names and
                // colour-channel short addresses are recorded here, and the single-dimmer helpers
                // skip any gear whose address or name is in the list.
                var existingDaliShortAddress = new List<string>();

                // The lists are created if missing so that the helpers' Add calls never run on
                // null.
                if (deviceToAdd.Dimmers == null)
                    deviceToAdd.Dimmers = new List<Dimmer>();
                if (deviceToAdd.Alarms == null)
                    deviceToAdd.Alarms = new List<Alarm>();
                if (deviceToAdd.Meteos == null)
                    deviceToAdd.Meteos = new List<Meteo>();

                // Groups are handled first so that their member names are in
                // existingDaliShortAddress before control gears are checked.
                foreach (var group in module.Groups.Group)
                {
                    // A group with no member devices produces no dimmer.
                    if (group.DeviceNames.String.Count <= 0)
                        continue;

                    // Each group has its own try, so one bad entry is logged and skipped while the
                    // rest of the module still merges.
                    try
                    {
                        AddDaliDimmerWithGroupAddress(module, group, daliCounter, ref existingDaliShortAddress, ref deviceToAdd);
                    }
                    catch (Exception e)
                    {
                        logger.LogAction("[MergeDaliFileToGatewayConfigData] add group Exception: " + e.Message);
                    }
                }

                // Starting virtual number for colour dimmers in this module. It is passed by ref,
                // so each later section resumes the search from the last number chosen.
                Int32 virtualAdr = 1;
                if (module.Lines != null)
                {
                    foreach (var section in module.Lines.LineList.SelectMany(line => line.Sections.Section))
                    {
                        try
                        {
                            // "RGBW" must be tested before "RGB", because every RGBW name also
                            // contains "RGB" and would otherwise become a plain RGB dimmer without
                            // a white channel.
                            if (section.Name.ToUpper().Contains("RGBW"))
                                AddDaliColorDimmerWithShortAdress(module, section, daliCounter, ref virtualAdr, hbInterface, ref existingDaliShortAddress, ref deviceToAdd, true);
                            else if (section.Name.ToUpper().Contains("RGB"))
                                AddDaliColorDimmerWithShortAdress(module, section, daliCounter, ref virtualAdr, hbInterface, ref existingDaliShortAddress, ref deviceToAdd);
                        }
                        catch (Exception e)
                        {
                            logger.LogAction("[MergeDaliFileToGatewayConfigData] add ColorDimmer Exception: " + e.Message);
                        }
                    }
                }


                // Control gears come after groups and colour sections, so gear already claimed by
                // either is skipped inside the Add helpers.
                foreach (var controlGear in module.Devices.ControlGear)
                {
                    try
                    {
                        int deviceType;
                        // A gear whose device type is not a number is ignored.
                        if (!Int32.TryParse(controlGear.DeviceType, out deviceType))
                            continue;

                        // Device types up to 6 become standard short-address dimmers. Type 8 gets
                        // colour handling, and 255 is resolved through its sub-types. Types 7 and
                        // 9 to 254 match no branch and add nothing.
                        if (deviceType <= 6)
                        {
                            AddDaliDimmerWithShortAddress(module, controlGear, daliCounter, ref existingDaliShortAddress, ref deviceToAdd);
                        }
                        else if (deviceType == 8)
                        {
                            AddDaliDimmerWithShortAddressDT8(module, controlGear, daliCounter, ref existingDaliShortAddress, ref deviceToAdd);
                        }
                        else if (deviceType == 255)
                        {
                            // Sub-type "8" is checked before "6", so gear listing both is treated
                            // as DT8.
                            if (controlGear.DeviceTypes.SubDeviceType.Contains("8"))
                            {
                                AddDaliDimmerWithShortAddressDT8(module, controlGear, daliCounter, ref existingDaliShortAddress, ref deviceToAdd);
                            }
                            else if (controlGear.DeviceTypes.SubDeviceType.Contains("6"))
                            {
                                AddDaliDimmerWithShortAddress(module, controlGear, daliCounter, ref existingDaliShortAddress, ref deviceToAdd);
                            }
                            else
                            {
                                // For unknown sub-types, the list is joined with ";" so that all
                                // of them appear in one log line.
                                String subSubTypes = "";
                                foreach(string subType in controlGear.DeviceTypes.SubDeviceType)
                                {
                                    subSubTypes = subSubTypes + subType + ";";
                                }
                                logger.LogAction("[MergeDaliFileToGatewayConfigData] add Dimmer with DeviceType == 255 --> unknown SubDeviceTypes: " + subSubTypes);
                            }
                        }
                         
                    }
                    catch (Exception e)
                    {
                        logger.LogAction("[MergeDaliFileToGatewayConfigData] add Dimmer Exception: " + e.Message);
                    }
                }

                // Sensor children of multi-control devices become alarms (motion) and meteos
                // (brightness) on the same gateway device.
                foreach (var tridonicMultiControl in module.Devices.TridonicMultiControl)
                {
                    try
                    {
                        AddDaliTridonicMultiControl(module, tridonicMultiControl, daliCounter, ref deviceToAdd);
                    }
                    catch (Exception e)
                    {
                        logger.LogAction("[MergeDaliFileToGatewayConfigData] add tridonic sensor Exception: " + e.Message);
                    }
                }

                foreach (var deviceMultiControl in module.Devices.ControlDeviceMultiControl)
                {
                    try
                    {
                        AddDaliDeviceMultiControl(module, deviceMultiControl, daliCounter, ref deviceToAdd);
                    }
                    catch (Exception e)
                    {
                        logger.LogAction("[MergeDaliFileToGatewayConfigData] add tridonic sensor Exception: " + e.Message);
                    }
                }  
            }
            // The returned object is the same instance that was passed in, now with the merged
            // entries.
            return gatewayConfigData;
        }

        /// <summary>
        /// Builds sensor entries from the children of one multi-control device. A child can yield
        /// both an alarm and a meteo, because the two checks are independent ifs.
        /// </summary>
        private static void AddDaliTridonicMultiControl(DaliXMLFileModule.Project module, DaliXMLFileModule.TridonicMultiControl tridonicMultiControl, int daliLine, ref Device deviceToAdd)
        {
            foreach (var device in tridonicMultiControl.Children.ControlTridonic)
            {
                // A DeviceType containing "4" maps here to a motion alarm. In
                // AddDaliDeviceMultiControl, "4" means brightness instead.
                if(device.DeviceType.Contains("4"))
                {
                    // One-character addresses are zero-padded, so "5" becomes "05", while "12"
                    // stays as it is. This matches the two-digit line field.
                    var address = device.Address.Length < 2 ? "0" + device.Address : device.Address;
                    // Address text is built as card prefix, IO-type prefix, two-digit line and
                    // padded address, joined by dots. It is then parsed and converted before being
                    // stored.
                    var gatewayAddress = CardsHelper.ConvertETypKarteToPrefixLetter(ETypKarte.Dali647Karte) + "." +
                                        DaliHelper.ConvertETypDaliIoToPrefixLetter(ETypDaliIO.MSensorMovementAddress) + "." +
                                        daliLine.ToString("00") + "." + address;

                    var additionalInfo = new Dictionary<string, string>();
                    additionalInfo.Add("Dali_Line_Name", string.Equals(module.Lines.Line.Name, "New Line", StringComparison.CurrentCultureIgnoreCase) ? $"{daliLine}" : module.Lines.Line.Name );

                    deviceToAdd.Alarms.Add(new Alarm
                    {
                        Description = tridonicMultiControl.Name,
                        Address = new GalraTorAddress().Parse(gatewayAddress).GetOblerioAddress().ToString(),
                        Channel = 1,
                        ProductType = "DALI_TRIDONIC_TYP2",
                        AdditionalInfo = additionalInfo
                    });
                }
                // "3" maps to a brightness reading, stored as a meteo in lux.
                if (device.DeviceType.Contains("3"))
                {
                    var address = device.Address.Length < 2 ? "0" + device.Address : device.Address;
                    var gatewayAddress = CardsHelper.ConvertETypKarteToPrefixLetter(ETypKarte.Dali647Karte) + "." +
                                        DaliHelper.ConvertETypDaliIoToPrefixLetter(ETypDaliIO.MSensorBrightnessAddress) + "." +
                                        daliLine.ToString("00") + "." + address;
                    var additionalInfo = new Dictionary<string, string>();
                    additionalInfo.Add("Dali_Line_Name", string.Equals(module.Lines.Line.Name, "New Line", StringComparison.CurrentCultureIgnoreCase) ? $"{daliLine}" : module.Lines.Line.Name );

                    deviceToAdd.Meteos.Add(new Meteo
                    {
                        Description = tridonicMultiControl.Name,
                        Address = new GalraTorAddress().Parse(gatewayAddress).GetOblerioAddress().ToString(),
                        Channel = 1,
                        ProductType = "DALI_TRIDONIC_TYP2",
                        Unit = "lux",
                        ValueType = "Luminosity",
                        AdditionalInfo = additionalInfo
                    });
                }
            }
        }

        /// <summary>
        /// Same as the Tridonic variant, but here "3" means motion and "4" means brightness. The
        /// address comes from the parent multi-control device, not from each child.
        /// </summary>
        private static void AddDaliDeviceMultiControl(DaliXMLFileModule.Project module, DaliXMLFileModule.ControlDeviceMultiControl deviceMultiControl, int daliLine, ref Device deviceToAdd)
        {
            foreach (var device in deviceMultiControl.Children.ControlDeviceChildControl)
            {
                if (device.DeviceType.Contains("3")) 
                {
                    // The parent's address is used, so every child of one device shares the same
                    // address number.
                    var address = deviceMultiControl.Address.Length < 2 ? "0" + deviceMultiControl.Address : deviceMultiControl.Address;
                    var gatewayAddress = CardsHelper.ConvertETypKarteToPrefixLetter(ETypKarte.Dali647Karte) + "." +
                                        DaliHelper.ConvertETypDaliIoToPrefixLetter(ETypDaliIO.StandardSensorMovementAddress) + "." +
                                        daliLine.ToString("00") + "." + address;

                    var additionalInfo = new Dictionary<string, string>();
                    additionalInfo.Add("Dali_Line_Name", string.Equals(module.Lines.Line.Name, "New Line", StringComparison.CurrentCultureIgnoreCase) ? $"{daliLine}" : module.Lines.Line.Name );

                    deviceToAdd.Alarms.Add(new Alarm
                    {
                        Description = deviceMultiControl.Name,
                        Address = new GalraTorAddress().Parse(gatewayAddress).GetOblerioAddress().ToString(),
                        Channel = 1,
                        ProductType = "DALI2_SENSOR",
                        AdditionalInfo = additionalInfo
                    });
                }
                if (device.DeviceType.Contains("4"))
                {
                    var address = deviceMultiControl.Address.Length < 2 ? "0" + deviceMultiControl.Address : deviceMultiControl.Address;
                    var gatewayAddress = CardsHelper.ConvertETypKarteToPrefixLetter(ETypKarte.Dali647Karte) + "." +
                                        DaliHelper.ConvertETypDaliIoToPrefixLetter(ETypDaliIO.StandardSensorBrightnessAddress) + "." +
                                        daliLine.ToString("00") + "." + address;
                    var additionalInfo = new Dictionary<string, string>();
                    additionalInfo.Add("Dali_Line_Name", string.Equals(module.Lines.Line.Name, "New Line", StringComparison.CurrentCultureIgnoreCase) ? $"{daliLine}" : module.Lines.Line.Name );

                    deviceToAdd.Meteos.Add(new Meteo
                    {
                        Description = deviceMultiControl.Name,
                        Address = new GalraTorAddress().Parse(gatewayAddress).GetOblerioAddress().ToString(),
                        Channel = 1,
                        ProductType = "DALI2_SENSOR",
                        Unit = "lux",
                        ValueType = "Luminosity",
                        AdditionalInfo = additionalInfo
                    });
                }
            }
        }

        /// <summary>
        /// Adds one standard DALI dimmer addressed by the gear's short address.
        /// </summary>
        private static void AddDaliDimmerWithShortAddress(DaliXMLFileModule.Project module, DaliXMLFileModule.ControlGear controlGear, int daliLine, ref List<string> existingDaliShortAddress, ref Device deviceToAdd)
        {
            // Skipped if a colour section claimed this address or a group listed this name, so the
            // same light is not configured twice.
            if (existingDaliShortAddress.Contains(controlGear.Address) || existingDaliShortAddress.Contains(controlGear.Name))
                return;

            // An address such as "7" is padded to "07" for the address string, while Channel below
            // uses the unpadded number 7.
            var address = controlGear.Address.Length < 2 ? "0" + controlGear.Address : controlGear.Address;
            var gatewayAddress = CardsHelper.ConvertETypKarteToPrefixLetter(ETypKarte.Dali647Karte) + "." +
                                DaliHelper.ConvertETypDaliIoToPrefixLetter(ETypDaliIO.LightShortAddress) + "." +
                                daliLine.ToString("00") + "." + address;
            var additionalInfo = new Dictionary<string, string>();

            // Only MinLevel and MaxLevel are copied. A second entry for either would make
            // Dictionary.Add throw, and the caller logs that and skips the gear.
            foreach (var parameter in controlGear.Parameters.ParameterValue)
            {
                if (String.Equals(parameter.DefinitionPath, "0.MinLevel"))
                {
                    additionalInfo.Add("MinLevel", parameter.Value);
                }
                else if (String.Equals(parameter.DefinitionPath, "0.MaxLevel"))
                {
                    additionalInfo.Add("MaxLevel", parameter.Value);
                }
            }

            additionalInfo.Add("Dali_Line_Name", string.Equals(module.Lines.Line.Name, "New Line", StringComparison.CurrentCultureIgnoreCase) ? $"{daliLine}" : module.Lines.Line.Name );

            deviceToAdd.Dimmers.Add(
                new Dimmer
                {
                    Description = controlGear.Name,
                    Address = new GalraTorAddress().Parse(gatewayAddress).GetOblerioAddress().ToString(),
                    Channel = Convert.ToInt32(controlGear.Address),
                    CanIdentify = true,
                    DeviceType = "DALI_LS",
                    AdditionalInfo = additionalInfo
                }
            );
        }

        /// <summary>
        /// Adds a DT8 colour-capable dimmer. Its DeviceType is worked out from the gear's
        /// parameters in the order they appear.
        /// </summary>
        private static void AddDaliDimmerWithShortAddressDT8(DaliXMLFileModule.Project module, DaliXMLFileModule.ControlGear controlGear, int daliLine, ref List<string> existingDaliShortAddress, ref Device deviceToAdd)
        {
            // Uses the same duplicate check as the standard dimmer path.
            if (existingDaliShortAddress.Contains(controlGear.Address) || existingDaliShortAddress.Contains(controlGear.Name))
                return;

            var address = controlGear.Address.Length < 2 ? "0" + controlGear.Address : controlGear.Address;
            var gatewayAddress = CardsHelper.ConvertETypKarteToPrefixLetter(ETypKarte.Dali647Karte) + "." +
                                 DaliHelper.ConvertETypDaliIoToPrefixLetter(ETypDaliIO.LightShortAddress) + "." + 
                                 daliLine.ToString("00") + "." + address;

            // DeviceType is left unset here and filled in by the parameter loop below. The null
            // check after the loop relies on that.
            var controlGearAsDali2 = new Dimmer
                {
                    Description = controlGear.Name,
                    Address = new GalraTorAddress().Parse(gatewayAddress).GetOblerioAddress().ToString(),
                    Channel = Convert.ToInt32(controlGear.Address),
                    CanIdentify = true
                }; 

            var additionalInfo = new Dictionary<string, string>();
            foreach (var parameter in controlGear.Parameters.ParameterValue)
            {
                // Colour-temperature capability gives CT. If an RGB or RGBW channel count was
                // already seen, it gives CCT instead.
                if (String.Equals(parameter.DefinitionPath, "8.Dt8TcCapable") && parameter.Value == "1")
                {
                    if (controlGearAsDali2.DeviceType == "DALI_DT8_RGB" || controlGearAsDali2.DeviceType == "DALI_DT8_RGBW")
                    {
                        controlGearAsDali2.DeviceType = "DALI_DT8_CCT";
                    }
                    else
                    {
                        controlGearAsDali2.DeviceType = "DALI_DT8_CT";
                    }
                }
                else if (String.Equals(parameter.DefinitionPath, "8.Dt8RgbwafChannels") && parameter.Value == "3")
                {
                    if (controlGearAsDali2.DeviceType == "DALI_DT8_CT")
                    {
                        controlGearAsDali2.DeviceType = "DALI_DT8_CCT";
                    }
                    else
                    {
                        controlGearAsDali2.DeviceType = "DALI_DT8_RGB";
                    }
                }
                else if (String.Equals(parameter.DefinitionPath, "8.Dt8RgbwafChannels") && (parameter.Value == "4" || parameter.Value == "5" || parameter.Value == "6"))
                {
                    if (controlGearAsDali2.DeviceType == "DALI_DT8_CT")
                    {
                        controlGearAsDali2.DeviceType = "DALI_DT8_CCT";
                    }
                    else
                    {
                        controlGearAsDali2.DeviceType = "DALI_DT8_RGBW";
                    }
                }
                else if (String.Equals(parameter.DefinitionPath, "0.MinLevel"))
                {
                    additionalInfo.Add("MinLevel", parameter.Value);
                }
                else if (String.Equals(parameter.DefinitionPath, "0.MaxLevel"))
                {
                    additionalInfo.Add("MaxLevel", parameter.Value);
                }
                else if (String.Equals(parameter.DefinitionPath, "8.Dt8TcCoolest"))
                {
                    // The value has its "COLOUR:" prefix removed and is parsed as mireds, then
                    // converted to Kelvin. The coolest limit is stored as ct_max. A value that
                    // does not parse makes Int32.Parse throw, and the whole gear is then skipped
                    // by the caller's catch.
                    additionalInfo.Add("ct_max", altaVio.Graphics.ColorCalculations.MiredToKelvin(Int32.Parse(parameter.Value.Replace("COLOUR:", ""))).ToString());
                }
                else if (String.Equals(parameter.DefinitionPath, "8.Dt8TcWarmest"))
                {
                    // The warmest limit is stored as ct_min.
                    additionalInfo.Add("ct_min", altaVio.Graphics.ColorCalculations.MiredToKelvin(Int32.Parse(parameter.Value.Replace("COLOUR:", ""))).ToString());
                }
            }
            // If no parameter set a type, the dimmer defaults to CCT.
            if (controlGearAsDali2.DeviceType == null)
                controlGearAsDali2.DeviceType = "DALI_DT8_CCT";

            additionalInfo.Add("Dali_Line_Name", string.Equals(module.Lines.Line.Name, "New Line", StringComparison.CurrentCultureIgnoreCase) ? $"{daliLine}" : module.Lines.Line.Name );
            controlGearAsDali2.AdditionalInfo = additionalInfo;

            deviceToAdd.Dimmers.Add(
                    controlGearAsDali2
                );
        }

        /// <summary>
        /// Builds one colour dimmer from a section. Each colour is a bitmask of short addresses,
        /// and the dimmer gets a free or reusable virtual address on the RGB address range.
        /// </summary>
        private static void AddDaliColorDimmerWithShortAdress(DaliXMLFileModule.Project module, DaliXMLFileModule.Section section, int daliLine, ref Int32 virtualAdr, GalraTorInterface hbInterface, ref List<string> existingDaliShortAddress, ref Device deviceToAdd, Boolean withWhite = false)
        {
            UInt64 addrRed = 0;
            UInt64 addrGreen = 0;
            UInt64 addrBlue = 0;
            UInt64 addrWhite = 0;
            // Each device name is sorted by colour words in German, English and French, checked in
            // the order red, green, blue, white. A name matching more than one colour counts only
            // for the first.
            foreach (var deviceName in section.DeviceNames.String)
            {
                if (deviceName.ToUpper().Contains("ROT") || deviceName.ToUpper().Contains("RED") || deviceName.ToUpper().Contains("ROUGE"))
                {
                    foreach (var controlGear in module.Devices.ControlGear)
                    {
                        if (deviceName.Equals(controlGear.Name))
                        {
                            // Sets the bit for the gear's short address. Address 3 sets bit 3
                            // (value 8), and addresses 0 and 5 together give 33. It also records
                            // the address so the single-dimmer pass skips this gear.
                            addrRed |= ((UInt64)1 << Convert.ToUInt16(controlGear.Address));
                            existingDaliShortAddress.Add(controlGear.Address);
                        }
                    }
                }
                else if (deviceName.ToUpper().Contains("GRÜN") || deviceName.ToUpper().Contains("GRUEN") || deviceName.ToUpper().Contains("GREEN") || deviceName.ToUpper().Contains("VERT"))
                {
                    foreach (var controlGear in module.Devices.ControlGear)
                    {
                        if (deviceName.Equals(controlGear.Name))
                        {
                            addrGreen |= ((UInt64)1 << Convert.ToUInt16(controlGear.Address));
                            existingDaliShortAddress.Add(controlGear.Address);
                        }
                    }
                }
                else if (deviceName.ToUpper().Contains("BLAU") || deviceName.ToUpper().Contains("BLUE") || deviceName.ToUpper().Contains("BLEU"))
                {
                    foreach (var controlGear in module.Devices.ControlGear)
                    {
                        if (deviceName.Equals(controlGear.Name))
                        {
                            addrBlue |= ((UInt64)1 << Convert.ToUInt16(controlGear.Address));
                            existingDaliShortAddress.Add(controlGear.Address);
                        }
                    }
                }
                else if (withWhite && (deviceName.ToUpper().Contains("WEISS") || deviceName.ToUpper().Contains("WHITE") || deviceName.ToUpper().Contains("BLANC")))
                {
                    foreach (var controlGear in module.Devices.ControlGear)
                    {
                        if (deviceName.Equals(controlGear.Name))
                        {
                            addrWhite |= ((UInt64)1 << Convert.ToUInt16(controlGear.Address));
                            existingDaliShortAddress.Add(controlGear.Address);
                        }
                    }
                }
            }

            // Prefix shared by all virtual addresses tried below. Only the last two-digit part
            // changes.
            var daliPrefix = CardsHelper.ConvertETypKarteToPrefixLetter(ETypKarte.Dali647Karte) + "." +
                               DaliHelper.ConvertETypDaliIoToPrefixLetter(ETypDaliIO.LightRgbAddress) + "." +
                               daliLine.ToString("00");
            var address = daliPrefix + "." + virtualAdr.ToString("00");
            Boolean addressAlreadyExists;
            // Searches for a usable virtual address. An address that is taken moves virtualAdr up
            // by one and the checks restart. An address already held elsewhere with identical red,
            // green and blue masks is reused. The white mask is not compared.
            while (true)
            {
                addressAlreadyExists = false;
                var found = false;
                // Every dimmer already on this gateway device with this exact address string moves
                // the number up.
                foreach (Dimmer dimmer in deviceToAdd.Dimmers)
                {
                    if (dimmer.Address == address)
                    {
                        address = daliPrefix + "." + (++virtualAdr).ToString("00");
                        addressAlreadyExists = true;
                    }
                }
                // Devices waiting to be assigned are checked. For example, if "<prefix>.01" is
                // queued with different masks, the search moves to ".02" and starts again.
                foreach (HBReadyToAssignDevice device in hbInterface.GalraTorReadyToAssignNewDevice.HBReadyToAssignQueue.GetAllNewDevices(true))
                {
                    if (device.Address == address)
                    {
                        if (device.GetParameterAsUlong("Address_Red") == addrRed &&
                            device.GetParameterAsUlong("Address_Green") == addrGreen &&
                            device.GetParameterAsUlong("Address_Blue") == addrBlue)
                        {
                            // The same colour set is already queued at this address, so that
                            // address is kept as it is.
                            found = true;
                            break;
                        }

                        address = daliPrefix + "." + (++virtualAdr).ToString("00");
                        addressAlreadyExists = true;
                        break;
                    }
                }
                if (found)
                {
                    break;
                }

                // Known actors at the address are checked too. Only the first dimmer found
                // decides: matching masks keep the address, and different masks move on.
                if (hbInterface.GalraTorActorsAndSensors.ActorsAndSensorsByAddress.ContainsKey(new GalraTorAddress().Parse(address)))
                {
                    var foundDevices = hbInterface.GalraTorActorsAndSensors.ActorsAndSensorsByAddress[new GalraTorAddress().Parse(address)];
                    foreach (HBDevice foundDevice in foundDevices)
                    {
                        var dim = foundDevice as HBDimmer;
                        if (dim != null)
                        {
                            if (dim.ReadUlongText("Address_Red", 0) == addrRed &&
                                dim.ReadUlongText("Address_Green", 0) == addrGreen &&
                                dim.ReadUlongText("Address_Blue", 0) == addrBlue)
                            {
                                found = true;
                                break;
                            }
                            address = daliPrefix + "." + (++virtualAdr).ToString("00");
                            addressAlreadyExists = true;
                            break;
                        }
                    }
                }
                if (found)
                {
                    break;
                }

                // A bump happened somewhere in this pass, so the new number is checked against
                // every source again.
                if (addressAlreadyExists)
                    continue;

                // No conflict was found, so the current address is used.
                break;
            }

            // All three colour masks are stored as decimal strings, and white is added only for
            // RGBW. The type starts as DALI_RGB and is switched to DALI_RGBW together with the
            // white mask.
            var additionalInfo = new Dictionary<string, string>();
            var dt = "DALI_RGB";
            additionalInfo.Add("Address_Red", addrRed.ToString());
            additionalInfo.Add("Address_Green", addrGreen.ToString());
            additionalInfo.Add("Address_Blue", addrBlue.ToString());
            additionalInfo.Add("Dali_Line_Name", string.Equals(module.Lines.Line.Name, "New Line", StringComparison.CurrentCultureIgnoreCase) ? $"{daliLine}" : module.Lines.Line.Name );

            if (withWhite)
            {
                additionalInfo.Add("Address_White", addrWhite.ToString());
                dt = "DALI_RGBW";
            }

            deviceToAdd.Dimmers.Add(
                new Dimmer
                {
                    Description = section.Name,
                    Address = new GalraTorAddress().Parse(address).GetOblerioAddress().ToString(),
                    Channel = 1,
                    CanIdentify = true,
                    DeviceType = dt,
                    AdditionalInfo = additionalInfo
                }
            );
        }

        /// <summary>
        /// Adds one dimmer for a DALI group, addressed by the group index.
        /// </summary>
        private static void AddDaliDimmerWithGroupAddress(DaliXMLFileModule.Project module, DaliXMLFileModule.Group group, int daliLine, ref List<string> existingDaliShortAddress, ref Device deviceToAdd)
        {
            // Member names are recorded so that these gears are not also added as single dimmers
            // later. Their short addresses are not recorded here.
            foreach (var deviceName in group.DeviceNames.String)
            {
                existingDaliShortAddress.Add(deviceName);
            }

            // The group index is padded the same way as short addresses, so "3" becomes "03".
            // Channel below takes the plain index number.
            var address = group.Index.Length < 2 ? "0" + group.Index : group.Index;
            var gatewayAddress = CardsHelper.ConvertETypKarteToPrefixLetter(ETypKarte.Dali647Karte) + "." +
                                DaliHelper.ConvertETypDaliIoToPrefixLetter(ETypDaliIO.LightGroupAddress) + "." +
                                daliLine.ToString("00") + "." + address;
            var additionalInfo = new Dictionary<string, string>();
            additionalInfo.Add("Dali_Line_Name", string.Equals(module.Lines.Line.Name, "New Line", StringComparison.CurrentCultureIgnoreCase) ? $"{daliLine}" : module.Lines.Line.Name );

            deviceToAdd.Dimmers.Add(
                new Dimmer
                {
                    Description = group.Name,
                    Address = new GalraTorAddress().Parse(gatewayAddress).GetOblerioAddress().ToString(),
                    Channel = Convert.ToInt32(group.Index),
                    CanIdentify = true,
                    DeviceType = "DALI_LG",
                    AdditionalInfo = additionalInfo
                }
            );
        }
    }
}
