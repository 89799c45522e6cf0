/*
 * Keeps a house-base director node, whose state lives in named text values under its path, in step
 * with one KissNet address and channel. ProcessTelegram takes incoming value and config telegrams
 * for that address and channel, stores them together with "Last" copies, and runs the node's input
 * script when the value moves. CheckForChanges works the other way: it compares ProcValue with
 * ActValue and each config value with its "Last" copy, then builds set and config command
 * telegrams. HasChanges polls the high-priority values on every call and the low-priority ones at
 * most once per interval. Static finders and InstantiateDirector reuse a matching director or
 * create a new, uniquely numbered one from a template.
 */
using HouseBaseData;
using HouseBaseData.Actors;
using HouseBaseData.Controls.Devices;
using HouseBaseData.Enum;
using InterfacesAndClasses2.Helper;
using KissNetData;
using KissNetData.Command;
using KissNetData.Event;
using KissNetDevice.Helper;
using System;
using System.Collections;
using System.Collections.Generic;
using System.Linq;

namespace KissNetDevice.KissNetActorsAndSensorsElements
{
    /// <summary>
    /// Subclasses add device-specific behaviour through ProcessSpecificTelegram and
    /// CheckForSpecificChanges, which both run after the shared handling here.
    /// </summary>
    public class KissNetDirector : HBDirector, IKissNetDevice
    {
        /// <summary>
        /// Minimum gap between two low-priority scans in HasChanges, unless the caller forces a
        /// scan.
        /// </summary>
        private const int _lowPriorityTimeIntervalInMs = 1000;

        /// <summary>
        /// Static, so it is shared by every instance and subclass. HasChanges fills it once, from
        /// the first instance that runs, and later instances reuse that set.
        /// </summary>
        protected static HashSet<string> ListHighPriorityFiles;

        protected static HashSet<string> ListLowPriorityFiles;

        private string _address;

        /// <summary>
        /// Starts at construction time, so the first unforced low-priority scan waits about one
        /// interval.
        /// </summary>
        private DateTime _lowPriorityTimeLastCheck = DateTime.Now;

        /// <summary>
        /// The constructor replaces this with a HighPriorityFiles instance, which is used only as
        /// input to GetAllFieldsFromClass.
        /// </summary>
        protected KissNetHelper.PriorityFilesEmptyClass highPriorityFiles = new KissNetHelper.PriorityFilesEmptyClass();

        protected KissNetHelper.PriorityFilesEmptyClass lowPriorityFiles = new KissNetHelper.PriorityFilesEmptyClass();

        /// <summary>
        /// int.MinValue marks the channel as not yet loaded from storage.
        /// </summary>
        private int _channel = int.MinValue;

        public KissNetDirector(string houseBasePath) : base(houseBasePath)
        {
            highPriorityFiles = new HighPriorityFiles();
            lowPriorityFiles = new LowPriorityFiles();
        }

        /// <summary>
        /// The explicit interface members only forward to the HBDirector base members, so both
        /// views read and write the same stored values.
        /// </summary>
        string IKissNetDevice.Description
        {
            get
            {
                return base.Description;
            }
            set
            {
                base.Description = value;
            }
        }

        string IKissNetDevice.DeviceAddress
        {
            get
            {
                return base.DeviceAddress;
            }
            set
            {
                base.DeviceAddress = value;
            }
        }

        string IKissNetDevice.HouseBasePath => base.HouseBasePath;

        string IKissNetDevice.PosP
        {
            get
            {
                return base.PosP;
            }
            set
            {
                base.PosP = value;
            }
        }

        string IKissNetDevice.PosRoom
        {
            get
            {
                return base.PosRoom;
            }
            set
            {
                base.PosRoom = value;
            }
        }

        /// <summary>
        /// The address is cached after the first read. An empty or whitespace cache is read again
        /// from storage on every get. The setter writes straight through to storage.
        /// </summary>
        public string Address
        {
            get
            {
                if (string.IsNullOrWhiteSpace(_address))
                {
                    _address = ReadText("Address", "");
                }

                return _address;
            }
            set
            {
                _address = value;
                WriteText("Address", value);
            }
        }

        /// <summary>
        /// Loaded once, using the sentinel. If nothing is stored, 1 is the fallback passed to
        /// ReadIntegerText. The setter updates both the cache and storage.
        /// </summary>
        public int Channel
        {
            get
            {
                if (_channel == int.MinValue)
                {
                    _channel = ReadIntegerText("Address_Channel", 1);
                }

                return _channel;
            }
            set
            {
                _channel = value;
                WriteText("Address_Channel", value.ToString());
            }
        }

