/*
 * Handles one meteo sensor that receives analog values and pushes its scaling config back to the
 * controller. ProcessTelegram accepts only OblerioAiEventFromOblerio and assigns the value to
 * ActValue. The ActValue setter then applies the optional AdjustRule, stores the result, runs the
 * "Prg_Input" script, updates history and evaluates triggers, in that order. CheckForChanges
 * compares ValueOffset and ValueFactor with their "Last" copies and, on a change, sends both as
 * config telegrams. FindMeteos builds the matching subclass for each sensor. The
 * ILocalFunctionSensor members delegate to a LocalFunctionSensor created in the constructor over
 * "Prg_Input".
 */
namespace GarsaVex.GalraTorActorsAndSensorsElements
{
    using System;
    using System.Collections;
    using System.Collections.Generic;
    using System.Globalization;
    using System.IO;
    using System.Linq;
    using System.Timers;

    using ScriptRunner;

    using GarsaVex.DataStructure;
    using GarsaVex.DataStructure.Tcp;
    using GarsaVex.Helper;
    using GarsaVex.GalraTorActorsAndSensorsElements.Dali;
    using GarsaVex.GalraTorActorsAndSensorsElements.Garmefen;
    using GarsaVex.GalraTorActorsAndSensorsElements.HardcodedWithHardwareDetection;

    public class GalraTorMeteo : HouseBaseData.Sensors.HBMeteo, IGarsaVexSensor, HouseBaseData.LocalFunction.ILocalFunctionSensor, IGarsaVexActor
    {
        public static           string                      ELEMENT_TYPE = "GalraTor.Meteo";
        /// <summary>
        ///     Used from ReceiverFromOblerio for super fast check for data updates
        ///     These files will be checked every HasChanges function call
        ///     They should be quick to get read/write accessable
        /// </summary>
        protected static        HashSet<string> ListHighPriorityFiles = null;
        protected               GalraTorHelper.PriorityFilesEmptyClass highPriorityFiles;

        /// <summary>
        /// Declares no file names of its own.
        /// </summary>
        public class HighPriorityFiles : GalraTorHelper.PriorityFilesEmptyClass
        {
        }

        /// <summary>
        ///     These files will be checked in seperatd time intervals
        /// </summary>
        private                 DateTime                lowPriorityTimeLastCheck     = DateTime.Now;
        /// <summary>
        /// Low-priority files are checked at most once per 1000 ms unless forced.
        /// </summary>
        private const int       lowPriorityTimeIntervalInMs = 1000;
        protected static       HashSet<string>         ListLowPriorityFiles = null;
        protected               GalraTorHelper.PriorityFilesEmptyClass lowPriorityFiles;
        public class LowPriorityFiles : GalraTorHelper.PriorityFilesEmptyClass
        {
            public static string ValueOffset = "ValueOffset";
            public static string ValueFactor = "ValueFactor";
        }

        public GalraTorMeteo(string houseBasePath) : base(houseBasePath)
        {
            highPriorityFiles = new HighPriorityFiles();
            lowPriorityFiles  = new LowPriorityFiles();
            _localFunctionSensor = new HouseBaseData.LocalFunction.LocalFunctionSensor(houseBasePath, new List<string>
            {
                "Prg_Input"
            });

            // Checked once, at construction, with a case-sensitive comparison. A later change to
            // ValueType does not affect this instance.
            if (string.Equals(ValueType, "Wind", StringComparison.InvariantCulture))
                _localFunctionSensor.ToCheckWindSpeedMeteoLinkInShutter = true;
        }

        /// <summary>
        /// Address, AddressSet and AddressReturn all read and write the same "Address" file.
        /// </summary>
        public GalraTorAddress Address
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
            retVal.Add(Address);
            return retVal;
        }

