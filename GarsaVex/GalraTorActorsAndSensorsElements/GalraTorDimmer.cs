/*
 * Bridges one dimmer between its folder of text files and the controller, in both directions.
 * ProcessTelegram takes an incoming actor event and stores the level in ProcValue, ActValue and,
 * when the level is above zero, LastOnValue. It then runs the "Prg" script. CheckForChanges is the
 * outgoing path. It compares the current files with ActValue or with "Last"-prefixed copies, and
 * turns each difference into a telegram: a dim-speed command, a set-level command, or the
 * min/max/dim-on config. HasChanges is the cheap poll over the same file names. FindDimmers builds
 * the right subclass for each white dimmer. MemoryCloudDimmer caches the parsed addresses.
 */
namespace GarsaVex.GalraTorActorsAndSensorsElements
{
    using System;
    using System.Collections;
    using System.Collections.Generic;
    using System.Linq;
    using System.Timers;

    using ScriptRunner;

    using GarsaVex.DataStructure;
    using GarsaVex.DataStructure.Tcp;
    using GarsaVex.Helper;
    using GarsaVex.GalraTorActorsAndSensorsElements.Dali;
    using GarsaVex.GalraTorActorsAndSensorsElements.HardcodedWithHardwareDetection;

    using Formatting = Newtonsoft.Json.Formatting;

    /// <summary>
    /// Dimmer device bridged between the file-based taldanix tree and the controller. Incoming
    /// telegrams update values, and local file edits are turned back into outgoing telegrams.
    /// </summary>
    public class GalraTorDimmer : HouseBaseData.Actors.HBDimmer, IGarsaVexActor
    {
        public static string                            ELEMENT_TYPE         = "Dimmer";
        /// <summary>
        ///     Used from ReceiverFromOblerio for super fast check for data updates
        ///     These files will be checked every HasChanges function call
        ///     They should be quick to get read/write accessable
        /// </summary>
        protected static HashSet<string>                ListHighPriorityFiles = null;
        /// <summary>
        /// Only read by HasChanges, which passes it to GalraTorHelper.GetAllFieldsFromClass to fill
        /// ListHighPriorityFiles.
        /// </summary>
        protected       GalraTorHelper.PriorityFilesEmptyClass highPriorityFiles;

        /// <summary>
        /// Each field holds a file name without extension; HasChanges adds ".txt" when it checks
        /// the file.
        /// </summary>
        public class HighPriorityFiles : GalraTorHelper.PriorityFilesEmptyClass
        {
            public static string ProcValue  = "ProcValue";
            public static string ActValue   = "ActValue";
            public static string DimPerSec  = "DimPerSec";
        }

        /// <summary>
        ///     These files will be checked in seperatd time intervals
        /// </summary>
        private       DateTime                          _lowPriorityTimeLastCheck = DateTime.Now;
        /// <summary>
        /// Low-priority files are checked at most once per 3000 ms unless HasChanges is called with
        /// forceNoPriorityCheck.
        /// </summary>
        private const int                               _lowPriorityTimeIntervalInMs = 3000;
        protected static HashSet<string>                ListLowPriorityFiles = null;
        protected       GalraTorHelper.PriorityFilesEmptyClass lowPriorityFiles;

        /// <summary>
        /// Stays false until the first CheckForChanges on this instance, so the default config
        /// files are written once per object.
        /// </summary>
        private bool _init;

        public class LowPriorityFiles : GalraTorHelper.PriorityFilesEmptyClass
        {
            public static string MinValue   = "MinValue";
            public static string MaxValue   = "MaxValue";
            public static string DimOnValue = "DimOnValue";
        }

        public GalraTorDimmer(string houseBasePath) : base(houseBasePath)
        {
            highPriorityFiles = new HighPriorityFiles();
            lowPriorityFiles  = new LowPriorityFiles();
        }

        /// <summary>
        /// Reads and writes the same "Address" file as AddressReturn, so setting one changes both.
        /// This one addresses outgoing telegrams.
        /// </summary>
        public GalraTorAddress AddressSet
        {
            get
            {
                return new GalraTorAddress().Parse(ReadText("Address"));
            }
            set
            {
                WriteText("Address", value.ToString());
            }
        }

        /// <summary>
        /// The listening address, used by GetAddressToListen, GetAllowedList and the log of
        /// incoming telegrams.
        /// </summary>
        public GalraTorAddress AddressReturn
        {
            get
            {
                return new GalraTorAddress().Parse(ReadText("Address"));
            }

            set
            {
                WriteText("Address", value.ToString());
            }
        }