        /// <summary>
        /// Not cached: each get parses the stored text with the given format and falls back to
        /// DateTime.MinValue.
        /// </summary>
        public DateTime HeartBeat
        {
            get
            {
                return ReadDateTimeText("HeartBeat", DateTime.MinValue, "dd.MM.yyyy HH:mm:ss");
            }
            set
            {
                WriteDateTimeText("HeartBeat", value);
            }
        }

        /// <summary>
        /// Returns the director bound to this address and channel, creating one if needed. Device
        /// address, address, channel, floor and description are rewritten on both paths, so calling
        /// again with new arguments updates an existing director.
        /// </summary>
        public static KissNetDirector InstantiateDirector(
            string houseBaseRoot,
            string deviceAddress,
            string address,
            int channel,
            string floor,
            string description = "",
            string room = "")
        {
            KissNetDirector result = null;
            // Searches every KissNet interface without filtering on address or channel. The
            // address is matched here without regard to case, and if several directors match, the
            // last one found wins.
            foreach (KissNetDirector existing in KissNetHelper.GetListOfKissNetInterfaces().SelectMany(interfaceName => FindDirectors(new HBRoot(houseBaseRoot), interfaceName, deviceAddress, "", -1)))
            {
                if (string.Equals(address, existing.Address, StringComparison.CurrentCultureIgnoreCase) &&
                    channel == existing.Channel)
                {
                    result = existing;
                }
            }

            KissNetHelper.ManufacturerAndDeviceInfo deviceInfo = KissNetHelper.GetManufacturerAndDeviceInfo(deviceAddress);

            if (result == null)
            {
                // A new folder is named "{ProductId}_director_{DeviceId}". If that exists, the
                // counter is pre-incremented, so the next tries are "_2", "_3" and so on until a
                // free name is found.
                string nameBase = $@"{deviceInfo.ProductId}_director_{deviceInfo.DeviceId}";
                int counter = 1;
                result = new KissNetDirector(System.IO.Path.Combine(houseBaseRoot, "Actors", "Directors", nameBase));
                while (result.Exists())
                {
                    result = new KissNetDirector(System.IO.Path.Combine(houseBaseRoot, "Actors", "Directors", $@"{nameBase}_{++counter}"));
                }

                // Wraps the new director in KissNetHelper's device type for this device address
                // before the template is copied into its path.
                result = (KissNetDirector)KissNetHelper.CreateKissNetDevice(result, deviceAddress) as KissNetDirector;

                HBNode.InstantiateFromTemplate(System.IO.Path.Combine(HBNode.TemplatesRoot, "Cloud.Director"), result.HouseBasePath);

                result.WriteText("PosX", "230px");
                // Gives an initial vertical position from 55 to 154 px, derived from the device
                // id's hash. For example, hash 1234 gives 1234 % 100 = 34, so the result is
                // "89px".
                result.WriteText("PosY", $@"{55 + Math.Abs(deviceInfo.DeviceId.GetHashCode()) % 100}px");
            }

            result.DeviceAddress = deviceAddress;
            result.Address = address;
            result.Channel = channel;
            if (!string.IsNullOrWhiteSpace(description))
            {
                // Uses the mapped language text when MapLanguageText returns one, and otherwise
                // the description as passed.
                result.Description = LanguageHelper.MapLanguageText(description)?.ToString() ?? description;
            }
            else
            {
                // With no description given, the cloud device's description is used if that device
                // exists. Otherwise UpdateDescription falls back to the product id.
                HBCloudDevice device = new HBCloudDevice(houseBaseRoot, deviceAddress);
                result.UpdateDescription(device.Exists() ? device.Description : "", deviceInfo.ProductId);
            }

            result.WriteText("PosP", floor);
            if (!string.IsNullOrWhiteSpace(room)) { result.PosRoom = room; }

            return result;
        }

        /// <summary>
        /// Builds "Sollwert {desc}", with desc taken from productId when description is null or
        /// empty. Channels above 1 get the number inserted: channel 2 and "Bad" give "Sollwert 2
        /// Bad".
        /// </summary>
        public void UpdateDescription(string description, string productId)
        {
            string desc = description;
            if (string.IsNullOrEmpty(description)) { desc = productId; }

            Description = $@"Sollwert {desc}";
            if (Channel > 1) { Description = $@"Sollwert {Channel} {desc}"; }
        }