        public List<AllowedListEntry> GetAllowedList()
        {
            List<AllowedListEntry> retVal = new List<AllowedListEntry>();
            retVal.Add(new AllowedListEntry() { Id = Address.GetOblerioAddress(), Mode = AllowedListEntry.ModeEnum.pass.ToString() });
            return retVal;
        }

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
        /// The setter stores the adjusted value, not the raw one. The Prg_Input script and the
        /// triggers that follow see that adjusted value.
        /// </summary>
        public override float ActValue
        {
            get
            {
                return base.ActValue;
            }

            set
            {
                var inputValue = value;
                if (!string.IsNullOrWhiteSpace(AdjustRule))
                {
                    // The rule is evaluated with the raw value. Scripts resolve against the folder
                    // three levels above HouseBasePath.
                    inputValue    = ScriptRunner.ScriptRunnerWrapper.EvalFloat(Path.Combine(HouseBasePath, "..", "..", ".."), AdjustRule, null, value);
                }
                // Concatenating with a string formats the float in the current culture, unlike the
                // invariant formatting CheckForChanges uses for the "Last" files.
                WriteText("ActValue", inputValue + string.Empty);
                if (!string.IsNullOrEmpty(PrgInput))
                {
                    // The guard reads PrgInput, but the script is run by the file name
                    // "Prg_Input".
                    ScriptRunner.ScriptRunnerWrapper.RunScript(Path.Combine(HouseBasePath, "..", "..", ".."), this, "Prg_Input", null, null, inputValue);
                }
                UpdateHistoryValues();
                // Triggers run after the write, so the ActValue they read is the newly stored
                // value.
                ExecuteTriggers();
                LastUpdate  = DateTime.Now;
            }
        }

        public void UpdateDescription(string description, string productId)
        {
            var newDescription = description;
            if (string.IsNullOrEmpty(description))
                newDescription = productId;
            Description = newDescription;
        }
        /// <summary>  Execute the triggers of this sensor whose rule matches the actual value
        /// </summary>
        public void ExecuteTriggers()
        {
            try
            {
                if (!TriggersExists())
                    return;

                foreach (var trigger in FindAllTriggers())
                {
                    if (!string.IsNullOrWhiteSpace(trigger.Rule))
                    {
                        if (trigger.BlockTime > 0 && trigger.LastActivated.AddSeconds(trigger.BlockTime) > DateTime.Now)
                        {
                            continue;
                        }
                        if (ScriptRunner.ScriptRunnerWrapper.EvalBool(Path.Combine(HouseBasePath, "..", "..", ".."), trigger.Rule, null, this.ActValue))
                        {
                            if (!trigger.Activated)
                            {
                                trigger.Activated     = true;
                                trigger.LastActivated = DateTime.Now;
                                ScriptRunner.ScriptRunnerWrapper.RunScript(Path.Combine(HouseBasePath, "..", "..", ".."), trigger, "Prg", null, null, ActValue);
                            }
                        }
                        else
                        {
                            trigger.Activated = false;
                        }
                    }
                }
            }
            catch (Exception ex)
            {
                // The try encloses the whole loop, so the first exception logs the error and skips
                // every remaining trigger.
                WriteEventLog("[ERR] Error executing triggers -> " + ex);
            }
        }

