/*
 * Mirrors a shutter actor on a KissNet network into a shutter record whose values are read and
 * written through the HBShutter base, in both directions. Incoming event telegrams enter
 * ProcessTelegram, which filters them by Address and Channel and updates height, slat position,
 * direction and timing settings, and runs the Prg_Height and Prg_LamPos scripts. Going out,
 * HasChanges tells a poller whether any watched value file changed, and CheckForChanges then turns
 * pending ProcHeight and ProcLamPos requests and changed timing files into command telegrams. The
 * two directions share the -2 "nothing pending" marker in ProcHeight and ProcLamPos and the "Last"
 * copies of the timing files, which keep each side from echoing the other's values back. Static
 * helpers locate existing shutter directories or create new ones from a template, and subclasses
 * extend both directions through ProcessSpecificTelegram and CheckForSpecificChanges.
 */
using HouseBaseData;
using HouseBaseData.Actors;
using HouseBaseData.Controls.Devices;
using InterfacesAndClasses2.Helper;
using KissNetData;
using KissNetData.Command;
using KissNetData.Event;
using KissNetDevice.Helper;
using System;
using System.Collections;
using System.Collections.Generic;
using System.IO;
using System.Linq;


namespace KissNetDevice.KissNetActorsAndSensorsElements
{
    /// <summary>
    /// A shutter is matched on the bus by Address plus Channel; DeviceAddress links it to a cloud
    /// device and is what the Find methods filter on.
    /// </summary>
    public class KissNetShutter : HBShutter, IKissNetDevice
    {
        /// <summary>
        /// HasChanges compares with a strict greater-than, so at exactly 1000 ms since the last
        /// scan the low-priority files are still skipped.
        /// </summary>
        private const int _lowPriorityTimeIntervalInMs = 1000;

        /// <summary>
        /// Cache for the Address property; it is filled lazily from the Address file and refreshed
        /// on every set.
        /// </summary>
        private string _address;
        /// <summary>
        /// Starts at construction time, so an unforced HasChanges call in the first second after
        /// creation skips the low-priority files.
        /// </summary>
        private DateTime _lowPriorityTimeLastCheck = DateTime.Now;

        /// <summary>
        /// The object handed to KissNetHelper.GetAllFieldsFromClass when the file-name sets are
        /// built; the constructor replaces this placeholder.
        /// </summary>
        protected KissNetHelper.PriorityFilesEmptyClass highPriorityFiles = new KissNetHelper.PriorityFilesEmptyClass();
        protected KissNetHelper.PriorityFilesEmptyClass lowPriorityFiles = new KissNetHelper.PriorityFilesEmptyClass();

        /// <summary>
        /// Null until the first HasChanges call on any shutter; after that, every instance reads
        /// the same sets.
        /// </summary>
        protected static HashSet<string> ListHighPriorityFiles;
        protected static HashSet<string> ListLowPriorityFiles;

        /// <summary>
        /// Sentinel for "not loaded yet"; Channel reads the file only while this value is still
        /// stored.
        /// </summary>
        private int _channel = Int32.MinValue;

        /// <summary>
        /// The path is the shutter's own directory; the constructor swaps both placeholders for the
        /// shutter's file-name classes.
        /// </summary>
        public KissNetShutter(string houseBasePath) : base(houseBasePath)
        {
            highPriorityFiles = new HighPriorityFiles();
            lowPriorityFiles = new LowPriorityFiles();
        }

        /// <summary>
        /// Case matters only for storage; every comparison against Address in this class ignores
        /// case.
        /// </summary>
        public string Address
        {
            get
            {
                // An empty or blank cached value is re-read from the file on each access.
                if (string.IsNullOrWhiteSpace(_address))
                {
                    _address = ReadText("Address", "");
                }
                return _address;
            }
            set
            {
                // The cache is updated before the write, so a later get returns the new value
                // without reading the file again.
                _address = value;
                WriteText("Address", value);
            }
        }

