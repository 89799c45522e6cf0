/*
 * Links a HouseBase color dimmer node to KissNet telegrams in both directions. InstantiateDimmer
 * finds or creates the node, filling it from the "Cloud.ColorDimmer" template, and writes its
 * address, channel, description and layout position. The FindDimmers overloads and CachedList list
 * existing nodes. Incoming event telegrams go through ProcessTelegram, which turns HSV into the
 * Proc values, copies changes into the Act values and runs the "Prg" script. Outgoing changes are
 * found by polling: HasChanges watches backing text files, and CheckForChanges turns any Proc/Act
 * difference into a KissNetCommandColorDimmerSet. Subclasses extend both paths through
 * ProcessSpecificTelegram and CheckForSpecificChanges.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.IO;
using System.Drawing;
using System.Linq;
using KissNetData;
using KissNetData.Command;
using KissNetData.Event;
using HouseBaseData;
using HouseBaseData.Actors;
using HouseBaseData.Controls.Devices;
using HouseBaseData.Enum;
using InterfacesAndClasses2.Helper;
using altaVio.Graphics;
using KissNetDevice.Helper;

namespace KissNetDevice.KissNetActorsAndSensorsElements
{
    public class KissNetColorDimmer : HBDimmer, IKissNetDevice
    {
        /// <summary>
        /// int.MinValue marks the channel as not loaded yet, so the Channel getter reads it from
        /// storage once, defaulting to 1.
        /// </summary>
        private int _channel = int.MinValue;
        /// <summary>
        /// Cached copy of the stored address; a null or whitespace value makes every read go back
        /// to storage.
        /// </summary>
        private string _address;
        /// <summary>
        /// Starts at construction time, so the first unforced low-priority check in HasChanges
        /// happens only after 1000 ms have passed.
        /// </summary>
        private DateTime _lowPriorityTimeLastCheck = DateTime.Now;
        private const int _lowPriorityTimeIntervalInMs = 1000;

        /// <summary>
        /// Static, so one set is shared by every instance. It is built on the first HasChanges call
        /// from that instance's highPriorityFiles object.
        /// </summary>
        protected static HashSet<string> ListHighPriorityFiles;
        protected static HashSet<string> ListLowPriorityFiles;
        /// <summary>
        /// These initial values are replaced in the constructor. HasChanges derives the watched
        /// file sets from these objects through KissNetHelper.GetAllFieldsFromClass.
        /// </summary>
        protected KissNetHelper.PriorityFilesEmptyClass highPriorityFiles = new KissNetHelper.PriorityFilesEmptyClass();
        protected KissNetHelper.PriorityFilesEmptyClass lowPriorityFiles = new KissNetHelper.PriorityFilesEmptyClass();

        public KissNetColorDimmer(string houseBasePath) : base(houseBasePath)
        {
            highPriorityFiles = new HighPriorityFiles();
            lowPriorityFiles = new LowPriorityFiles();
        }

        #region Class Variables

        public string Address
        {
            get
            {
                // A blank cached value is not kept, so an empty stored address is read again on
                // each access.
                if (String.IsNullOrWhiteSpace(_address))
                    _address = ReadText("Address", "");
                return _address;
            }
            set
            {
                _address = value;
                // Writes through at once, keeping the cache and the "Address" entry the same.
                WriteText("Address", value);
            }
        }

        public int Channel
        {
            get
            {
                if (_channel == int.MinValue)
                    _channel = ReadIntegerText("Address_Channel", 1);
                return _channel;
            }
            set
            {
                _channel = value;
                WriteText("Address_Channel", value.ToString());
            }
        }

        public DateTime HeartBeat
        {
            // Not cached: each read parses the stored text in the given format, and falls back to
            // DateTime.MinValue.
            get { return ReadDateTimeText("HeartBeat", DateTime.MinValue, "dd.MM.yyyy HH:mm:ss"); }
            set { WriteDateTimeText("HeartBeat", value); }
        }

        #endregion

        #region Instantiation

        /// <summary>
        /// Updates the dimmer if it exists, or creates it. A node counts as a match if its address
        /// matches case-insensitively and its channel matches; if several match, the last one found
        /// wins. Address, channel, description and floor are always rewritten, even on a node that
        /// already existed.
        /// </summary>
        public static KissNetColorDimmer InstantiateDimmer(string houseBaseRoot, string deviceAddress, string address,
            int channel, string floor, string description = "", string room = "")
        {
            KissNetColorDimmer cloudDimmer = null;

            // If this dimmer already exists, modify it, else create it
            var colorDimmers = KissNetHelper.GetListOfKissNetInterfaces().SelectMany(interfaceName => FindDimmers(new HBRoot(houseBaseRoot), interfaceName, deviceAddress));
            foreach (var d in colorDimmers)
                if (String.Equals(address, d.Address, StringComparison.CurrentCultureIgnoreCase) && channel == d.Channel)
                    cloudDimmer = d;

            var manProdDevInfo = KissNetHelper.GetManufacturerAndDeviceInfo(deviceAddress);
            if (cloudDimmer == null)
            {
                var name = manProdDevInfo.ProductId + "_colorDimmer_" + manProdDevInfo.DeviceId;
                // Starts at 1 and is pre-incremented, so the first extra name ends in "_2", then
                // "_3", until a free path is found.
                int i = 1;
                cloudDimmer = new KissNetColorDimmer(Path.Combine(houseBaseRoot, "Actors", "Dimmer", name));
                while (cloudDimmer.Exists())
                    cloudDimmer = new KissNetColorDimmer(
                        Path.Combine(houseBaseRoot, "Actors", "Dimmer", name + "_" + (++i)));
                InstantiateFromTemplate(Path.Combine(TemplatesRoot, "Cloud.ColorDimmer"),
                    cloudDimmer.HouseBasePath);
                // The horizontal position comes from the channel and is capped at 500. For
                // example, channel 1 gives 130px and channel 8 gives 585, which is capped to
                // 500px.
                cloudDimmer.WriteText("PosX", (Math.Min((channel + 1)*65, 500)) + "px");
                // Uses the device id hash so dimmers on one device share a row. The remainder 0–99
                // puts the position at 70 to 169 px.
                int posY = 70 + (Math.Abs(manProdDevInfo.DeviceId.GetHashCode())%100);
                cloudDimmer.WriteText("PosY", posY + "px");
            }

            // Also runs for an existing dimmer, so a rediscovered node takes the current
            // addressing.
            cloudDimmer.DeviceAddress = deviceAddress;
            cloudDimmer.Address = address;
            cloudDimmer.Channel = channel;
            // A given description is replaced by its language mapping when MapLanguageText returns
            // non-null; otherwise it is stored as is.
            if (!String.IsNullOrWhiteSpace(description))
                cloudDimmer.Description = LanguageHelper.MapLanguageText(description) != null
                    ? LanguageHelper.MapLanguageText(description).ToString()
                    : description;
            else
            {
                // With no description, the cloud device's description is used if that node exists,
                // otherwise the product id.
                HBCloudDevice cloudDevice = new HBCloudDevice(houseBaseRoot, deviceAddress);
                cloudDimmer.UpdateDescription(cloudDevice.Exists() ? cloudDevice.Description : "",
                    manProdDevInfo.ProductId);
            }
            // The floor is written straight to the "PosP" text. The room is only changed when a
            // non-blank one is given.
            cloudDimmer.WriteText("PosP", floor);
            if (!String.IsNullOrWhiteSpace(room))
                cloudDimmer.PosRoom = room;
            return cloudDimmer;
        }

        /// <summary>
        /// An empty description falls back to productId, and the channel is added only above 1. For
        /// example, channel 1 with "Lamp" gives "Dimmer Lamp", and channel 2 gives "Dimmer 2 Lamp".
        /// It reads Channel, so Channel must be set first, as InstantiateDimmer does.
        /// </summary>
        public void UpdateDescription(string description, string productId)
        {
            var desc = description;
            if (String.IsNullOrEmpty(description))
                desc = productId;
            Description = "Dimmer " + desc;
            if (Channel > 1)
                Description = "Dimmer " + Channel + " " + desc;
        }

        #endregion

        #region Overrides of KissNetDevice

        /// <summary>
        /// Any telegram that passes the address check, on a node that exists, re-enables the
        /// dimmer, even if it is not a color change.
        /// </summary>
        public KissNetTelegrams ProcessTelegram(KissNetTelegram telegram, bool doNotCheck = false)
        {
            var resultTelegrams = new KissNetTelegrams();

            // Event telegrams must come from this dimmer's address (compared case-sensitively) and
            // channel, unless doNotCheck is set. Non-event telegrams skip this filter.
            if ((telegram as KissNetEventTelegram) != null && !doNotCheck)
            {
                if (!String.Equals(telegram.AddressFrom, Address, StringComparison.InvariantCulture) ||
                    ((KissNetEventTelegram) telegram).Channel != Channel)
                    return resultTelegrams;
            }

            // If instance not exists, don't process any telegram - this must be created before
            if (!Exists())
                return resultTelegrams;

            // Switch reset to active
            if (Disabled)
                Disabled = false;

            bool executePrg = false;
            bool colorDimmerChangeEvent = telegram is KissNetEventColorDimmerChange;
            if (colorDimmerChangeEvent)
            {
                var colorDimmerChange = (KissNetEventColorDimmerChange) telegram;

                LogAction("Color dimmer change received [" + colorDimmerChange.AddressFrom + "." +
                          colorDimmerChange.Channel + "] -> " + colorDimmerChange.ParamsAsString + 
                          " (channel " + colorDimmerChange.Channel + ")");

                // The Proc values are set from HSV only when Temp is -1. Otherwise the comparisons
                // below use whatever the Proc values already hold.
                if (colorDimmerChange.Temp == -1)
                {
                    var color = new global::altaVio.Graphics.Color(colorDimmerChange.H, colorDimmerChange.S, colorDimmerChange.V,
                        true);
                    ProcColor = System.Drawing.Color.FromArgb((int)color.RedaltaVioLogik, (int)color.GreenaltaVioLogik, (int)color.BluealtaVioLogik);
                    ProcValue = (int) color.ValuealtaVioLogik;
                }

                // LastOnValue is only updated for values above zero, so switching off keeps the
                // last brightness.
                if (ActValue != ProcValue)
                {
                    if(ProcValue > 0)
                        LastOnValue = ProcValue;
                    ActValue = ProcValue;
                    executePrg = true;
                }

                // The color is compared component by component, but the whole ActColor is
                // replaced.
                if (ProcColorR != ActColorR || ProcColorG != ActColorG || ProcColorB != ActColorB)
                {
                    ActColor = ProcColor;
                    executePrg = true;
                }
            }

            // Runs the script at most once, even when both brightness and color changed.
            if (executePrg)
                ExecutePrg();
            // The subclass hook runs for every telegram that gets this far, whether or not
            // anything changed.
            resultTelegrams.Add(ProcessSpecificTelegram(telegram));

            return resultTelegrams;
        }

        public virtual KissNetTelegrams ProcessSpecificTelegram(KissNetTelegram telegram)
        {
            return new KissNetTelegrams();
        }

        /// <summary>
        /// Returns true as soon as one watched file has changed. The high-priority files are
        /// checked on every call. The low-priority files are checked only when forced, or when more
        /// than 1000 ms have passed since the last low-priority check.
        /// </summary>
        public bool HasChanges(bool forceNoPriorityCheck = false, Hashtable listOfFileChanges = null)
        {
            if (ListHighPriorityFiles == null)
                ListHighPriorityFiles = KissNetHelper.GetAllFieldsFromClass(highPriorityFiles, null);
            if (ListLowPriorityFiles == null)
                ListLowPriorityFiles = KissNetHelper.GetAllFieldsFromClass(lowPriorityFiles, null);

            // High priority (every time) checks
            foreach (var file in ListHighPriorityFiles)
                if (HasFileChanged(file, ".txt", listOfFileChanges))
                    return true;

            // Low priority every 1000ms checks
            if (forceNoPriorityCheck ||
                (DateTime.Now - _lowPriorityTimeLastCheck).TotalMilliseconds > _lowPriorityTimeIntervalInMs)
            {
                // The time is reset before the loop, so the 1000 ms wait starts again even if no
                // low-priority file changed. An early high-priority return does not move it.
                _lowPriorityTimeLastCheck = DateTime.Now;

                foreach (var file in ListLowPriorityFiles)
                    if (HasFileChanged(file, ".txt", listOfFileChanges))
                        return true;
            }

            return false;
        }

        /// <summary>
        /// Works in the opposite direction to ProcessTelegram: local edits to the Proc values
        /// become an outgoing set command. The Act values are updated first, so the same change is
        /// not sent again on the next call.
        /// </summary>
        public KissNetTelegrams CheckForChanges(bool forceAll)
        {
            KissNetTelegrams resultTelegrams = new KissNetTelegrams();

            // Don't process any telegram if not enabled
            if (!Exists() || Disabled)
                return resultTelegrams;

            // Each Proc value is read once, so the comparison, the Act update, the log and the
            // command all use the same numbers.
            int procValue = ProcValue;
            int procColorR = ProcColorR;
            int procColorG = ProcColorG;
            int procColorB = ProcColorB;

            // Anything selected changed?
            if (procValue != ActValue || procColorR != ActColorR || procColorG != ActColorG || procColorB != ActColorB)
            {
                // Update current KissNet dimmer variables
                ActValue = procValue;
                ActColorR = procColorR;
                ActColorG = procColorG;
                ActColorB = procColorB;

                double hue, saturation, value;
                global::altaVio.Graphics.Color colorRgb;

                // Value > 0 -> On -> set color and save last color
                if (procValue > 0)
                {
                    // Save last on value
                    LastOnValue = procValue;

                    // On -> take color from new colors
                    colorRgb = new global::altaVio.Graphics.Color(procColorR, procColorG, procColorB, procValue);
                    // Used when the dimmer is on: the HSV values sent come from the new RGB color
                    // and brightness.
                    hue = colorRgb.Hue;
                    saturation = colorRgb.Saturation0to1;
                    value = colorRgb.Value0to1;
                }
                else
                {
                    // Off -> set value to zero (colour don't change)
                    ColorCalculations.ColorToHSV(ActColor, out hue, out saturation, out value);
                    // When off, hue and saturation come from ActColor, whose components were just
                    // set above. Only the brightness is forced to 0.
                    value = 0;
                }

                // Used only for the log line, and formatted with the current culture's number
                // format.
                string hsv = "hsv("+hue+", "+saturation+", "+value+")";

                LogAction("Color dimmer changed on HouseBase [" + Address + "." + Channel + "] -> rgbv(" + procColorR +
                          ", " + procColorG + ", " + procColorB + ", " + procValue + "), sending " + hsv);

                // The script runs before the command is queued, and sees the updated ActValue.
                ExecutePrg();

                // Addressed from the cloud address to this dimmer's address and channel, with the
                // HSV values narrowed to float.
                resultTelegrams.Add(new KissNetCommandColorDimmerSet(GlobalParameters.CloudAddress, Address, Channel,
                    (float) hue, (float) saturation, (float) value));
            }

            // Runs on every enabled call, even when no base change was found.
            CheckForSpecificChanges(resultTelegrams, forceAll);

            return resultTelegrams;
        }

        public virtual void CheckForSpecificChanges(KissNetTelegrams telegrams, bool forceAll)
        {
        }

        #endregion

        #region Objekt methodes from JavaScript

        /// <summary>
        /// Runs the script stored under "Prg" only when that entry is non-blank. The current
        /// ActValue is passed as a float argument.
        /// </summary>
        protected void ExecutePrg()
        {
            float actValue = ActValue;

            string prgOnOff = "Prg";
            if (!String.IsNullOrWhiteSpace(ReadText(prgOnOff, "")))
                ScriptRunnerHelper.RunScript(this, prgOnOff, this, null, actValue);
        }

        #endregion

        #region Finding in HouseBase

        /// <summary>
        /// Returns an empty list when the root is null or missing. Otherwise it keeps only
        /// ColorDimmer nodes that pass the interface/device check, converts each one through
        /// CreateKissNetDevice, and drops null results and those that fail the address/channel
        /// check.
        /// </summary>
        public static List<KissNetColorDimmer> FindDimmers(HBRoot hbRoot, string interfaceName, string deviceAddress = "",
            string address = "", Int32 channel = -1)
        {
            if (hbRoot == null || !hbRoot.Exists())
                return new List<KissNetColorDimmer>();

            List<KissNetColorDimmer> foundDimmers = new List<KissNetColorDimmer>();
            var dimmers = HBDimmer.FindAll(hbRoot.HouseBasePath);
            foreach (var dimmer in dimmers)
            {
                if (dimmer.ColorChanger == HBDimmer.ColorType.ColorDimmer &&
                    KissNetHelper.CheckInterfaceAndDeviceAddress(interfaceName, deviceAddress, dimmer))
                {
                    var foundDimmer = (KissNetColorDimmer) KissNetHelper.CreateKissNetDevice(dimmer,
                        dimmer.DeviceAddress);
                    if (foundDimmer != null && KissNetHelper.CheckAddressAndChannel(address, channel, foundDimmer))
                        foundDimmers.Add(foundDimmer);
                }
            }
            return foundDimmers;
        }

        /// <summary>
        /// Reads the Actors\Dimmer subnodes of each given HouseBase directly. It keeps those whose
        /// Interface matches a KissNet interface, ignoring case, and whose type is ColorDimmer.
        /// Each is paired with the text after the path's last backslash; for example, "C:\HB\abc"
        /// gives "abc". A path with no backslash is used whole.
        /// </summary>
        public static List<KeyValuePair<KissNetColorDimmer, string>> FindDimmers(List<string> houseBases)
        {
            List<KeyValuePair<KissNetColorDimmer, string>> foundColorDimmers = new List<KeyValuePair<KissNetColorDimmer, string>>();
            foreach (var hb in houseBases)
            {
                var dimmersNode = new HBNode(Path.Combine(hb, "Actors", "Dimmer"));
                foreach (var ele in dimmersNode.SubNodes)
                {
                    string _interface = ele.ReadText("Interface", "");
                    if (KissNetHelper.GetListOfKissNetInterfaces().Any(o => o.Equals(_interface, StringComparison.CurrentCultureIgnoreCase)))
                    {
                        var dimmer = new KissNetColorDimmer(ele.HouseBasePath);
                        if (dimmer.ColorChanger != HBDimmer.ColorType.ColorDimmer)
                            continue;
                        foundColorDimmers.Add(new KeyValuePair<KissNetColorDimmer, string>(dimmer, hb.Substring(hb.LastIndexOf(@"\") + 1)));
                    }
                }
            }
            return foundColorDimmers;
        }

        #endregion

        #region Chached color dimmers

        /// <summary>
        /// Cache entry typed as CloudColorDimmer that keeps the dimmer object next to the
        /// base-class fields.
        /// </summary>
        public class MemoryCloudDimmer : KissNetHelper.MemoryCloudDevice
        {
            public MemoryCloudDimmer()
            {
                Type = HouseBaseType.CloudColorDimmer;
            }
            public KissNetColorDimmer CloudDimmer { get; set; }
        }

        /// <summary>
        /// The eight file names watched on every HasChanges call: the Proc and Act values for
        /// brightness and for each RGB component.
        /// </summary>
        public class HighPriorityFiles : KissNetHelper.PriorityFilesEmptyClass
        {
            public static string ProcValue = "ProcValue";
            public static string ActValue = "ActValue";
            public static string ProcColorR = "ProcColorR";
            public static string ActColorR = "ActColorR";
            public static string ProcColorG = "ProcColorG";
            public static string ActColorG = "ActColorG";
            public static string ProcColorB = "ProcColorB";
            public static string ActColorB = "ActColorB";

            public HighPriorityFiles()
            {
            }
        }

        /// <summary>
        /// Declares no names here, so this class adds no low-priority files.
        /// </summary>
        public class LowPriorityFiles : KissNetHelper.PriorityFilesEmptyClass
        {
            public LowPriorityFiles()
            {
            }
        }

        /// <summary>
        /// One entry per color dimmer found. HouseBaseGuid is filled with the last path segment
        /// from FindDimmers.
        /// </summary>
        public static List<MemoryCloudDimmer> CachedList(List<string> houseBases)
        {
            var cloudDimmers = new List<MemoryCloudDimmer>();
            var foundCloudDimmers = FindDimmers(houseBases);
            foreach (var keyValuePair in foundCloudDimmers)
                cloudDimmers.Add(new MemoryCloudDimmer
                {
                    DeviceAddress = keyValuePair.Key.DeviceAddress,
                    CloudDimmer = keyValuePair.Key,
                    HouseBaseGuid = keyValuePair.Value
                });
            return cloudDimmers;
        }

        #endregion

        #region Interface (KissNetDevice) implementation

        /// <summary>
        /// The interface members pass straight through to the inherited HouseBase properties.
        /// </summary>
        string IKissNetDevice.Description
        {
            get { return Description; }
            set { Description = value; }
        }

        string IKissNetDevice.DeviceAddress
        {
            get { return DeviceAddress; }
            set { DeviceAddress = value; }
        }
        string IKissNetDevice.HouseBasePath
        {
            get { return HouseBasePath; }
        }

        string IKissNetDevice.PosP
        {
            get { return PosP; }
            set { PosP = value; }
        }

        string IKissNetDevice.PosRoom
        {
            get { return PosRoom; }
            set { PosRoom = value; }
        }

        bool IKissNetDevice.Exists()
        {
            return Exists();
        }

        #endregion
    }
}