        public KissNetTelegrams ProcessTelegram(KissNetTelegram telegram, bool doNotCheck = false)
        {
            KissNetTelegrams telegrams = new KissNetTelegrams();
            // Event telegrams are dropped unless they come from this director's address (ignoring
            // case) and carry its channel. Non-event telegrams, and calls with doNotCheck set,
            // skip this filter.
            if (telegram is KissNetEventTelegram && !doNotCheck)
            {
                if (!string.Equals(telegram.AddressFrom, Address, StringComparison.CurrentCultureIgnoreCase) ||
                    ((KissNetEventTelegram)telegram).Channel != Channel)
                {
                    return telegrams;
                }
            }
            
            // A director whose node no longer exists produces no updates and no specific
            // telegrams.
            if (!Exists()) { return telegrams; }

            if (telegram is KissNetEventDirectorValueChange)
            {
                KissNetEventDirectorValueChange directorChanged = (KissNetEventDirectorValueChange)telegram;

                // A value change from the device re-enables a disabled director; otherwise
                // CheckForChanges would keep ignoring it.
                if (Disabled) { Disabled = false; }

                LogAction($@"Director change received [{directorChanged.AddressFrom}.{directorChanged.Channel}] -> {directorChanged.Value}");

                // ProcValue is written before the comparison. When the gap exceeds 0.01, ActValue
                // is brought to the same value, so CheckForChanges does not send this
                // device-originated value back.
                ProcValue = directorChanged.Value;

                if (Math.Abs(ActValue - ProcValue) > 0.01)
                {
                    ActValue = directorChanged.Value;
                    ExecutePrg();
                }
            }
            else if (telegram is KissNetEventDirectorConfig)
            {
                KissNetEventDirectorConfig directorCfgChanged = (KissNetEventDirectorConfig)telegram;

                LogAction($@"Director config received -> {directorCfgChanged.OriginalRawDataWithoutCr}");

                if (directorCfgChanged.Config.Equals("ValveInPercent"))
                {
                    // An unparseable valve value is stored as -1.
                    if (!float.TryParse(directorCfgChanged.Value, out float valveInPercent)) { valveInPercent = -1f; }

                    ValveInPercent = valveInPercent;
                }
                else if (directorCfgChanged.Config.Equals("TotalTimeOfPeriod"))
                {
                    if (!int.TryParse(directorCfgChanged.Value, out int totalTimeOfPeriod)) { totalTimeOfPeriod = 0; }

                    // The device reports the period in milliseconds, but it is stored as whole
                    // minutes. For example, 180000 ms gives 3, and 150000 ms gives 2.5, which
                    // Math.Round rounds to even, giving 2. The "Last" copy is written as well so
                    // CheckConfigFiles does not treat it as a local edit.
                    WriteText(LowPriorityFiles.PWMCycleInMin, (Math.Round(totalTimeOfPeriod / 1000.0 / 60.0)).ToString() + string.Empty);
                    WriteText("Last" + LowPriorityFiles.PWMCycleInMin, (Math.Round(totalTimeOfPeriod / 1000.0 / 60.0)).ToString() + string.Empty);
                }
                else if (directorCfgChanged.Config.Equals("NonEcoMode"))
                {
                    // "true" in any case, or "1", counts as true after trimming. Every other value
                    // counts as false.
                    bool nonEcoMode = directorCfgChanged.Value.Trim().ToLower() == "true" || directorCfgChanged.Value.Trim() == "1"; 

                    // The test reads the stored values before this telegram's value is written. If
                    // the "Last" copy is missing or differs from the current value, limits are
                    // reset: the minimum becomes 18 and the maximum becomes at least 28. For
                    // example, a stored 30 stays "30.00", while 25 or a missing value becomes
                    // "28.00".
                    if (!ExistsText("Last" + LowPriorityFiles.NonEcoMode) ||
                        ReadBooleanText("Last" + LowPriorityFiles.NonEcoMode) != ReadBooleanText(LowPriorityFiles.NonEcoMode))
                    {
                        WriteText(LowPriorityFiles.MinValue, "18");
                        WriteText(LowPriorityFiles.MaxValue, Math.Max(ReadFloatText(LowPriorityFiles.MaxValue, float.MinValue), 28.0f).ToString("0.00"));
                    }

                    WriteText(LowPriorityFiles.NonEcoMode, nonEcoMode? "1" : "0");
                    WriteText("Last" + LowPriorityFiles.NonEcoMode, nonEcoMode ? "1" : "0");
                }
                else if (directorCfgChanged.Config.Equals("TemperatureAdjustment"))
                {
                    if (!float.TryParse(directorCfgChanged.Value, out float temperatureAdjustment)) { temperatureAdjustment = 0; }

                    // Stored with two decimals, or 0 if unparseable. Neither name is in
                    // LowPriorityFiles, so CheckForChanges never sends this value back.
                    WriteText("TemperatureAdjustment", temperatureAdjustment.ToString("0.00"));
                    WriteText("LastTemperatureAdjustment", temperatureAdjustment.ToString("0.00"));
                }
                else if (directorCfgChanged.Config.Equals("IsCooling"))
                {
                    bool isCooling = directorCfgChanged.Value.Trim().ToLower() == "true" || directorCfgChanged.Value.Trim() == "1";

                    WriteText(LowPriorityFiles.IsCooling, isCooling ? "1" : "0");
                    WriteText("Last" + LowPriorityFiles.IsCooling, isCooling ? "1" : "0");
                    // IsHeating is kept as the inverse of IsCooling. It has no "Last" copy.
                    WriteText("IsHeating", isCooling ? "0" : "1");
                }
                else if (directorCfgChanged.Config.Equals("DeactivatedIsCooling"))
                {
                    bool deactivatedIsCooling = directorCfgChanged.Value.Trim().ToLower() == "true" || directorCfgChanged.Value.Trim() == "1";

                    WriteText(LowPriorityFiles.DeactivatedIsCooling, deactivatedIsCooling ? "1" : "0");
                    WriteText("Last" + LowPriorityFiles.DeactivatedIsCooling, deactivatedIsCooling ? "1" : "0");
                }
                else if (directorCfgChanged.Config.Equals("IsAutoCooling"))
                {
                    bool isAutoCooling = directorCfgChanged.Value.Trim().ToLower() == "true" || directorCfgChanged.Value.Trim() == "1";

                    // Only the current value is written. IsAutoCooling has no "Last" copy and is
                    // not among the values whose change triggers CheckConfigFiles.
                    WriteText(LowPriorityFiles.IsAutoCooling, isAutoCooling ? "1" : "0");
                }
            }

            // Runs for every telegram that passed the checks above, including the value and config
            // telegrams already handled.
            telegrams.Add(ProcessSpecificTelegram(telegram));

            return telegrams;
        }