        /// <summary>
        /// Read once per instance and then served from _channel until a set replaces it.
        /// </summary>
        public int Channel
        {
            get
            {
                // Int32.MinValue marks the channel as not yet loaded; the file defaults to channel
                // 1.
                if (_channel == Int32.MinValue)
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
        /// Not cached: each get reads the HeartBeat file again, and DateTime.MinValue stands in
        /// when nothing is stored.
        /// </summary>
        public DateTime HeartBeat
        {
            get
            {
                return ReadDateTimeText("HeartBeat", DateTime.MinValue);
            }
            set
            {
                WriteDateTimeText("HeartBeat", value);
            }
        }

        /// <summary>
        /// An intelligent actor reports real positions; ProcessTelegram turns this on by itself
        /// when a shutter change telegram carries a height.
        /// </summary>
        public bool IsIntelligent
        {
            get
            {
                // The stored flag is inverted: DontShowConfigHeight true means not intelligent.
                return !ReadBooleanText("DontShowConfigHeight", false);
            }
            set
            {
                WriteBooleanText("DontShowConfigHeight", value == false);
            }
        }

        /// <summary>
        /// Finds or creates the shutter for one address and channel, then writes the caller's
        /// device address, address, channel, description, floor and room on every call, whether or
        /// not the shutter already existed.
        /// </summary>
        public static KissNetShutter InstantiateShutter(string houseBaseRoot, string deviceAddress, string address, int channel, string floor, string description = "", string room = "")
        {
            KissNetShutter shutter = null;
            // The root is only used for the search across all KissNet interfaces on the next line.
            var hbroot = new HBRoot(houseBaseRoot);
            // With several matches on address and channel, the last one found wins.
            foreach (KissNetShutter cloudShutter in KissNetHelper.GetListOfKissNetInterfaces().SelectMany(interfaceName => FindShutters(hbroot, interfaceName, deviceAddress)))
            {
                if (string.Equals(address, cloudShutter.Address, StringComparison.CurrentCultureIgnoreCase)
                    && channel == cloudShutter.Channel)
                {
                    shutter = cloudShutter;
                }
            }
            // ProductId and DeviceId from this lookup name a new directory and give the
            // description fallback when no text is passed in.
            var cloudDeviceInfo = KissNetHelper.GetManufacturerAndDeviceInfo(deviceAddress);
            if (shutter == null)
            {
                // Create directory and default values
                string deviceName = cloudDeviceInfo.ProductId + "_shutter_" + cloudDeviceInfo.DeviceId;
                // Starts at 1 so the pre-increment makes the first numbered name end in _2.
                int counter = 1;
                shutter = new KissNetShutter(Path.Combine(houseBaseRoot, "Actors", "Shutter", deviceName));
                // Appends _2, _3 and so on until a directory name is free, so existing shutters
                // are never overwritten.
                while (shutter.Exists())
                {
                    shutter = new KissNetShutter(Path.Combine(houseBaseRoot, "Actors", "Shutter", deviceName + "_" + (++counter).ToString()));
                }
                // The template is applied before the PosX and PosY writes, so those two values
                // replace whatever the template holds for them.
                InstantiateFromTemplate(Path.Combine(TemplatesRoot, "Cloud.Shutter"), shutter.HouseBasePath);
                // Places the icon by channel: channel 1 gives 180px, and the value never exceeds
                // 500px.
                shutter.WriteText("PosX", Math.Min(135 + (channel * 45), 500).ToString() + "px");
                // The vertical position depends on the device id hash, giving 70 to 169px, so
                // shutters of different devices do not all stack on one line.
                int yValue = 70 + (Math.Abs(cloudDeviceInfo.DeviceId.GetHashCode()) % 100);
                // For example, a hash of -4321 gives 70 + 4321 % 100 = 91, written as "91px";
                // channel 8 on the line above gives 135 + 360 = 495px.
                shutter.WriteText("PosY", yValue.ToString() + "px");
            }
            // These writes run for found and new shutters alike, so an existing shutter picks up
            // the caller's values.
            shutter.DeviceAddress = deviceAddress;
            shutter.Address = address;
            // Channel must be set before UpdateDescription below, which reads Channel to decide
            // whether the number goes into the text.
            shutter.Channel = channel;
            if (!string.IsNullOrWhiteSpace(description))
            {
                // Uses the translated text when a mapping exists, otherwise the description as
                // given.
                shutter.Description = LanguageHelper.MapLanguageText(description) != null ? LanguageHelper.MapLanguageText(description).ToString() : description;
            }
            else
            {
                // Only used when no description is passed; the cloud device's own description is
                // preferred over the product id.
                var cbd = new HBCloudDevice(houseBaseRoot, deviceAddress);
                // Passing an empty string when the cloud device does not exist makes
                // UpdateDescription fall back to the product id.
                shutter.UpdateDescription(cbd.Exists() ? cbd.Description : "", cloudDeviceInfo.ProductId);
            }
            // Floor is written even when empty, while room below is written only when given, so an
            // existing room survives a call without one.
            shutter.WriteText("PosP", floor);
            if (!string.IsNullOrWhiteSpace(room))
            {
                shutter.PosRoom = room;
            }
            return shutter;
        }

        /// <summary>
        /// Example: an empty description, product "P1" and channel 3 give "Store 3 P1"; on channel
        /// 1 the same inputs give "Store P1".
        /// </summary>
        public void UpdateDescription(string description, string productId)
        {
            string deviceName = description;
            if (string.IsNullOrEmpty(description))
            {
                deviceName = productId;
            }
            Description = "Store " + deviceName;
            // Channel 1 keeps the plain name; higher channels get the channel number, e.g. "Store
            // 2 Kitchen".
            if (Channel > 1)
            {
                Description = "Store " + Channel.ToString() + " " + deviceName;
            }
        }

        /// <summary>
        /// Returns the telegrams produced for this input, which here come only from
        /// ProcessSpecificTelegram; set doNotCheck to skip the address and channel filter.
        /// </summary>
        public KissNetTelegrams ProcessTelegram(KissNetTelegram telegram, bool doNotCheck = false)
        {
            var result = new KissNetTelegrams();

            if (telegram is KissNetEventTelegram)
            {
                // Only event telegrams are filtered by address and channel; other telegram types
                // pass straight through unless doNotCheck is set.
                if (doNotCheck == false)
                {
                    // Address matching ignores case, but the channel must match exactly.
                    if (string.Equals(((KissNetTelegram)telegram).AddressFrom, Address, StringComparison.CurrentCultureIgnoreCase) == false
                        || ((KissNetEventTelegram)telegram).Channel != Channel)
                    {
                        return result;
                    }
                }
            }

            // A shutter whose directory is gone ignores all telegrams.
            if (Exists() == false)
            {
                return result;
            }

            // Check if it is a shutter change telegram
            if (telegram is KissNetEventShutterChange)
            {
                // The cast is safe because of the type test just above.
                KissNetEventShutterChange shutterTelegram = (KissNetEventShutterChange)telegram;
                // Any shutter change from the device re-enables a disabled shutter.
                if (Disabled)
                {
                    Disabled = false;
                }
                // Read once, so switching to intelligent mode later in this call does not change
                // how the current command is handled.
                bool intelligent = IsIntelligent;
                switch (shutterTelegram.Command)
                {
                    // DN sets the visible target to 0, tells Prg_Height 0 and sets ActLamPos to
                    // 255 without running Prg_LamPos.
                    case "DN":
                        {
                            if (intelligent == false)
                            {
                                ActHeight = 255;
                            }
                            VisiHeight = 0;
                            LastDirection = "DN";
                            Direction = "DN";
                            ExecutePrgHeight(0);
                            ActLamPos = 255;
                            break;
                        }
                    // UP, unlike DN, leaves ActLamPos as it is.
                    case "UP":
                        {
                            if (intelligent == false)
                            {
                                ActHeight = 0;
                            }
                            VisiHeight = 255;
                            LastDirection = "UP";
                            Direction = "UP";
                            ExecutePrgHeight(255);
                            break;
                        }
                    // ST is the stop report; a negative Height means the actor sent no position,
                    // so the height is derived from LastDirection instead.
                    case "ST":
                        {
                            if (shutterTelegram.Height >= 0)
                            {
                                // The device reports height as a fraction; 0.5 becomes
                                // Math.Round(127.5) = 128 under banker's rounding, so stored
                                // heights run 0 to 255.
                                int newHeight = (int)Math.Round(shutterTelegram.Height * 255);
                                // Compare against the stored height before overwriting it, so
                                // LastDirection reflects the movement that just ended; an equal
                                // height leaves LastDirection unchanged.
                                if (newHeight < ActHeight)
                                {
                                    LastDirection = "DN";
                                }
                                if (newHeight > ActHeight)
                                {
                                    LastDirection = "UP";
                                }
                                ActHeight = newHeight;
                                ExecutePrgHeight(ActHeight);
                            }
                            else if (LastDirection == "UP")
                            {
                                // No height in the telegram, so the height is taken from
                                // LastDirection: 255 after UP, 0 after DN.
                                ActHeight = 255;
                            }
                            else if (LastDirection == "DN")
                            {
                                ActHeight = 0;
                            }
                            else
                            {
                                // -1 marks the height as unknown when LastDirection is neither UP
                                // nor DN.
                                ActHeight = -1;
                            }
                            // A negative LamPos means no slat position was sent; ActLamPos keeps
                            // its old value.
                            if (shutterTelegram.LamPos >= 0)
                            {
                                ActLamPos = (int)Math.Round(shutterTelegram.LamPos * 255);
                                ExecutePrgLamPos(ActLamPos);
                            }
                            // -2 means no pending request; clearing both here keeps
                            // CheckForChanges from echoing a command back to the actor that just
                            // reported its state.
                            ProcHeight = -2;
                            ProcLamPos = -2;
                            // VisiHeight -1 together with Direction "--" marks the shutter as
                            // standing still.
                            VisiHeight = -1;
                            Direction = "--";
                            // A non-intelligent actor has no real position, so scripts are told -1
                            // to mark the height as unknown after a stop.
                            if (intelligent == false)
                            {
                                ExecutePrgHeight(-1);
                            }
                            break;
                        }
                    // Only non-intelligent shutters treat tilt events as slat positions; an
                    // intelligent one waits for a telegram that carries a LamPos.
                    case "TD":
                        {
                            if (intelligent == false)
                            {
                                ActLamPos = 0;
                                ExecutePrgLamPos(0);
                            }
                            break;
                        }
                    case "TU":
                        {
                            if (intelligent == false)
                            {
                                ActLamPos = 255;
                                ExecutePrgLamPos(255);
                            }
                            break;
                        }
                    // HL reports a position without movement; unlike ST it touches neither
                    // direction nor VisiHeight, but it does clear both pending requests.
                    case "HL":
                        {
                            if (shutterTelegram.Height >= 0)
                            {
                                ActHeight = (int)Math.Round(shutterTelegram.Height * 255);
                                ExecutePrgHeight(ActHeight);
                            }
                            if (shutterTelegram.LamPos >= 0)
                            {
                                ActLamPos = (int)Math.Round(shutterTelegram.LamPos * 255);
                                ExecutePrgLamPos(ActLamPos);
                            }
                            // Clearing the requests keeps CheckForChanges from sending the
                            // reported position back as a new command.
                            ProcHeight = -2;
                            ProcLamPos = -2;
                            break;
                        }
                }
                // Write to log:
                string logText = "Shutter change received [" + shutterTelegram.AddressFrom + "." + shutterTelegram.Channel.ToString() + "] -> " + shutterTelegram.Command;
                // A telegram carrying a height proves the actor reports positions, so the shutter
                // is switched to intelligent mode and the height and slat controls are enabled
                // once.
                if (shutterTelegram.Height >= 0)
                {
                    // Height and LamPos are fractions; 0.423 is logged as "42.3%".
                    logText += " (Height=" + (shutterTelegram.Height * 100).ToString("0.0") + "%, LamPos=" + (shutterTelegram.LamPos * 100).ToString("0.0") + "%)"; ;
                    if (intelligent == false)
                    {
                        // Done only on the first telegram with a height, because later telegrams
                        // see intelligent already true.
                        IsIntelligent = true;
                        WriteBooleanText("DontShowConfigLamPos", false);
                        HeightDisabled = false;
                        LamPosDisabled = false;
                    }
                }
                LogAction(logText);
                // Updated for every shutter change telegram, whatever its command.
                ActTime = DateTime.Now;
            }
            else
            {
                // Config telegrams carry one named setting at a time; values arrive in
                // milliseconds or as a flag.
                if (telegram is KissNetEventShutterConfig)
                {
                    var config = (KissNetEventShutterConfig)telegram;
                    // The raw telegram is logged before parsing, so even values that fail to parse
                    // are recorded.
                    LogAction("Shutter config received -> " + config.OriginalRawDataWithoutCr);
                    // String.Equals on an instance compares ordinally and with case, so
                    // "timetoheightdn" would match no branch.
                    if (config.Config.Equals("TimeToHeightDn"))
                    {
                        int time;
                        if (int.TryParse(config.Value, out time) == false)
                        {
                            // An unparsable value is stored as 0 rather than rejecting the
                            // telegram.
                            time = 0;
                        }
                        // The actor reports milliseconds while the file stores seconds; 12500 is
                        // stored as "12.50". The matching "Last" file is written too, so
                        // CheckTimeVerticalRunAndRotation sees no difference and does not send the
                        // value straight back.
                        WriteText(LowPriorityFiles.TimeToHeightDn, (time / 1000f).ToString("0.00"));
                        WriteText("Last" + LowPriorityFiles.TimeToHeightDn, ReadText(LowPriorityFiles.TimeToHeightDn, ""));
                    }
                    else
                    {
                        // Same conversion as TimeToHeightDn: milliseconds in, seconds with two
                        // decimals out.
                        if (config.Config.Equals("TimeToHeightUp"))
                        {
                            int time;
                            if (int.TryParse(config.Value, out time) == false)
                            {
                                time = 0;
                            }
                            WriteText(LowPriorityFiles.TimeToHeightUp, (time / 1000f).ToString("0.00"));
                            WriteText("Last" + LowPriorityFiles.TimeToHeightUp, ReadText(LowPriorityFiles.TimeToHeightUp, ""));
                        }
                        else
                        {
                            // Slat timings follow the same scheme; 1500 ms is stored as "1.50".
                            if (config.Config.Equals("TimeToLamPosDn"))
                            {
                                int time;
                                if (int.TryParse(config.Value, out time) == false)
                                {
                                    time = 0;
                                }
                                WriteText(LowPriorityFiles.TimeToLamPosDn, (time / 1000f).ToString("0.00"));
                                WriteText("Last" + LowPriorityFiles.TimeToLamPosDn, ReadText(LowPriorityFiles.TimeToLamPosDn, ""));
                            }
                            else
                            {
                                if (config.Config.Equals("TimeToLamPosUp"))
                                {
                                    int time;
                                    if (int.TryParse(config.Value, out time) == false)
                                    {
                                        time = 0;
                                    }
                                    WriteText(LowPriorityFiles.TimeToLamPosUp, (time / 1000f).ToString("0.00"));
                                    WriteText("Last" + LowPriorityFiles.TimeToLamPosUp, ReadText(LowPriorityFiles.TimeToLamPosUp, ""));
                                }
                                else
                                {
                                    // Both files get the same "1" or "0", so the next config check
                                    // sees no pending change.
                                    if (config.Config.Equals("DirChange"))
                                    {
                                        // Accepts "true" in any case or "1"; anything else is
                                        // stored as off.
                                        bool dirChange = (config.Value.Trim().ToLower() == "true" || config.Value.Trim() == "1");
                                        WriteText(LowPriorityFiles.DirChange, dirChange ? "1" : "0");
                                        WriteText("Last" + LowPriorityFiles.DirChange, dirChange ? "1" : "0");
                                    }
                                    else
                                    {
                                        // The bus name uses "InMs" while the file name is spelled
                                        // ChangeDirTimeinMS; this value stays in milliseconds and
                                        // is not converted.
                                        if (config.Config.Equals("ChangeDirTimeInMs"))
                                        {
                                            int ChangeDirTime;
                                            if (int.TryParse(config.Value, out ChangeDirTime) == false)
                                            {
                                                ChangeDirTime = 0;
                                            }
                                            // ToString() + string.Empty gives the same text as
                                            // ToString(); for example 500 is stored as "500".
                                            WriteText(LowPriorityFiles.ChangeDirTimeinMS, ChangeDirTime.ToString() + string.Empty);
                                            WriteText("Last" + LowPriorityFiles.ChangeDirTimeinMS, ReadText(LowPriorityFiles.ChangeDirTimeinMS, ""));
                                        }
                                        else
                                        {
                                            // Stored in milliseconds without conversion, like
                                            // ChangeDirTimeinMS.
                                            if (config.Config.Equals("DelayTimeInMs"))
                                            {
                                                int DelayTime;
                                                if (int.TryParse(config.Value, out DelayTime) == false)
                                                {
                                                    DelayTime = 0;
                                                }
                                                WriteText(LowPriorityFiles.DelayTimeInMs, DelayTime.ToString() + string.Empty);
                                                WriteText("Last" + LowPriorityFiles.DelayTimeInMs, ReadText(LowPriorityFiles.DelayTimeInMs, ""));
                                            }
                                        }
                                    }
                                }
                            }
                        }
                    }
                }
            }
            // Subclass results are appended for every telegram that gets past the address and
            // existence checks, including ones handled above.
            result.Add(ProcessSpecificTelegram(telegram));
            return result;
        }

        /// <summary>
        /// Hook for subclasses; the base returns an empty KissNetTelegrams.
        /// </summary>
        public virtual KissNetTelegrams ProcessSpecificTelegram(KissNetTelegram telegram)
        {
            return new KissNetTelegrams();
        }

        /// <summary>
        /// High-priority files are checked on every call; low-priority ones are checked at most
        /// once per second unless forceNoPriorityCheck is set.
        /// </summary>
        public bool HasChanges(bool forceNoPriorityCheck = false, Hashtable listOfFileChanges = null)
        {
            // The field-name sets are static and built lazily from the first instance, so they are
            // shared by every shutter.
            if (ListHighPriorityFiles == null)
            {
                // Built from this instance's file-name object, which the constructor set to
                // HighPriorityFiles.
                ListHighPriorityFiles = KissNetHelper.GetAllFieldsFromClass(highPriorityFiles);
            }
            if (ListLowPriorityFiles == null)
            {
                ListLowPriorityFiles = KissNetHelper.GetAllFieldsFromClass(lowPriorityFiles);
            }
            foreach (string fileName in ListHighPriorityFiles)
            {
                // Names are kept without extension and ".txt" is appended; listOfFileChanges is
                // passed through to HasFileChanged unchanged.
                if (HasFileChanged(fileName, ".txt", listOfFileChanges))
                {
                    return true;
                }
            }
            // forceNoPriorityCheck bypasses the one-second throttle but still resets its
            // timestamp.
            if (forceNoPriorityCheck || (DateTime.Now - _lowPriorityTimeLastCheck).TotalMilliseconds > _lowPriorityTimeIntervalInMs)
            {
                // The timestamp is updated before the scan, so a low-priority change found on this
                // pass stops the loop early and later files wait for the next interval.
                _lowPriorityTimeLastCheck = DateTime.Now;
                foreach (string fileName in ListLowPriorityFiles)
                {
                    if (HasFileChanged(fileName, ".txt", listOfFileChanges))
                    {
                        return true;
                    }
                }
            }
            // False means no watched file changed, or the low-priority files were skipped because
            // of the throttle.
            return false;
        }

        /// <summary>
        /// Steps run in a fixed order: stop or height request, then slat request, then timing
        /// settings, then the subclass hook. forceAll resends all timing settings even when nothing
        /// changed.
        /// </summary>
        public KissNetTelegrams CheckForChanges(bool forceAll)
        {
            var telegrams = new KissNetTelegrams();
            // A disabled or missing shutter sends nothing and keeps its pending requests for a
            // later call.
            if (Exists() == false || Disabled)
            {
                return telegrams;
            }

            // ProcHeight -1 is a stop request, -2 means nothing pending, 0 to 255 is a target
            // height.
            if (ProcHeight == -1)
            {
                // STOP command
                ProcHeight = -2;
                // A stop also drops any pending slat request, so the slat block below sends
                // nothing in this pass.
                ProcLamPos = -2;
                Direction = "--";
                LogAction("Shutter changed on HouseBase [" + Address + "." + Channel.ToString() + "] -> STOP");
                // Height and LamPos are given as -1 here, as for UP and DN; only HL gets real
                // values set after construction.
                telegrams.Add(new KissNetCommandShutterSet(GlobalParameters.CloudAddress, Address, Channel, "ST", -1, -1));
            }
            else
            {
                // Reached for any ProcHeight other than -1 and -2, normally a target from 0 to
                // 255.
                if (ProcHeight != -2)
                {
                    // New height
                    string commandType;
                    // Full close is sent as a plain DN; a non-intelligent actor gets DN for height
                    // 0 whatever the slat target, since it cannot take positions.
                    if (ProcHeight == 0 && (ProcLamPos == 0 || IsIntelligent == false))
                    {
                        // Example: ProcHeight 0 and ProcLamPos 0 give DN; ProcHeight 0 with
                        // ProcLamPos 128 on an intelligent shutter falls through to HL.
                        Direction = "DN";
                        VisiHeight = 0;
                        commandType = "DN";
                    }
                    else if ((ProcHeight == 255 && ProcLamPos == 255) || IsIntelligent == false)
                    {
                        // Note that every non-intelligent target other than the DN case ends here,
                        // so such an actor gets UP for any height above 0.
                        Direction = "UP";
                        VisiHeight = 255;
                        commandType = "UP";
                    }
                    else
                    {
                        // For a position command, Direction is only set when the target differs
                        // from the current height; an equal target keeps the previous Direction.
                        if (ProcHeight > ActHeight)
                        {
                            Direction = "UP";
                        }
                        if (ProcHeight < ActHeight)
                        {
                            Direction = "DN";
                        }
                        // Example: ProcHeight 100 with ActHeight 200 sets Direction to DN and
                        // sends HL with Height 100/255 ≈ 0.392.
                        commandType = "HL";
                    }
                    if (commandType == "DN" || commandType == "UP")
                    {
                        LogAction("Shutter changed on HouseBase [" + Address + "." + Channel.ToString() + "] -> " + Direction);
                        telegrams.Add(new KissNetCommandShutterSet(GlobalParameters.CloudAddress, Address, Channel, commandType, -1, -1));
                    }
                    else
                    {
                        // The constructor gets -1 for both values, and only the non-negative
                        // requests are written into the telegram below.
                        var telegram = new KissNetCommandShutterSet(GlobalParameters.CloudAddress, Address, Channel, commandType, -1, -1);
                        if (ProcHeight >= 0)
                        {
                            // Heights are scaled back to the 0..1 fraction the actor expects; 128
                            // becomes 128/255 ≈ 0.502.
                            telegram.Height = ProcHeight / 255f;
                        }
                        if (ProcLamPos >= 0)
                        {
                            telegram.LamPos = ProcLamPos / 255f;
                        }
                        // Height and LamPos are logged as percentages; a target of 255 shows as
                        // "100.0%".
                        LogAction("Shutter changed on HouseBase [" + Address + "." + Channel.ToString() + "] -> " + commandType + " (Height=" + (telegram.Height * 100).ToString("0.0") + "%, LamPos=" + (telegram.LamPos * 100).ToString("0.0") + "%)");
                        telegrams.Add(telegram);
                    }
                    // ActTime marks when the command was sent, as ProcessTelegram does for reports
                    // received.
                    ActTime = DateTime.Now;
                    // Requests are cleared after sending so each one produces exactly one command.
                    ProcHeight = -2;
                    ProcLamPos = -2;
                    // Keeps LastDirection in step with the command just sent, so a later ST
                    // telegram without a height can infer the end position.
                    LastDirection = Direction;
                }
            }
            // Runs after the height branch; since that branch resets ProcLamPos, this only sends a
            // slat command when no height command was issued in the same pass.
            if (ProcLamPos != -2)
            {
                // Lamela pos changed
                if (IsIntelligent)
                {
                    // Only LamPos is filled in; the height passed to the constructor stays at -1.
                    var telegram = new KissNetCommandShutterSet(GlobalParameters.CloudAddress, Address, Channel, "HL", -1, -1);
                    if (ProcLamPos >= 0)
                    {
                        telegram.LamPos = ProcLamPos / 255f;
                    }
                    // Unlike the other command paths, this one writes no log entry.
                    telegrams.Add(telegram);
                }
                else
                {
                    // A non-intelligent actor only knows tilt down or up: 0 maps to TD, any other
                    // value to TU.
                    LogAction("Shutter changed on HouseBase [" + Address + "." + Channel.ToString() + "] -> " + (ProcLamPos == 0 ? "TD" : "TU"));
                    // Only 0 means tilt down; a slat target of 1 or 254 sends TU just like 255.
                    telegrams.Add(new KissNetCommandShutterSet(GlobalParameters.CloudAddress, Address, Channel, ProcLamPos == 0 ? "TD" : "TU", -1, -1));
                }
                ActTime = DateTime.Now;
                // Cleared after sending so the same slat request is never sent twice.
                ProcLamPos = -2;
            }
            // Check also shutter config changes
            if (forceAll || HasFileChanged(LowPriorityFiles.TimeToHeightDn, ".txt") || HasFileChanged(LowPriorityFiles.TimeToHeightUp, ".txt") || HasFileChanged(LowPriorityFiles.TimeToLamPosDn, ".txt") || HasFileChanged(LowPriorityFiles.TimeToLamPosUp, ".txt") || HasFileChanged(LowPriorityFiles.ChangeDirTimeinMS, ".txt") || HasFileChanged(LowPriorityFiles.DelayTimeInMs, ".txt") || HasFileChanged(LowPriorityFiles.DirChange, ".txt"))
            {
                // forceAll is passed on as forceSend, so a forced pass sends all seven settings
                // even if no file changed.
                CheckTimeVerticalRunAndRotation(telegrams, forceAll);
            }
            // Runs on every call that gets past the exists and disabled check, even when nothing
            // above was sent.
            CheckForSpecificChanges(telegrams, forceAll);
            return telegrams;
        }

        /// <summary>
        /// Hook for subclasses to add their own outgoing telegrams to the shared list; the base
        /// adds none.
        /// </summary>
        public virtual void CheckForSpecificChanges(KissNetTelegrams telegrams, bool forceAll)
        {

        }

        /// <summary>
        /// File names for position values; HasChanges checks them on every call.
        /// </summary>
        public class HighPriorityFiles : KissNetHelper.PriorityFilesEmptyClass
        {
            public static string ProcHeight = "ProcHeight";
            public static string ActHeight = "ActHeight";
            public static string ProcLamPos = "ProcLamPos";
            public static string ActLamPos = "ActLamPos";
        }

        /// <summary>
        /// File names for actor timing settings; HasChanges checks them at most once per second,
        /// and CheckForChanges compares each with its "Last" copy.
        /// </summary>
        public class LowPriorityFiles : KissNetHelper.PriorityFilesEmptyClass
        {
            public static string TimeToHeightDn = "TimeToHeightDn";
            public static string TimeToHeightUp = "TimeToHeightUp";
            public static string TimeToLamPosDn = "TimeToLamPosDn";
            public static string TimeToLamPosUp = "TimeToLamPosUp";
            public static string ChangeDirTimeinMS = "ChangeDirTimeinMS";
            public static string DelayTimeInMs = "DelayTimeInMs";
            public static string DirChange = "DirChange";
        }


        /// <summary>
        /// Converts the stored second values to milliseconds, e.g. "12.50" becomes 12500. Missing
        /// files default to 60 s for travel and 1.5 s for slats, while missing "Last" files default
        /// to 0, so a new shutter differs and sends once.
        /// </summary>
        private void CheckTimeVerticalRunAndRotation(KissNetTelegrams telegrams, bool forceSend = false)
        {
            // Read values
            int TimeToHeightDn = (int)Math.Round(ReadFloatText(LowPriorityFiles.TimeToHeightDn, 60) * 1000);
            int TimeToHeightDn_sent = (int)Math.Round(ReadFloatText("Last" + LowPriorityFiles.TimeToHeightDn, 0) * 1000);
            int TimeToHeightUp = (int)Math.Round(ReadFloatText(LowPriorityFiles.TimeToHeightUp, 60) * 1000);
            int TimeToHeightUp_sent = (int)Math.Round(ReadFloatText("Last" + LowPriorityFiles.TimeToHeightUp, 0) * 1000);
            int TimeToLamPosDn = (int)Math.Round(ReadFloatText(LowPriorityFiles.TimeToLamPosDn, 1.5f) * 1000);
            int TimeToLamPosDn_sent = (int)Math.Round(ReadFloatText("Last" + LowPriorityFiles.TimeToLamPosDn, 0) * 1000);
            int TimeToLamPosUp = (int)Math.Round(ReadFloatText(LowPriorityFiles.TimeToLamPosUp, 1.5f) * 1000);
            int TimeToLamPosUp_sent = (int)Math.Round(ReadFloatText("Last" + LowPriorityFiles.TimeToLamPosUp, 0) * 1000);

            // Read as a whole number of milliseconds, with no scaling unlike the four times above;
            // the default is 500.
            int ChangeDirTime = ReadIntegerText(LowPriorityFiles.ChangeDirTimeinMS, 500);
            int ChangeDirTime_sent = ReadIntegerText("Last" + LowPriorityFiles.ChangeDirTimeinMS, 0);
            int DelayTime = ReadIntegerText(LowPriorityFiles.DelayTimeInMs, 0);
            int DelayTime_sent = ReadIntegerText("Last" + LowPriorityFiles.DelayTimeInMs, 0);
            // The flag takes part only in the difference test; on its own it never meets the "at
            // least one timing is positive" rule.
            bool DirChange = ReadBooleanText(LowPriorityFiles.DirChange, false);
            bool DirChange_sent = ReadBooleanText("Last" + LowPriorityFiles.DirChange, false);

            // Sends only when at least one timing is positive and anything differs from what was
            // last sent; forceSend overrides both checks. All seven values are always sent
            // together.
            if (forceSend || ((TimeToHeightDn > 0 || TimeToHeightUp > 0 || TimeToLamPosDn > 0 || TimeToLamPosUp > 0
                    || ChangeDirTime > 0)
                    && (TimeToHeightDn != TimeToHeightDn_sent || TimeToHeightUp != TimeToHeightUp_sent || TimeToLamPosDn != TimeToLamPosDn_sent || TimeToLamPosUp != TimeToLamPosUp_sent
                        || ChangeDirTime != ChangeDirTime_sent || DelayTime != DelayTime_sent || DirChange != DirChange_sent)))
            {
                // The setting names match the ones ProcessTelegram parses, so a value reported by
                // the actor and one sent to it use the same keys.
                telegrams.Add(new KissNetCommandShutterConfig(GlobalParameters.CloudAddress, Address, Channel, "TimeToHeightDn", TimeToHeightDn.ToString() + string.Empty));
                telegrams.Add(new KissNetCommandShutterConfig(GlobalParameters.CloudAddress, Address, Channel, "TimeToHeightUp", TimeToHeightUp.ToString() + string.Empty));
                telegrams.Add(new KissNetCommandShutterConfig(GlobalParameters.CloudAddress, Address, Channel, "TimeToLamPosDn", TimeToLamPosDn.ToString() + string.Empty));
                telegrams.Add(new KissNetCommandShutterConfig(GlobalParameters.CloudAddress, Address, Channel, "TimeToLamPosUp", TimeToLamPosUp.ToString() + string.Empty));
                telegrams.Add(new KissNetCommandShutterConfig(GlobalParameters.CloudAddress, Address, Channel, "ChangeDirTimeInMs", ChangeDirTime.ToString() + string.Empty));
                telegrams.Add(new KissNetCommandShutterConfig(GlobalParameters.CloudAddress, Address, Channel, "DelayTimeInMs", DelayTime.ToString() + string.Empty));
                telegrams.Add(new KissNetCommandShutterConfig(GlobalParameters.CloudAddress, Address, Channel, "DirChange", DirChange ? "1" : "0"));
                // One combined log line covers all seven telegrams.
                LogAction("Send shutter config to actor: TimeToHeightUp = " + TimeToHeightUp.ToString() + "ms, TimeToHeighDown = " + TimeToHeightDn.ToString() + "ms, TimeToLamPosUp = " + TimeToLamPosUp.ToString() + "ms, TimeToLamPosDown = " + TimeToLamPosDn.ToString() + "ms, DelayTime = " + DelayTime.ToString() + "ms, ChangeDirTime = " + ChangeDirTime.ToString() + "ms, DirChange = " + DirChange.ToString());
                // The "Last" files copy the raw file text, so the next comparison uses the same
                // rounding as the current values.
                WriteText("Last" + LowPriorityFiles.TimeToHeightDn, ReadText(LowPriorityFiles.TimeToHeightDn, string.Empty));
                WriteText("Last" + LowPriorityFiles.TimeToHeightUp, ReadText(LowPriorityFiles.TimeToHeightUp, string.Empty));
                WriteText("Last" + LowPriorityFiles.TimeToLamPosDn, ReadText(LowPriorityFiles.TimeToLamPosDn, string.Empty));
                WriteText("Last" + LowPriorityFiles.TimeToLamPosUp, ReadText(LowPriorityFiles.TimeToLamPosUp, string.Empty));
                WriteText("Last" + LowPriorityFiles.ChangeDirTimeinMS, ReadText(LowPriorityFiles.ChangeDirTimeinMS, string.Empty));
                WriteText("Last" + LowPriorityFiles.DelayTimeInMs, ReadText(LowPriorityFiles.DelayTimeInMs, string.Empty));
                // DirChange is stored here as "True"/"False", whereas the receive path writes
                // "1"/"0"; both are read through ReadBooleanText.
                WriteText("Last" + LowPriorityFiles.DirChange, (ReadBooleanText(LowPriorityFiles.DirChange, false).ToString()));
            }
        }

        /// <summary>
        /// The height handed to the script runs from 0 to 255, or -1 when a stop leaves a
        /// non-intelligent shutter's position unknown.
        /// </summary>
        private void ExecutePrgHeight(int height)
        {
            // Scripts run only when Prg_Height has text, so shutters without a script skip the
            // script runner.
            if (string.IsNullOrWhiteSpace(ReadText("Prg_Height", "")) == false)
            {
                // The shutter is passed as both the first and the third argument of RunScript.
                ScriptRunnerHelper.RunScript(this, "Prg_Height", this, null, height);
            }
        }

        /// <summary>
        /// Same as ExecutePrgHeight but for the slat script, with values from 0 to 255.
        /// </summary>
        private void ExecutePrgLamPos(int lamPos)
        {
            if (string.IsNullOrWhiteSpace(ReadText("Prg_LamPos", "")) == false)
            {
                ScriptRunnerHelper.RunScript(this, "Prg_LamPos", this, null, lamPos);
            }
        }

        /* FIND */

        public static List<KissNetShutter> FindShutters(HBRoot hbRoot, string interfaceName, string deviceAddress = "", string address = "", int channel = -1)
        {
            // A null or missing root gives an empty list rather than an exception.
            if (hbRoot == null || hbRoot.Exists() == false)
            {
                return new List<KissNetShutter>();
            }

            var shutters = new List<KissNetShutter>();
            foreach (var shutter in FindAll(hbRoot.HouseBasePath))
            {
                // Interface name and device address are checked on the base shutter record before
                // a KissNet device object is created for it.
                if (KissNetHelper.CheckInterfaceAndDeviceAddress(interfaceName, deviceAddress, shutter))
                {
                    // The created device goes through a direct cast to KissNetShutter, so a
                    // subclass object is kept with its own type.
                    KissNetShutter cShutter = (KissNetShutter)KissNetHelper.CreateKissNetDevice(shutter, shutter.DeviceAddress);
                    // Devices that could not be created (null) are left out, as are those failing
                    // the address and channel filter.
                    if (cShutter != null && KissNetHelper.CheckAddressAndChannel(address, channel, cShutter))
                    {
                        shutters.Add(cShutter);
                    }
                }
            }
            return shutters;
        }

        /// <summary>
        /// Scans each house base's Actors\Shutter directory and keeps the nodes whose Interface
        /// file names a KissNet interface, ignoring case.
        /// </summary>
        public static List<KeyValuePair<KissNetShutter, string>> FindShutters(List<string> houseBases)
        {
            var shutterList = new List<KeyValuePair<KissNetShutter, string>>();
            foreach (string houseBase in houseBases)
            {
                foreach (var node in new HBNode(Path.Combine(houseBase, "Actors", "Shutter")).SubNodes)
                {
                    string _interface = node.ReadText("Interface", "");
                    // The interface list is fetched again for each node.
                    if (KissNetHelper.GetListOfKissNetInterfaces().Any(o => o.Equals(_interface, StringComparison.CurrentCultureIgnoreCase)))
                    {
                        // A plain KissNetShutter is created here, not through CreateKissNetDevice
                        // as in the other overload, so subclass behaviour is not picked up.
                        KissNetShutter shutter = new KissNetShutter(node.HouseBasePath);
                        // The value is the last path segment of the house base, used as its
                        // identifier in the cache.
                        shutterList.Add(new KeyValuePair<KissNetShutter, string>(shutter, houseBase.Substring(houseBase.LastIndexOf(@"\") + 1)));
                    }
                }
            }
            return shutterList;
        }

        /// <summary>
        /// Cache entry that pairs a shutter with its device address and house base identifier.
        /// </summary>
        public class MemoryCloudShutter : KissNetHelper.MemoryCloudDevice
        {
            public MemoryCloudShutter() : base()
            {
                // Sets the entry type to Shutter so cache users can tell shutters from other
                // device entries.
                Type = HouseBaseData.Enum.HouseBaseType.Shutter;
            }

            public KissNetShutter CloudShutter { get; set; }
        }

        /// <summary>
        /// One cache entry per shutter found by the list-based FindShutters, in the same order.
        /// </summary>
        public static List<MemoryCloudShutter> CachedList(List<string> houseBases)
        {
            var devices = new List<MemoryCloudShutter>();
            foreach (var shutter in FindShutters(houseBases))
            {
                // HouseBaseGuid is the text after the last backslash: "C:\Data\Home1" gives
                // "Home1", and a path without a backslash is used whole, since LastIndexOf returns
                // -1.
                devices.Add(new MemoryCloudShutter() { DeviceAddress = shutter.Key.DeviceAddress, CloudShutter = shutter.Key, HouseBaseGuid = shutter.Value });
            }
            return devices;
        }

        #region IKissNetDevice implementation

        /// <summary>
        /// The explicit interface members only forward to the matching base class members.
        /// </summary>
        string IKissNetDevice.Description
        {
            get
            {
                return Description;
            }
            set
            {
                Description = value;
            }
        }

        string IKissNetDevice.DeviceAddress
        {
            get
            {
                return DeviceAddress;
            }
            set
            {
                DeviceAddress = value;
            }
        }

        string IKissNetDevice.HouseBasePath
        {
            get
            {
                return HouseBasePath;
            }
        }

        string IKissNetDevice.PosP
        {
            get
            {
                return PosP;
            }
            set
            {
                PosP = value;
            }
        }

        string IKissNetDevice.PosRoom
        {
            get
            {
                return PosRoom;
            }
            set
            {
                PosRoom = value;
            }
        }

        /// <summary>
        /// Forwards to the base Exists, which ProcessTelegram and CheckForChanges also use to
        /// ignore shutters whose directory is gone.
        /// </summary>
        bool IKissNetDevice.Exists()
        {
            return Exists();
        }

        #endregion
    }
}