        public List<GalraTorAddress> GetAddressToListen()
        {
            List<GalraTorAddress> retVal = new List<GalraTorAddress>();
            retVal.Add(AddressReturn);
            return retVal;
        }

        /// <summary>
        /// One entry in pass mode, built from the listening address converted by GetOblerioAddress.
        /// </summary>
        public List<AllowedListEntry> GetAllowedList()
        {
            List<AllowedListEntry> retVal = new List<AllowedListEntry>();
            retVal.Add(new AllowedListEntry() { Id = AddressReturn.GetOblerioAddress(), Mode = AllowedListEntry.ModeEnum.pass.ToString() });
            return retVal;
        }

        public DateTime HeartBeat
        {
            get
            {
                // A missing or unreadable file gives DateTime.MinValue.
                return ReadDateTimeText("HeartBeat", DateTime.MinValue);
            }
            set
            {
                WriteDateTimeText("HeartBeat", value);
            }
        }

        /// <summary>
        /// Falls back to productId when description is null or empty. For example, ("", "X1") sets
        /// Description to "Dimmer X1".
        /// </summary>
        public void UpdateDescription(string description, string productId)
        {
            var newDescription = description;
            if (string.IsNullOrEmpty(description))
                newDescription = productId;
            Description = "Dimmer " + newDescription;
        }

        /// <summary>
        /// Sets ProcValue as well as ActValue to the received level. Without that, the next
        /// CheckForChanges would see them differ and send the same level straight back as
        /// SetIstWert.
        /// </summary>
        public void ProcessTelegram(OblerioData oblerioData)
        {
            if (!Exists() || Disabled)
                return;

            if (oblerioData is OblerioActorEvent oblerioActorEvent)
            {
                int dimValue = oblerioActorEvent.EventData1;
                LogAction("Dimmer change received [" + AddressReturn?.ToString() + "] desc[" + Description + "] -> " + dimValue);
                ActTime   = DateTime.Now;
                ProcValue = dimValue;

                // Only act on a changed value
                if (ActValue != dimValue)
                {
                    // A level of 0 leaves LastOnValue untouched, so it keeps the most recent
                    // non-zero level after the dimmer is switched off.
                    if (dimValue > 0)
                    {
                        LastOnValue = dimValue;
                    }
                    ActValue = dimValue;
                    ExecutePrg(dimValue);
                }
            }
            // Runs for every telegram type, including ones that are not OblerioActorEvent, after
            // the generic handling.
            ProcessSpecificTelegram(oblerioData);
        }

        /// <summary>
        /// This will be called when OblerioTelegram received
        /// It is used to overwrite to build a specific 
        /// </summary>
        /// <param name="oblerioData"></param>
        public virtual void ProcessSpecificTelegram(OblerioData oblerioData)
        {
        }

        protected void ExecutePrg(float value)
        {
            string prgScriptFileName = "Prg";
            // The script runs only when the "Prg" file holds some non-whitespace text.
            if (!string.IsNullOrWhiteSpace(ReadText(prgScriptFileName)))
            {
                ScriptRunnerHelper.RunScript(this, prgScriptFileName, this, null, value, null, null, null, null, null, null, null, null, null);
            }
        }

        /// <summary>
        /// Returns true on the first changed file and checks no further files. A high-priority hit
        /// returns before the low-priority block, so the 3 s timer is not reset on that call.
        /// </summary>
        public bool HasChanges(bool forceNoPriorityCheck = false, Hashtable listOfFileChanges = null)
        {
            if (ListHighPriorityFiles == null) ListHighPriorityFiles = GalraTorHelper.GetAllFieldsFromClass(highPriorityFiles);
            if (ListLowPriorityFiles == null) ListLowPriorityFiles = GalraTorHelper.GetAllFieldsFromClass(lowPriorityFiles);

            // Check high priority files
            foreach (string fileName in ListHighPriorityFiles)
            {
                
                if (HasFileChanged(fileName, ".txt", listOfFileChanges))
                {
                    return true;
                }
            }

            // The timer is reset as soon as the block is entered. For example, if the last check
            // was 2.5 s ago it is skipped; at 3.1 s it runs and the clock restarts.
            if (forceNoPriorityCheck || (DateTime.Now - _lowPriorityTimeLastCheck).TotalMilliseconds > _lowPriorityTimeIntervalInMs)
            {
                _lowPriorityTimeLastCheck = DateTime.Now;
                // Check low priority files
                foreach (string fileName in ListLowPriorityFiles)
                {
                    if (HasFileChanged(fileName, ".txt", listOfFileChanges))
                    {
                        return true;
                    }
                }
            }

            return false;
        }