        /// <summary>
        /// Hook for subclasses to answer a telegram. The base version adds nothing.
        /// </summary>
        public virtual KissNetTelegrams ProcessSpecificTelegram(KissNetTelegram telegram)
        {
            return new KissNetTelegrams();
        }

        /// <summary>
        /// Reports whether any tracked stored value changed. HasFileChanged receives
        /// listOfFileChanges on every call.
        /// </summary>
        public bool HasChanges(bool forceNoPriorityCheck = false, Hashtable listOfFileChanges = null)
        {
            if (ListHighPriorityFiles == null) { ListHighPriorityFiles = KissNetHelper.GetAllFieldsFromClass(highPriorityFiles); }
            if (ListLowPriorityFiles == null) { ListLowPriorityFiles = KissNetHelper.GetAllFieldsFromClass(lowPriorityFiles); }

            // High-priority values are checked on every call, and the first change found returns
            // at once.
            foreach (string fileName in ListHighPriorityFiles)
            {
                if (HasFileChanged(fileName, listOfFileChanges: listOfFileChanges)) { return true; }
            }

            // The check time is reset before the scan begins, so a scan that returns early still
            // starts a new interval.
            if (forceNoPriorityCheck || (DateTime.Now - _lowPriorityTimeLastCheck).TotalMilliseconds > _lowPriorityTimeIntervalInMs)
            {
                _lowPriorityTimeLastCheck = DateTime.Now;
                foreach (string fileName in ListLowPriorityFiles)
                {
                    if (HasFileChanged(fileName, listOfFileChanges: listOfFileChanges)) { return true; }
                }
            }

            return false;
        }
        
