/*
 * Connects a colour-temperature (CCT) dimmer, kept as text files in a HouseBase node, with a
 * KissNet cloud link in both directions. ProcessTelegram takes incoming event telegrams for the
 * dimmer's own address and channel and writes them into the Proc and Act value, colour and
 * temperature files. It runs the node's Prg script when the actual state changed. CheckForChanges
 * goes the other way: it compares the Proc files with the Act files, copies Proc into Act and
 * builds a command telegram so the same request is not sent twice. HasChanges polls the
 * high-priority file names on every call and the low-priority ones at most once per second. Static
 * helpers find or create dimmer nodes and list them for discovery.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using HouseBaseData;
using HouseBaseData.Actors;
using HouseBaseData.Controls.Devices;
using HouseBaseData.Enum;
using altaVio.Graphics;
using InterfacesAndClasses2.Helper;
using KissNetData;
using KissNetData.Command;
using KissNetData.Event;
using KissNetDevice.Helper;
using ScriptRunner;

namespace KissNetDevice.KissNetActorsAndSensorsElements
{
    public class KissNetCctDimmer : HBDimmer, IKissNetDevice
    {
        #region priority

        /// <summary>
        /// Minimum gap between two low-priority scans in HasChanges, in milliseconds.
        /// </summary>
        private const int _lowPriorityTimeIntervalInMs = 1000;
        /// <summary>
        /// Static, so it is filled once by the first instance that calls HasChanges and then shared
        /// by every instance, including those of derived classes.
        /// </summary>
        protected static HashSet<string> ListHighPriorityFiles;

        protected static HashSet<string> ListLowPriorityFiles;

        #endregion
        /// <summary>
        /// Each public static string names a .txt file of the dimmer node, and its value equals its
        /// name. KissNetHelper.GetAllFieldsFromClass turns these into the high-priority set that
        /// HasChanges checks on every call.
        /// </summary>
        public class HighPriorityFiles : KissNetHelper.PriorityFilesEmptyClass
        {

            #region files

            public static string ProcValue = "ProcValue";
            public static string ActValue = "ActValue";

            #region Color

            public static string ProcColorR = "ProcColorR";
            public static string ActColorR = "ActColorR";

            public static string ProcColorG = "ProcColorG";
            public static string ActColorG = "ActColorG";

            public static string ProcColorB = "ProcColorB";
            public static string ActColorB = "ActColorB";

            #endregion
            #region temperature

            public static string ProcTemperature = "ProcTemperature";
            public static string ActTemperature = "ActTemperature";

            #endregion

            #endregion
          
        }

        /// <summary>
        /// Declares no fields, so the low-priority set built from it is empty and the timed loop in
        /// HasChanges finds nothing to check.
        /// </summary>
        public class LowPriorityFiles : KissNetHelper.PriorityFilesEmptyClass
        {

        }

        private string _address;


        /// <summary>
        ///     real interface address (4 letters as string)
        /// </summary>
        public string Address
        {
            get
            {
                // Reads the file lazily; an empty or whitespace cache is read again from the
                // "Address" file on every get.
                if (string.IsNullOrWhiteSpace(_address))
                {
                    _address = ReadText("Address");
                }
                return _address;
            }
            set
            {
                _address = value;
                // Writes through to the node file so other readers of the HouseBase see the new
                // address.
                WriteText("Address", value);
            }
        }

        /// <summary>
        /// int.MinValue is the marker for "not read yet"; any other value is returned without
        /// touching the file.
        /// </summary>
        private int _channel = int.MinValue;
        /// <summary>
        /// Channel of the cloud. Default is "1".
        /// This is a relative channel only The SAME way Example:
        /// The real device has a and and address "A0" and two channels. The cloud device learned this as "10" and "11".
        /// In the function call we will pass "10" and "1". As the device interprete the channel as relative it will
        /// correctly place "10" back as base and "1" relative as 0 so 10 + 0 (starting with base 0) so it fits in
        /// </summary>
        public int Channel
        {
            get
            {
                if (_channel == int.MinValue)
                {
                    // Passes 1 as the fallback for the "Address_Channel" file.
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
        /// Starts at construction time, so an unforced low-priority scan first happens more than
        /// one second after the object is created.
        /// </summary>
        private DateTime _lowPriorityTimeLastCheck = DateTime.Now;

        public DateTime HeartBeat
        {
            // Not cached: every get reads the "HeartBeat" file again.
            get => ReadDateTimeText("HeartBeat");
            set
            {
                WriteDateTimeText("HeartBeat", value);
            }
        }

     

        /// <summary>
        /// Placeholders only; the constructor replaces both so HasChanges reflects on the concrete
        /// priority classes.
        /// </summary>
        protected KissNetHelper.PriorityFilesEmptyClass highPriorityFiles = new KissNetHelper.PriorityFilesEmptyClass();
        protected KissNetHelper.PriorityFilesEmptyClass lowPriorityFiles = new KissNetHelper.PriorityFilesEmptyClass();

        public KissNetCctDimmer(string houseBasePath) : base(houseBasePath)
        {
            highPriorityFiles = new HighPriorityFiles();
            lowPriorityFiles = new LowPriorityFiles();
        }

        /// <summary>
        /// Searches all KissNet interfaces for a CCT dimmer with this device address whose Address
        /// matches case-insensitively and whose Channel is equal. If none is found, it creates a
        /// new node from the Cloud.CctDimmer template. In both cases it then rewrites addresses,
        /// channel, description, floor and room.
        /// </summary>
        public static KissNetCctDimmer InstantiateDimmer(string houseBaseRoot, string deviceAddress, string address, int channel, string floor,
            string description = "",string room = "")
        {

            KissNetCctDimmer includeLervel = null;
            //first search to include the lervel only
            foreach (KissNetCctDimmer orb in KissNetHelper.GetListOfKissNetInterfaces().SelectMany(interfaceName => FindDimmers(new HBRoot(houseBaseRoot), interfaceName, deviceAddress)))
            {

                //compare original decription with new description
                if (string.Equals(address, orb.Address, StringComparison.CurrentCultureIgnoreCase) && channel == orb.Channel)
                {
                    // The loop does not break, so if several nodes match, the last one is kept.
                    includeLervel = orb;
                }
            }
            KissNetHelper.ManufacturerAndDeviceInfo mdi = KissNetHelper.GetManufacturerAndDeviceInfo(deviceAddress);
            if (includeLervel == null)
            {
                // Example: product "P1" and device "D7" give "P1_cctDimmer_D7". Because cnt is
                // pre-incremented, taken names go on as "P1_cctDimmer_D7_2", "_3" and so on.
                string shortName = mdi.ProductId + "_cctDimmer_" + mdi.DeviceId;
                int cnt = 1;
                includeLervel = new KissNetCctDimmer(Path.Combine(houseBaseRoot, "Actors", "Dimmer", shortName));
                while (includeLervel.Exists())
                {
                    includeLervel = new KissNetCctDimmer(Path.Combine(houseBaseRoot, "Actors", "Dimmer", shortName + "_" + ++cnt));
                }
                // The template must be copied into the node before the position files are written
                // into it.
                InstantiateFromTemplate(Path.Combine(TemplatesRoot, "Cloud.CctDimmer"), includeLervel.HouseBasePath);
                // Spreads channels horizontally: channel 0 gives 65px, channel 1 gives 130px,
                // channel 6 gives 455px, and channel 7 and up would give 520px or more, which is
                // capped at 500px.
                includeLervel.WriteText("PosX", (Math.Min((channel + 1) * 65, 500)) + "px");

                // Gives a vertical offset from 70 to 169px, derived from the hash of the device
                // id.
                int iPosY = 70 + Math.Abs(mdi.DeviceId.GetHashCode()) % 100;
                includeLervel.WriteText("PosY", iPosY + "px");
            }
            // Written even for an existing node, so the identifying files always match the
            // arguments.
            includeLervel.DeviceAddress = deviceAddress;
            includeLervel.Address = address;
            includeLervel.Channel = channel;
            
            if (!string.IsNullOrWhiteSpace(description)) 
            {
                // Uses the mapped language text when MapLanguageText returns one, otherwise the
                // raw description.
                includeLervel.Description = LanguageHelper.MapLanguageText(description) != null ? LanguageHelper.MapLanguageText(description).ToString() : description;
            }
            else
            {
                //To begin we can use the activity
                HBCloudDevice d = new HBCloudDevice(houseBaseRoot, deviceAddress);
                // Falls back to the cloud device's description when that node exists. Otherwise it
                // passes an empty string, so UpdateDescription uses the product id.
                includeLervel.UpdateDescription(d.Exists() ? d.Description : "", mdi.ProductId);
            }

            // The floor is rewritten on every call, even for an existing node.
            includeLervel.WriteText("PosP", floor);

            if (!string.IsNullOrWhiteSpace(room))
            {
                includeLervel.PosRoom = room;
            }
            

            return includeLervel;
        }

        /// <summary>
        /// Example: "Kitchen" on channel 1 gives "Dimmer Kitchen" and on channel 2 gives "Dimmer 2
        /// Kitchen". An empty description uses productId instead.
        /// </summary>
        public void UpdateDescription(string description, string productId)
        {
            string nDescription = description;
            if (string.IsNullOrEmpty(description))
            {
                nDescription = productId;
            }
            Description = "Dimmer " + nDescription;
            if (Channel > 1)
            {
                Description = "Dimmer " + Channel + " " + nDescription;
            }
        }

        public KissNetTelegrams ProcessTelegram(KissNetTelegram telegram, bool doNotCheck = false)
        {

            KissNetTelegrams responseTelegrams = new KissNetTelegrams();

            //Addresscheck
            if (telegram is KissNetEventTelegram && !doNotCheck)
            {
                // Event telegrams for another address or channel get an empty response. Non-event
                // telegrams, or doNotCheck set to true, skip this filter.
                if (!string.Equals(telegram.AddressFrom, Address, StringComparison.CurrentCultureIgnoreCase) || ((KissNetEventTelegram) telegram).Channel != Channel)
                {
                    return responseTelegrams;
                }
            }

            // A missing node produces no state change and no response.
            if (!Exists())
            {
                return responseTelegrams;
            }

            


            // Any telegram that reaches this point re-enables a disabled dimmer.
            if (Disabled)
            {
                Disabled = false;
            }

            bool hasChanged = false;

            //color change
            if (telegram is KissNetEventColorDimmerChange setDimmer)
            {
                LogAction("CCT Color dimmer change received [" + setDimmer.AddressFrom + "." + setDimmer.Channel +
                          "] -> " + setDimmer.ParamsAsString + " (channel " + setDimmer.Channel + ")");

                // A colour telegram with Temp > 0 is treated as white light: the kelvin value
                // becomes the RGB colour. V from 0 to 1 is scaled to 0–255 with midpoint rounding
                // away from zero, for example 0.5 → 127.5 → 128, and is clamped.
                if (setDimmer.Temp > 0)
                {
                    ProcColor = ColorCalculations.ConvertKelvinToRGBColor(setDimmer.Temp);
                    if (setDimmer.V >= 0)
                    {
                        int procValue = (int)Math.Round(setDimmer.V * 255, 0, MidpointRounding.AwayFromZero);
                        if (procValue > 255) procValue = 255;
                        if (procValue < 0) procValue = 0;
                        ProcValue = procValue;
                    }
                    else
                    {
                        // A negative V keeps the brightness: the current ProcValue is written back
                        // unchanged.
                        ProcValue = ProcValue;
                    }
                }
                else
                {
                    // Otherwise the hue, saturation and value are converted through the altaVio
                    // Color type. ProcColor and ProcValue are then taken from its altaVioLogik
                    // components.
                    Color color = new Color(setDimmer.H, setDimmer.S, setDimmer.V);
                    //HBDimmer.ColorChanger use the Mediacolors
                    ProcColor = System.Drawing.Color.FromArgb((int)color.RedaltaVioLogik,
                        (int)color.GreenaltaVioLogik, (int)color.BluealtaVioLogik);
                    ProcValue = (int)color.ValuealtaVioLogik;
                }

                // Act files change only on a real difference. LastOnValue keeps the last non-zero
                // brightness so a later switch-on can return to it.
                if (ActValue != ProcValue)
                {
                    if (ProcValue > 0)
                    {
                        LastOnValue = ProcValue;
                    }

                    ActValue = ProcValue;
                    hasChanged = true;
                }
                // ProcColor has just been set, so a difference from the Act components means the
                // telegram brought a new colour.
                if (ProcColorR != ActColorR || ProcColorG != ActColorG || ProcColorB != ActColorB)
                {
                    ActColor = ProcColor;
                    hasChanged = true;
                }

            }
            else
            {
                //tuneablewhite change
                if (telegram is KissNetEventTunableWhiteDimmerChange setTunableWhiteDimmer)
                {
                    LogAction($"CCT TunableWhiteDimmer change received [{setTunableWhiteDimmer.AddressFrom}.{setTunableWhiteDimmer.Channel}] -> value({setTunableWhiteDimmer.Value}) temp({setTunableWhiteDimmer.Temp})");
                    // Same scaling as for colour telegrams, for example 1.2 → 306 → clamped to
                    // 255.
                    int procValue = (int)Math.Round(setTunableWhiteDimmer.Value * 255, 0, MidpointRounding.AwayFromZero);
                    if (procValue > 255) procValue = 255;
                    if (procValue < 0) procValue = 0;
                    ProcValue = procValue;
                    // The chained assignment writes ProcTemperature and keeps a local copy, so the
                    // comparison below does not read the file again.
                    int procTemperature = ProcTemperature = setTunableWhiteDimmer.Temp;

                    // A change in either brightness or temperature updates both Act files and
                    // counts as a change.
                    if (ActValue != procValue || ActTemperature != procTemperature)
                    {
                        if (procValue > 0)
                        {
                            LastOnValue = procValue;
                        }

                        ActValue = procValue;
                        ActTemperature = procTemperature;
                        hasChanged = true;
                    }
                }
            }

            //Easy dimmer
            if (telegram is KissNetEventDimmerChange setDimmerEasy)
            {
                // Checked on its own, outside the colour/tunable-white if-else, against the plain
                // dimmer event type.
                LogAction("CCT Dimmer change received [" + setDimmerEasy.AddressFrom + "." + setDimmerEasy.Channel +
                          "] -> " + setDimmerEasy.Value);

                int procValue = (int)Math.Round(setDimmerEasy.Value * 255, 0, MidpointRounding.AwayFromZero);
                if (procValue > 255) procValue = 255;
                if (procValue < 0) procValue = 0;
                ProcValue = procValue;

                if (ActValue != procValue)
                {
                    if (procValue > 0)
                    {
                        LastOnValue = procValue;
                    }

                    ActValue = procValue;
                    hasChanged = true;
                }


            }

            // The Prg script runs only when an Act value was actually changed.
            if (hasChanged)
            {
                //execute prg after value change
                ExecutePrg();
            }

            // Appends whatever the derived-class hook returns; the base hook returns an empty
            // collection.
            responseTelegrams.Add(ProcessSpecificTelegram(telegram));

            return responseTelegrams;
        }

        /// <summary>
        /// Extension point for derived dimmers that answer extra telegram types.
        /// </summary>
        public virtual KissNetTelegrams ProcessSpecificTelegram(KissNetTelegram telegram)
        {
            return new KissNetTelegrams();
        }


        public bool HasChanges(bool forceNoPriorityCheck = false,Hashtable listOfFileChanges = null)
        {
            // priority should be read all the time
            if (ListHighPriorityFiles == null)
            {
                // Built on first use from the current instance's priority classes; see the static
                // field above.
                ListHighPriorityFiles =
                    KissNetHelper.GetAllFieldsFromClass(highPriorityFiles);
            }

            if (ListLowPriorityFiles == null)
            {
                ListLowPriorityFiles =
                    KissNetHelper.GetAllFieldsFromClass(lowPriorityFiles);
            }

            foreach (string value in ListHighPriorityFiles)
            {
               // Returns at the first changed file, so the remaining high-priority files and the
               // low-priority scan are skipped.
               if (HasFileChanged(value,".txt", listOfFileChanges))
               {
                   return true;
               }
            } 

            // The timestamp is reset before scanning, so even when nothing changed the next
            // unforced low-priority scan waits another full second.
            if (forceNoPriorityCheck || (DateTime.Now - _lowPriorityTimeLastCheck).TotalMilliseconds > _lowPriorityTimeIntervalInMs)
            {
                _lowPriorityTimeLastCheck = DateTime.Now;
                foreach (string value in ListLowPriorityFiles)
                {
                    if (HasFileChanged(value, ".txt", listOfFileChanges))
                    {
                        return true;
                    }
                }
            }

            return false;
        }

        /// <summary>
        /// Emits at most one command of its own, chosen in order: colour change, then temperature
        /// change, then plain brightness change. A derived class may add more through
        /// CheckForSpecificChanges.
        /// </summary>
        public KissNetTelegrams CheckForChanges(bool forceAll)
        {
            KissNetTelegrams responseTelegrams = new KissNetTelegrams();

            if (!Exists())
            {
                return responseTelegrams;
            }

            if (Disabled)
            {
                return responseTelegrams;
            }


            // Each Proc file is read once here, so all comparisons and commands below use one
            // consistent set of values.
            int procValue = ProcValue;
            int procColorR = ProcColorR;
            int procColorG = ProcColorG;
            int procColorB = ProcColorB;
            int procTemperature = ProcTemperature;

            if (procColorR != ActColorR || procColorG != ActColorG  || procColorB != ActColorB)
            {
                //colorchanger for cct style has a rgb value (should be the same as in temperature, but will normalize from newer double
                ActValue = procValue;
                ActColorR = procColorR;
                ActColorG = procColorG;
                ActColorB = procColorB;

                double h;
                double s;
                double v;
                // With brightness above zero, HSV comes from the RGB and value through the altaVio
                // Color type. With zero brightness, the hue and saturation are taken from ActColor
                // and the value is forced to 0, which switches the light off.
                if (procValue > 0)
                {
                    LastOnValue = procValue;
                    Color color = new Color(procColorR, procColorG, procColorB, procValue);
                    h = color.Hue; //actColor...
                    s = color.Saturation0to1;
                    v = color.Value0to1;

                }
                else
                {
                    ColorCalculations.ColorToHSV(ActColor, out h, out s, out v);
                    v = 0;
                }
                // Used only in the log line below.
                string lsColorString = "hsv(" + h + ", " + s + ", " + v + ")";
                LogAction("CCT Color dimmer changed on HouseBase [" + Address + "." + Channel + "] -> rgbv(" + procColorR + ", " + procColorG + ", " + procColorB + ", " + procValue + "), sending "+lsColorString);
                ExecutePrg();
                // Sent from the cloud address to the dimmer's own Address and Channel, with hue,
                // saturation and value narrowed to float.
                responseTelegrams.Add(new KissNetCommandColorDimmerSet(
                    GlobalParameters.CloudAddress,
                    Address,
                    Channel, (float) h, (float) s, (float) v));
            }
            else
            {
                // A temperature outside MinTemperature–MaxTemperature is clamped and written back
                // to ProcTemperature. Proc then equals Act, so the next call does not see the same
                // change again.
                if (procTemperature != ActTemperature)
                {
                    if (procValue > 0)
                    {
                        LastOnValue = procValue;

                    }
                    ActValue = procValue;

                    //normalize
                    if (procTemperature < MinTemperature)
                    {
                        procTemperature = MinTemperature;
                        ProcTemperature = MinTemperature;
                    }
                    else
                    {
                        if (procTemperature > MaxTemperature)
                        {
                            procTemperature = MaxTemperature;
                            ProcTemperature = MaxTemperature;
                        }
                    }

                    ActTemperature = procTemperature;
                    LogAction($"CCT TunableWhiteDimmer change on HouseBase [{Address}.{Channel}] -> value({procValue}) temp({procTemperature})");
                    ExecutePrg();
                    // Brightness from 0 to 255 is sent as a fraction, for example 128 → about
                    // 0.502.
                    float pv = procValue / 255f;
                    responseTelegrams.Add(new KissNetCommandTunableWhiteDimmerSet(
                        GlobalParameters.CloudAddress,
                        Address,
                        Channel, procTemperature, pv));
                }
                else
                {

                    // Reached only when colour and temperature are unchanged; a brightness-only
                    // change sends a plain dimmer command.
                    if (procValue != ActValue)
                    {
                        if (procValue > 0)
                        {
                            LastOnValue = procValue;

                        }
                        ActValue = procValue;
                        LogAction("CCT Dimmer changed on HouseBase [" + Address + "." + Channel + "] -> " + procValue);
                        ExecutePrg();
                        float pv = procValue / 255f;
                        responseTelegrams.Add(new KissNetCommandDimmerSet(GlobalParameters.CloudAddress, Address, Channel, pv));
                    }
                }
            }

            // Lets derived classes append their own commands to the same collection.
            CheckForSpecificChanges(responseTelegrams, forceAll);

            return responseTelegrams;
        }

        public virtual void CheckForSpecificChanges(KissNetTelegrams telegrams, bool forceAll)
        {
        }

        protected void ExecutePrg()
        {
            // The script receives the Act brightness from 0 to 255, not the Proc value.
            float procValue = ActValue;

            string prgFile = "Prg";
            string lsScript = ReadText(prgFile);
            // A missing or blank "Prg" file means nothing is run.
            if (!string.IsNullOrWhiteSpace(lsScript))
            {
                ScriptRunnerHelper.RunScript(this, prgFile, this, null, procValue);
            }
        }

        public static List<KissNetCctDimmer> FindDimmers(HBRoot hbRoot, string interfaceName, string deviceAddress = "", string address = "",
            int channel = -1)
        {
            // A null or missing root gives an empty list instead of an error.
            if (hbRoot == null || !hbRoot.Exists())
            {
                return new List<KissNetCctDimmer>();
            }

            List<KissNetCctDimmer> list = new List<KissNetCctDimmer>();
            foreach (HBDimmer dimmer in HBDimmer.FindAll(hbRoot.HouseBasePath))
            {
                // Keeps only dimmers whose ColorChanger is Cct and which pass the interface and
                // device address check. Each is then wrapped as a KissNet device and filtered by
                // address and channel.
                if (dimmer.ColorChanger == HBDimmer.ColorType.Cct && KissNetHelper.CheckInterfaceAndDeviceAddress(interfaceName, deviceAddress, dimmer))
                {
                    KissNetCctDimmer kissNetDimmer =
                        (KissNetCctDimmer) KissNetHelper.CreateKissNetDevice(dimmer, dimmer.DeviceAddress);
                    if (kissNetDimmer != null && KissNetHelper.CheckAddressAndChannel(address, channel, kissNetDimmer))
                    {
                        list.Add(kissNetDimmer);
                    }
                }
            }
            return list;
        }


        /// <summary>
        /// For the discover edit
        /// </summary>
        /// <param name="houseBases"></param>
        /// <returns></returns>
        public static List<KeyValuePair<KissNetCctDimmer,string>> FindDimmers(List<string> houseBases)
        {
            // Used for discovery: scans each house base's Actors\Dimmer sub-nodes and keeps those
            // whose "Interface" file names a known KissNet interface, compared case-insensitively,
            // and whose colour type is Cct.
            List<KeyValuePair<KissNetCctDimmer, string>> list = new List<KeyValuePair<KissNetCctDimmer, string>>();
            foreach (string houseBase in houseBases)
            {
                HBNode hbNode = new HBNode(Path.Combine(houseBase, "Actors", "Dimmer"));
                foreach (HBNode node in hbNode.SubNodes)
                {
                    string _interface = node.ReadText("Interface");

                    if (!KissNetHelper.GetListOfKissNetInterfaces().Any(o =>
                        o.Equals(_interface, StringComparison.CurrentCultureIgnoreCase)))
                    {
                        continue;
                    }
                    KissNetCctDimmer dmr = new KissNetCctDimmer(node.HouseBasePath);
                    if (dmr.ColorChanger != HBDimmer.ColorType.Cct) continue;
                    
                    //Key hex address in
                    list.Add(new KeyValuePair<KissNetCctDimmer, string>(dmr,houseBase.Substring(houseBase.LastIndexOf(@"\")+1)));
                }
            }

            return list;
        }

        /// <summary>
        /// An in-memory entry for one discovered dimmer, typed as Dimmer and holding the dimmer
        /// object itself.
        /// </summary>
        public class MemoryCloudDimmer : KissNetHelper.MemoryCloudDevice
        {

            public MemoryCloudDimmer()
            {
                Type = HouseBaseType.Dimmer;
            }

            public KissNetCctDimmer CloudDimmer { get; set; }
        }
        /// <summary>
        /// Wraps each discovery result; HouseBaseGuid receives the last path segment taken from the
        /// house base path.
        /// </summary>
        public static List<MemoryCloudDimmer> CachedList(List<string> houseBases)
        {
            List<MemoryCloudDimmer> list = new List<MemoryCloudDimmer>();
            foreach (KeyValuePair<KissNetCctDimmer, string> device in  FindDimmers(houseBases))
            {
                list.Add(new MemoryCloudDimmer() { DeviceAddress = device.Key.DeviceAddress, CloudDimmer = device.Key, HouseBaseGuid = device.Value});
            }
            return list;
        }
    }
}