        public List<OblerioData> CheckForChanges()
        {
            List<OblerioData> dataList = new List<OblerioData>();
            if (!Exists() || Disabled)
                return dataList;

            // Writes defaults only for missing files: MinValue "0", MaxValue "255", DimOnValue
            // "0".
            if (!_init)
            {
                _init = true;
                if (!ExistsText(LowPriorityFiles.MinValue))
                    WriteText(LowPriorityFiles.MinValue, "0");
                if (!ExistsText(LowPriorityFiles.MaxValue))
                    WriteText(LowPriorityFiles.MaxValue, "255");
                if (!ExistsText(LowPriorityFiles.DimOnValue))
                    WriteText(LowPriorityFiles.DimOnValue, "0");
            }
            
            // ProcValue is the level the user edits in the file. It is compared with ActValue
            // below.
            int actValue  = ProcValue;

            float dimPerSec  = ReadFloatText(HighPriorityFiles.DimPerSec, 0);
            float lastDimPerSec  = ReadFloatText("Last" + HighPriorityFiles.DimPerSec, 0);
            // A change in DimPerSec of more than 0.01 from the last sent value produces one
            // command. A positive value brightens, a negative one darkens at the absolute speed,
            // and 0 stops. The cast to byte drops the fraction, so 12.7 is sent as 12.
            if (Math.Abs(dimPerSec - lastDimPerSec) > 0.01)
            {
                
                byte age = 10;
                if (dimPerSec > 0)
                {
                    dataList.Add(new OblerioActorEvent(AddressSet, EFunktionEvent.AufHeller, (byte)dimPerSec, 0, 0, age));
                }
                else if (dimPerSec < 0)
                { 
                    dataList.Add(new OblerioActorEvent(AddressSet, EFunktionEvent.AbDunkler, (byte)(dimPerSec * -1), 0, 0, age));
                }
                else
                {
                    dataList.Add(new OblerioActorEvent(AddressSet, EFunktionEvent.Stopp, 0, 0, 0, 0));
                }
                // Copies the raw DimPerSec text into its "Last" file, so the same speed is not
                // sent again on the next call.
                WriteText("Last" + HighPriorityFiles.DimPerSec, ReadText(HighPriorityFiles.DimPerSec));
            }

            // A ProcValue edited locally and differing from ActValue means the user changed the
            // level, so the value is sent to the controller as SetIstWert.
            if (actValue != ActValue)
            {
                // As in ProcessTelegram, a zero level leaves LastOnValue alone.
                if (actValue > 0)
                {
                    LastOnValue   = actValue;
                }
                ActValue = actValue;
                LogAction("Dimmer changed on HouseBase [" + AddressSet?.ToString() + "] desc[" + Description + "] -> " + actValue);
                ExecutePrg(actValue);
                // Create TCP Telegram to send to Oblerio
                var actorEvent = new OblerioActorEvent(AddressSet, EFunktionEvent.SetIstWert, Convert.ToByte(actValue), Convert.ToByte(ProcSpeed), 0, 0);
                // Convert.ToByte throws OverflowException for values outside 0 to 255, so both
                // ProcValue and ProcSpeed must stay in that range.
                dataList.Add(actorEvent);
            }
            
            int minValue  = ReadIntegerText(LowPriorityFiles.MinValue, 0);
            // The "Last" defaults of -1 for min and max differ from any stored value. On a fresh
            // device, MinValue 0 against LastMinValue -1 differs, so the config is sent once even
            // if nothing was edited.
            int lastMinValue  = ReadIntegerText("Last" + LowPriorityFiles.MinValue, -1);
            int maxValue  = ReadIntegerText(LowPriorityFiles.MaxValue, 255);
            int lastMaxValue  = ReadIntegerText("Last" + LowPriorityFiles.MaxValue, -1);
            int dimOnValue  = ReadIntegerText(LowPriorityFiles.DimOnValue, 0);
            int lastDimOnValue  = ReadIntegerText("Last" + LowPriorityFiles.DimOnValue, 0);

            if (minValue != lastMinValue || maxValue != lastMaxValue || dimOnValue != lastDimOnValue)
            {
                // All three config telegrams are sent together even when only one value changed.
                // The "Last" files are then updated so they match.
                dataList.Add(new OblerioConfig(AddressSet, true, EConfigFunction.DimmerMinLevel, Convert.ToByte(minValue)));
                dataList.Add(new OblerioConfig(AddressSet, true, EConfigFunction.DimmerMaxLevel, Convert.ToByte(maxValue)));
                dataList.Add(new OblerioConfig(AddressSet, true, EConfigFunction.DimmerDimOnValue, Convert.ToByte(dimOnValue)));

                WriteText("Last" + LowPriorityFiles.MinValue, minValue.ToString());
                WriteText("Last" + LowPriorityFiles.MaxValue, maxValue.ToString());
                WriteText("Last" + LowPriorityFiles.DimOnValue, dimOnValue.ToString());
            }
            // Subclasses append their own telegrams to the same list after the generic ones.
            CheckForSpecificChanges(dataList);
            return dataList;
        }