        /// <summary>
        /// Builds the telegrams that push local edits to the device. Nothing is sent for a missing
        /// or disabled director.
        /// </summary>
        public KissNetTelegrams CheckForChanges(bool forceAll)
        {
            KissNetTelegrams telegrams = new KissNetTelegrams();

            if (!Exists() || Disabled) { return telegrams; }

            // A gap above 0.001 means the value was edited locally. ActValue is aligned and the
            // input script runs before the set command carries ProcValue to the device.
            if (Math.Abs(ProcValue - ActValue) > 0.001)
            {
                LogAction($@"Director changed on HouseBase [{Address}.{Channel}] -> from {ActValue} to {ProcValue}");

                ActValue = ProcValue;
                ExecutePrg();
                
                telegrams.Add(new KissNetCommandDirectorSet(GlobalParameters.CloudAddress, Address, Channel, "CEL", ProcValue));
            }
        
            // The checks short-circuit, so evaluation stops at the first changed value. With
            // forceAll set, none of them is evaluated.
            if (forceAll ||
                HasFileChanged(LowPriorityFiles.MinValue) ||
                HasFileChanged(LowPriorityFiles.MaxValue) ||
                HasFileChanged(LowPriorityFiles.PWMCycleInMin) ||
                HasFileChanged(LowPriorityFiles.NonEcoMode) ||
                HasFileChanged(LowPriorityFiles.TemperatureSet) ||
                HasFileChanged(LowPriorityFiles.IsCooling) ||
                HasFileChanged(LowPriorityFiles.DeactivatedIsCooling))
            {
                CheckConfigFiles(telegrams, forceAll);
            }

            // The subclass hook always runs, even when nothing above changed.
            CheckForSpecificChanges(telegrams, forceAll);

            return telegrams;
        }

        /// <summary>
        /// Hook for subclasses to append their own telegrams. The base version does nothing.
        /// </summary>
        public virtual void CheckForSpecificChanges(KissNetTelegrams telegrams, bool forceAll) {}