        public void ProcessTelegram(OblerioData oblerioData)
        {
            if (!Exists() || Disabled)
                return;

            float meteoValueFromOblerio = 0F;
            // Any other telegram type is logged and returns before ProcessSpecificTelegram, so
            // subclasses never see it.
            if (oblerioData is OblerioAiEventFromOblerio af)
            {
                meteoValueFromOblerio = af.Value;
            }
            else
            {
                LogAction("ERROR Sensor change received [" + Address?.ToString() + "] unknown data-> " + oblerioData.ToByteArray());
                return;
            }
            LogAction("Sensor change received [" + Address?.ToString() + "] -> " + meteoValueFromOblerio + " " + Unit);
            
            // Goes through the overridden setter, which runs the whole adjust, script, history and
            // trigger chain.
            ActValue = meteoValueFromOblerio;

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

        /// <summary>
        /// Works like the dimmer's poll: it stops at the first changed file and resets the
        /// low-priority timer only when that block runs.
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

            if (forceNoPriorityCheck || (DateTime.Now - lowPriorityTimeLastCheck).TotalMilliseconds > lowPriorityTimeIntervalInMs)
            {
                lowPriorityTimeLastCheck = DateTime.Now;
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

            // Rounding to 6 decimals, plus the 0.000001 threshold, hides float noise. Missing
            // files default to offset 0 and factor 1 on both sides, so they never trigger a send.
            float procOffset  = (float)Math.Round(ReadFloatText(LowPriorityFiles.ValueOffset, 0F), 6);
            float lastOffset  = (float)Math.Round(ReadFloatText("Last" + LowPriorityFiles.ValueOffset, 0F), 6);
            float procFactor  = (float)Math.Round(ReadFloatText(LowPriorityFiles.ValueFactor, 1F), 6);
            float lastFactor  = (float)Math.Round(ReadFloatText("Last" + LowPriorityFiles.ValueFactor, 1F), 6);

            // For example, a ValueFactor file of 1.5 with no "Last" file compares 1.5 with 1, so
            // both configs are sent and "1.5" is written.
            if (Math.Abs(procOffset - lastOffset) > 0.000001 || Math.Abs(procFactor - lastFactor) > 0.000001)
            {
                // Sends the ValueFactor and ValueOffset properties, not the rounded locals. Factor
                // is added before offset.
                dataList.Add(new OblerioConfig(Address, true, EConfigFunction.MeteoValueFactor, ValueFactor));
                dataList.Add(new OblerioConfig(Address, true, EConfigFunction.MeteoValueOffset, ValueOffset));
                // Invariant culture keeps the stored "Last" text readable regardless of the
                // machine locale.
                WriteText("Last" + LowPriorityFiles.ValueOffset, procOffset.ToString(CultureInfo.InvariantCulture));
                WriteText("Last" + LowPriorityFiles.ValueFactor, procFactor.ToString(CultureInfo.InvariantCulture));
            }
            CheckForSpecificChanges(dataList);
            return dataList;
        }

        /// <summary>
        /// This will be called when CheckForChanges was executed
        /// It is used to check for changes in sepecific derriving objects
        /// </summary>
        /// <param name="dataList"></param>
        protected virtual void CheckForSpecificChanges(List<OblerioData> dataList)
        {
        }

        /// <summary>
        /// Searches all Sensors and returns the object ready to use
        /// </summary>
        /// <returns></returns>
        public static List<GalraTorMeteo> FindMeteos(HouseBaseData.HBRoot hbRoot, string deviceAddress, string interfaceName)
        {
            // A null or missing root gives an empty list.
            if (hbRoot == null || !hbRoot.Exists())
                return new List<GalraTorMeteo>();

            List<GalraTorMeteo> retVal = new List<GalraTorMeteo>();
            // Type tests run in order and the first match wins. A type matching none of them gets
            // a plain GalraTorMeteo.
            foreach (var dev in HouseBaseData.Sensors.HBMeteo.FindAll(hbRoot.HouseBasePath))
            {
                if (!GalraTorHelper.CheckInterfaceAndDeviceAddress(interfaceName, deviceAddress, dev))
                    continue;
                if (dev.Type.EndsWith(GalraTorMeteo_750_463.ELEMENT_TYPE, StringComparison.CurrentCultureIgnoreCase) || string.Equals(dev.Type, "OblerioZeroConfig.Meteo", StringComparison.CurrentCultureIgnoreCase))
                {
                    retVal.Add(new GalraTorMeteo_750_463(dev.HouseBasePath));
                }
                else if (dev.Type.EndsWith(GalraTorMeteo_Garmefen.ELEMENT_TYPE, StringComparison.CurrentCultureIgnoreCase))
                {
                    retVal.Add(new GalraTorMeteo_Garmefen(dev.HouseBasePath));
                }
                else if (dev.Type.EndsWith(GalraTorMeteo_DaliMSensor.ELEMENT_TYPE, StringComparison.CurrentCultureIgnoreCase) || string.Equals(dev.Type, "OblerioZeroConfig.Brightness", StringComparison.CurrentCultureIgnoreCase))
                {
                    retVal.Add(new GalraTorMeteo_DaliMSensor(dev.HouseBasePath));
                }
                else if (dev.Type.EndsWith(GalraTorMeteo_Dali2Sensor.ELEMENT_TYPE, StringComparison.CurrentCultureIgnoreCase))
                {
                    retVal.Add(new GalraTorMeteo_Dali2Sensor(dev.HouseBasePath));
                }
                else
                {
                    retVal.Add(new GalraTorMeteo(dev.HouseBasePath));
                }
            }
            return retVal;
        }

        #region Interface ILocalFunctionSensor

        /// <summary>
        /// Created in the constructor over the "Prg_Input" file, and used by both
        /// ILocalFunctionSensor members.
        /// </summary>
        private HouseBaseData.LocalFunction.LocalFunctionSensor _localFunctionSensor;
        public bool IsLocalFunctionSupported => _localFunctionSensor.IsLocalFunctionSupported;
        
        /// <summary>
        /// Returns a list of LocalFunctionMapEntry defining rules for values received from oblerio
        /// to be evaluated in local function
        /// </summary>
        /// <returns></returns>
        public List<HouseBaseData.LocalFunction.LocalFunctionMapEntry> GetLocalFunctionMap()
        {
            return _localFunctionSensor.GetLocalFunctionMap();
        }

        #endregion
    }
}