        /// <summary>
        /// This will be called when CheckForChanges was executed
        /// It is used to check for changes in sepecific derriving objects
        /// </summary>
        /// <param name="dataList"></param>
        public virtual void CheckForSpecificChanges(List<OblerioData> dataList)
        {
        }

        /// <summary>
        /// Searches all Dimmers and returns the object ready to use
        /// </summary>
        /// <returns></returns>
        public static List<GalraTorDimmer> FindDimmers(HouseBaseData.HBRoot hbRoot, string deviceAddress, string interfaceName)
        {
            // A null or missing root gives an empty list rather than an exception.
            if (hbRoot == null || !hbRoot.Exists())
                return new List<GalraTorDimmer>();

            List<GalraTorDimmer> retVal = new List<GalraTorDimmer>();
            foreach (var dev in HouseBaseData.Actors.HBDimmer.FindAll(hbRoot.HouseBasePath))
            {
                // Dimmers whose ColorChanger is not White are skipped here.
                if (dev.ColorChanger != HouseBaseData.Actors.HBDimmer.ColorType.White)
                    continue;
                if (!GalraTorHelper.CheckInterfaceAndDeviceAddress(interfaceName, deviceAddress, dev))
                    continue;
                // Type tests run in order and the first match wins. A type that matches neither
                // pattern gets a plain GalraTorDimmer.
                if (dev.Type.EndsWith(GalraTorDimmer_750_559.ELEMENT_TYPE, StringComparison.CurrentCultureIgnoreCase) || string.Equals(dev.Type, "OblerioZeroConfig.Dimmer", StringComparison.CurrentCultureIgnoreCase))
                {
                    retVal.Add(new GalraTorDimmer_750_559(dev.HouseBasePath));
                }
                else if (dev.Type.EndsWith(GalraTorDimmer_Dali.ELEMENT_TYPE, StringComparison.CurrentCultureIgnoreCase) || string.Equals(dev.Type, "OblerioZeroConfig.DaliDimmer", StringComparison.CurrentCultureIgnoreCase))
                {
                    retVal.Add(new GalraTorDimmer_Dali(dev.HouseBasePath));
                }
                else
                {
                    retVal.Add(new GalraTorDimmer(dev.HouseBasePath));
                }
            }
            return retVal;
        }

        /// <summary>
        /// Caches each parsed address and re-reads it when the cache is empty or HasFileChanged
        /// reports a change to "Address.txt" in ListOfFileChanges.
        /// </summary>
        public class MemoryCloudDimmer : GalraTorHelper.MemoryCloudDevice
        {
            private GalraTorAddress _addressSet = null;
            private GalraTorAddress _addressReturn = null;

            public MemoryCloudDimmer(GalraTorDimmer cloudDimmer)
            {
                Type = HouseBaseData.Enum.HouseBaseType.W2IDimmer;
                CloudDimmer = cloudDimmer;
            }

            public GalraTorAddress AddressSet
            {
                get
                {
                    if (_addressSet == null || CloudDimmer.HasFileChanged("Address", ".txt", ListOfFileChanges))
                        _addressSet = CloudDimmer.AddressSet;
                    return _addressSet;
                }
                set
                {
                    _addressSet = value;
                    // Writes through to the dimmer's file, then calls HasFileChanged on
                    // "Address.txt" with the same ListOfFileChanges that the getter uses.
                    CloudDimmer.AddressSet = value;
                    CloudDimmer.HasFileChanged("Address", ".txt", ListOfFileChanges);
                }
            }

            public GalraTorAddress AddressReturn
            {
                get
                {
                    if (_addressReturn == null || CloudDimmer.HasFileChanged("Address", ".txt", ListOfFileChanges))
                        _addressReturn = CloudDimmer.AddressReturn;
                    return _addressReturn;
                }
                set
                {
                    _addressReturn = value;
                    CloudDimmer.AddressReturn = value;
                    CloudDimmer.HasFileChanged("Address", ".txt", ListOfFileChanges);
                }
            }

            public GalraTorDimmer CloudDimmer { get; set; }
        }
    }
}