        /// <summary>
        /// Compares each config value with its "Last" copy. On any difference, when forced, or when
        /// a one-shot TemperatureSet is waiting, it sends the full configuration and then refreshes
        /// the "Last" copies.
        /// </summary>
        private void CheckConfigFiles(KissNetTelegrams telegrams, bool forceSend = false)
        {
            float minValue = MinValue;
            float lastMinValue = ReadFloatText("Last" + LowPriorityFiles.MinValue);
            float maxValue = MaxValue;
            // A missing last maximum reads as 999, so a stored maximum below that counts as
            // changed.
            float lastMaxValue = ReadFloatText("Last" + LowPriorityFiles.MaxValue, 999f);
            // Minutes are converted to milliseconds for the device, with 3 minutes as the
            // fallback: 3 × 60000 = 180000 ms.
            int pwmPeriodTime = (int)Math.Round(ReadFloatText(LowPriorityFiles.PWMCycleInMin, 3f) * 1000.0 * 60.0);
            int lastPwmPeriodTime = (int)Math.Round(ReadFloatText("Last" + LowPriorityFiles.PWMCycleInMin, 3f) * 1000.0 * 60.0);
            bool nonEcoMode = ReadBooleanText(LowPriorityFiles.NonEcoMode);
            bool lastNonEcoMode = ReadBooleanText("Last" + LowPriorityFiles.NonEcoMode);
            bool isCooling = ReadBooleanText(LowPriorityFiles.IsCooling);
            bool lastIsCooling = ReadBooleanText("Last" + LowPriorityFiles.IsCooling);
            bool isAutoCooling = ReadBooleanText(LowPriorityFiles.IsAutoCooling);
            bool deactivatedIsCooling = ReadBooleanText(LowPriorityFiles.DeactivatedIsCooling);
            bool lastDeactivatedIsCooling = ReadBooleanText("Last" + LowPriorityFiles.DeactivatedIsCooling);
            // The mere presence of a TemperatureSet value triggers a send.
            bool hasTemperatureSet = !string.IsNullOrWhiteSpace(ReadText(LowPriorityFiles.TemperatureSet));

            if (forceSend ||
                Math.Abs(minValue - lastMinValue) > 0.01 ||
                Math.Abs(maxValue - lastMaxValue) > 0.01 ||
                pwmPeriodTime != lastPwmPeriodTime ||
                nonEcoMode != lastNonEcoMode ||
                hasTemperatureSet ||
                isCooling != lastIsCooling ||
                deactivatedIsCooling != lastDeactivatedIsCooling)
            {
                // All values are sent together, not just the ones that changed.
                telegrams.Add(new KissNetCommandDirectorConfig(GlobalParameters.CloudAddress, Address, Channel, "MinSetpointTemperature", minValue.ToString("0.0")));
                telegrams.Add(new KissNetCommandDirectorConfig(GlobalParameters.CloudAddress, Address, Channel, "MaxSetpointTemperature", maxValue.ToString("0.0")));
                telegrams.Add(new KissNetCommandDirectorConfig(GlobalParameters.CloudAddress, Address, Channel, "TotalTimeOfPeriod", pwmPeriodTime.ToString() + string.Empty));
                telegrams.Add(new KissNetCommandDirectorConfig(GlobalParameters.CloudAddress, Address, Channel, "NonEcoMode", nonEcoMode ? "1" : "0"));
                // While auto cooling is on, IsCooling is not sent. The local value is replaced
                // with the last one so the log shows what the device keeps.
                if (!isAutoCooling)
                {
                    telegrams.Add(new KissNetCommandDirectorConfig(GlobalParameters.CloudAddress, Address, Channel, "IsCooling", isCooling ? "1" : "0"));
                }
                else
                {
                    isCooling = lastIsCooling;
                }
                
                telegrams.Add(new KissNetCommandDirectorConfig(GlobalParameters.CloudAddress, Address, Channel, "DeactivatedIsCooling", deactivatedIsCooling ? "1" : "0"));

                // Read before the value is deleted, so that the one-shot setpoint is sent once and
                // then cleared.
                float temperatureSet = ReadFloatText(LowPriorityFiles.TemperatureSet, float.MinValue);
                if (hasTemperatureSet)
                {
                    DeleteText(LowPriorityFiles.TemperatureSet);
                    telegrams.Add(new KissNetCommandDirectorConfig(GlobalParameters.CloudAddress, Address, Channel, "TemperatureSet", temperatureSet.ToString("0.00")));
                }

                LogAction($@"Send director config to actor: MinSetpointTemperature = {minValue.ToString("0.0")}, MaxSetpointTemperature = {maxValue.ToString("0.0")}, PWMCycleInMin = {pwmPeriodTime}ms, NonEcoMode = {nonEcoMode}, TemperatureSet = {(hasTemperatureSet ? temperatureSet.ToString("0.00") : "n/a")}, IsCooling = {isCooling}, DeactivatedIsCooling = {deactivatedIsCooling}, ");

                // Copying the stored texts into the "Last" values makes the next comparison see no
                // change.
                WriteText("Last" + LowPriorityFiles.MinValue, ReadText(LowPriorityFiles.MinValue));
                WriteText("Last" + LowPriorityFiles.MaxValue, ReadText(LowPriorityFiles.MaxValue));
                WriteText("Last" + LowPriorityFiles.PWMCycleInMin, ReadText(LowPriorityFiles.PWMCycleInMin));
                WriteBooleanText("Last" + LowPriorityFiles.NonEcoMode, ReadBooleanText(LowPriorityFiles.NonEcoMode));
                if (!isAutoCooling)
                {
                    WriteBooleanText("Last" + LowPriorityFiles.IsCooling, ReadBooleanText(LowPriorityFiles.IsCooling));
                }
                else
                {
                    // With auto cooling, the "Last" copy wins, so a local IsCooling edit is
                    // overwritten rather than sent.
                    WriteBooleanText(LowPriorityFiles.IsCooling, ReadBooleanText("Last" + LowPriorityFiles.IsCooling));
                }
                
                WriteBooleanText("Last" + LowPriorityFiles.DeactivatedIsCooling, ReadBooleanText(LowPriorityFiles.DeactivatedIsCooling));
            }
        }

        /// <summary>
        /// Runs the node's "Prg_Input" script with ActValue as its input value.
        /// </summary>
        private void ExecutePrg()
        {
            ScriptRunnerHelper.RunScript(this, "Prg_Input", this, null, ActValue, null, null);
        }

        /// <summary>
        /// Returns an empty list for a null or missing root. Otherwise it keeps directors whose
        /// interface and device address pass KissNetHelper's check, converts them, and keeps those
        /// whose address and channel also pass.
        /// </summary>
        public static List<KissNetDirector> FindDirectors(
            HBRoot hbRoot,
            string interfaceName,
            string deviceAddress = "",
            string address = "",
            int channel = -1)
        {
            if (hbRoot == null || !hbRoot.Exists())
            {
                return new List<KissNetDirector>();
            }

            List<KissNetDirector> resultList = new List<KissNetDirector>();
            foreach (HBDirector director in HBDirector.FindAll(hbRoot.HouseBasePath))
            {
                if (KissNetHelper.CheckInterfaceAndDeviceAddress(interfaceName, deviceAddress, director))
                {
                    // Directors that cannot be turned into a KissNetDirector come back as null and
                    // are skipped.
                    KissNetDirector cloudDirector = KissNetHelper.CreateKissNetDevice(director, director.DeviceAddress) as KissNetDirector;

                    if (cloudDirector != null && KissNetHelper.CheckAddressAndChannel(address, channel, cloudDirector))
                    {
                        resultList.Add(cloudDirector);
                    }
                }
            }

            return resultList;
        }

        /// <summary>
        /// Scans "Actors\Directors" under each house-base path and keeps every node whose Interface
        /// text matches a KissNet interface, ignoring case. No address or channel filtering is
        /// done. Each director is paired with the text after the path's last backslash, for example
        /// "C:\hb\abc" gives "abc". A path with no backslash is returned whole, because LastIndexOf
        /// returns -1.
        /// </summary>
        public static List<KeyValuePair<KissNetDirector, string>> FindDirectors(List<string> houseBases)
        {
            List<KeyValuePair<KissNetDirector, string>> resultList = new List<KeyValuePair<KissNetDirector, string>>();

            foreach (string path in houseBases)
            {
                HBNode cloudDevices = new HBNode(System.IO.Path.Combine(path, "Actors", "Directors"));
                foreach (HBNode directorNode in cloudDevices.SubNodes)
                {
                    string interfaceString = directorNode.ReadText("Interface");
                    if (KissNetHelper.GetListOfKissNetInterfaces().Any(o =>
                            o.Equals(interfaceString, StringComparison.CurrentCultureIgnoreCase)))
                    {
                        KissNetDirector director = new KissNetDirector(directorNode.HouseBasePath);

                        resultList.Add(new KeyValuePair<KissNetDirector, string>(director, path.Substring(path.LastIndexOf(@"\") + 1)));
                    }
                }
            }

            return resultList;
        }

        /// <summary>
        /// Wraps each found director with its device address and the path segment from
        /// FindDirectors as HouseBaseGuid.
        /// </summary>
        public static List<MemoryCloudDirector> CachedList(List<string> houseBases)
        {
            List<MemoryCloudDirector> resultList = new List<MemoryCloudDirector>();

            foreach (KeyValuePair<KissNetDirector, string> director in FindDirectors(houseBases))
            {
                resultList.Add(new MemoryCloudDirector
                {
                    DeviceAddress = director.Key.DeviceAddress,
                    CloudDirector = director.Key,
                    HouseBaseGuid = director.Value
                });
            }

            return resultList;
        }

        bool IKissNetDevice.Exists()
        {
            return Exists();
        }

        /// <summary>
        /// Names of the stored values that HasChanges checks on every call.
        /// </summary>
        public class HighPriorityFiles : KissNetHelper.PriorityFilesEmptyClass
        {
            public static string ProcValue = "ProcValue";

            public static string ActValue = "ActValue";
        }

        /// <summary>
        /// Names of the stored config values. HasChanges checks them only once per interval, and
        /// CheckConfigFiles compares them with their "Last" copies.
        /// </summary>
        public class LowPriorityFiles : KissNetHelper.PriorityFilesEmptyClass
        {
            public static string MinValue = "MinValue";

            public static string MaxValue = "MaxValue";

            public static string PWMCycleInMin = "PWMCycleInMin";

            public static string NonEcoMode = "NonEcoMode";

            public static string TemperatureSet = "TemperatureSet";

            public static string IsCooling = "IsCooling";

            public static string DeactivatedIsCooling = "DeactivatedIsCooling";

            public static string IsAutoCooling = "IsAutoCooling";
        }

        /// <summary>
        /// In-memory entry that ties a cached director to its house base. The constructor marks its
        /// type as Director.
        /// </summary>
        public class MemoryCloudDirector : KissNetHelper.MemoryCloudDevice
        {
            public KissNetDirector CloudDirector { get; set; }

            public MemoryCloudDirector()
            {
                Type = HouseBaseType.Director;
            }
        }
    }
}
