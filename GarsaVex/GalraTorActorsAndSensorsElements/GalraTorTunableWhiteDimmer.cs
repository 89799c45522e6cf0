/*
 * Connects a tunable-white dimmer record (brightness plus colour temperature) to bus telegrams in
 * both directions. ProcessTelegram takes incoming actor events, writes the received values into
 * the process and actual values and runs the optional "Prg" script. CheckForChanges goes the other
 * way: it compares process values with actual values, and current settings with their "Last"
 * copies, then returns the telegrams and config messages to send. HasChanges is a cheaper probe
 * that checks high-priority keys on every call and low-priority keys only after an interval.
 * FindDimmers builds instances and picks the DT8 subclass by type suffix; subclasses extend both
 * directions through the two virtual hooks.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Text;
using GarsaVex.DataStructure;
using GarsaVex.DataStructure.Tcp;
using GarsaVex.Helper;
using GarsaVex.GalraTorActorsAndSensorsElements.Dali;
using static GarsaVex.Helper.GalraTorHelper;
using HouseBaseData;
using HouseBaseData.Actors;



namespace GarsaVex.GalraTorActorsAndSensorsElements
{
    public class GalraTorTunableWhiteDimmer : HBDimmer, IGarsaVexActor
    {
        /// <summary>
        /// HasChanges passes an instance of this class to GetAllFieldsFromClass to build the set of
        /// keys it checks on every call.
        /// </summary>
        public class HighPriorityFiles : PriorityFilesEmptyClass
        {
            public static String ProcValue = "ProcValue";
            public static String ActValue = "ActValue";
            public static String ProcTemperature = "ProcTemperature";
            public static String ActTemperature = "ActTemperature"; 
            public static String DimPerSec = "DimPerSec";

        }

        /// <summary>
        /// These keys are checked by HasChanges only after the low-priority interval has passed, or
        /// when it is forced. CheckForChanges also reads most of them directly, alongside their
        /// "Last" copies.
        /// </summary>
        public class LowPriorityFiles : PriorityFilesEmptyClass
        {
            public static String MinValue = "MinValue";
            public static String MaxValue = "MaxValue";
            public static String DimOnValue = "DimOnValue";
            public static String MinTemperature = "MinTemperature";
            public static String MaxTemperature = "MaxTemperature";
            
        }

        public static String ELEMENT_TYPE = "TunableWhiteDimmer";

        /// <summary>
        /// Minimum time between two low-priority scans in HasChanges.
        /// </summary>
        private const int _lowPriorityTimeIntervalInMs = 3000; // 3 seconds
        /// <summary>
        /// Starts at construction time, so the first unforced low-priority scan happens at least
        /// three seconds after the object is created.
        /// </summary>
        private DateTime _lowPriorityTimeLastCheck = DateTime.Now;

        protected GalraTorHelper.PriorityFilesEmptyClass highPriorityFiles;
        protected GalraTorHelper.PriorityFilesEmptyClass lowPriorityFiles;

        /// <summary>
        /// Static and filled lazily on the first HasChanges call, then shared by every instance of
        /// this class and its subclasses.
        /// </summary>
        protected static HashSet<String> ListHighPriorityFiles = null;
        protected static HashSet<String> ListLowPriorityFiles = null;

        public GalraTorTunableWhiteDimmer(string houseBasePath) : base(houseBasePath)
        {
            highPriorityFiles = new HighPriorityFiles();
            lowPriorityFiles = new LowPriorityFiles();
        }

        #region GarsaVexActorGeneric
        /// <summary>
        /// Explicit interface members that forward to the HBDimmer base properties.
        /// </summary>
        String IGarsaVex.Description { get => base.Description; set => base.Description = value; }
        String IGarsaVex.DeviceAddress { get => base.DeviceAddress; set => base.DeviceAddress = value; }
        string IGarsaVex.HouseBasePath => base.HouseBasePath;

        #endregion 

        /// <summary>
        /// Oblerio Address like 1/2/4
        /// </summary>
        public GalraTorAddress AddressSet
        {
            get
            {
                // AddressSet and AddressReturn read and write the same "Address" key, so sending
                // and listening use one address and setting either one changes both.
                return new GalraTorAddress().Parse(ReadText("Address", ""));
            }
            set
            {
                WriteText("Address", value.ToString());
            }
        }

        /// <summary>
        /// Oblerio Address like 1/2/4
        /// </summary>
        public GalraTorAddress AddressReturn
        {
            get
            {
                return new GalraTorAddress().Parse(ReadText("Address", ""));
            }
            set
            {
                WriteText("Address", value.ToString());
            }
        }

        public List<GalraTorAddress> GetAddressToListen()
        {
            List<GalraTorAddress> returnValue = new List<GalraTorAddress>();
            // Always a single entry: the return address.
            returnValue.Add(AddressReturn);

            return returnValue;
        }

        public List<AllowedListEntry> GetAllowedList()
        {
            List<AllowedListEntry> returnValue = new List<AllowedListEntry>();

            // One pass-mode entry built from the return address.
            returnValue.Add(new AllowedListEntry() { Id = AddressReturn.GetOblerioAddress(), Mode = AllowedListEntry.ModeEnum.pass.ToString() });
            return returnValue;
        }


        public DateTime HeartBeat
        {
            get
            {
                // Returns DateTime.MinValue when no heartbeat has been written yet.
                return ReadDateTimeText("HeartBeat", DateTime.MinValue);
            }
            set
            {
                WriteDateTimeText("HeartBeat", value);
            }
        }

        public void UpdateDescription(String description, string productId)
        {
            var _description = description;

            // Falls back to the product id when the description is null or empty; for example ("",
            // "X1") gives "TunableWhiteDimmer X1".
            if (String.IsNullOrEmpty(description))
                _description = productId;


            this.Description = "TunableWhiteDimmer " + _description;
        }


        public void ProcessTelegram(OblerioData oblerioData)
        {
            // Missing or disabled records ignore every telegram, including the subclass hook.
            if (!Exists() || Disabled)
                return;

            if (oblerioData is OblerioActorEvent oblerioActorEvent)
            {
                if (oblerioActorEvent.Function == EFunktionEvent.GetColorTemp)
                {
                    // Brightness comes from EventData3 and the colour temperature from the 16-bit
                    // event field.
                    Int32 brightness = oblerioActorEvent.EventData3;
                    Int32 colorTemperature = (Int32)oblerioActorEvent.EventDataAsInt16;

                    LogAction(String.Format("TunableWhiteDimmer change received [{0}] desc[{1}] -> value({2})   colorTemp({3})", AddressReturn, Description, brightness, colorTemperature));

                    // Proc values are set to the received ones, and Act values follow below, so
                    // the next CheckForChanges finds them equal and does not send the same state
                    // back to the bus.
                    ActTime = DateTime.Now;
                    ProcValue = brightness;
                    ProcTemperature = colorTemperature;

                    // The script runs only when brightness or temperature actually differs from
                    // the stored actual state.
                    if (ActValue != brightness || ActTemperature != colorTemperature)
                    {
                        if (brightness > 0)
                        // save last brightness only if brightness not zero
                        {
                            // LastOnValue keeps the last non-zero brightness, so switching off
                            // does not erase it.
                            LastOnValue = brightness;
                        }

                            ActTemperature = colorTemperature;
                            ActValue = brightness;


                        ExecutePrg(brightness);
                    }
                }

                // A plain Get event carries only brightness in EventData1; the stored temperature
                // is left unchanged.
                if (oblerioActorEvent.Function == EFunktionEvent.Get)
                {
                    Int32 brightness = oblerioActorEvent.EventData1;
                    LogAction(String.Format("TunableWhiteDimmer Value change received [{0}] desc[{1}] -> value({2})", AddressReturn, Description, brightness));

                    ActTime = DateTime.Now;
                    ProcValue = brightness;

                    if (ActValue != brightness)
                    {
                        if (brightness > 0)
                            // save last brightness only if brightness not zero
                            LastOnValue = brightness;

                        ActValue = brightness;


                        ExecutePrg(brightness);
                    }
                    // Returning here means Get events never reach ProcessSpecificTelegram.
                    return;
                }
            }

            // Reached for data that is not an actor event and for every actor event other than
            // Get, including GetColorTemp.
            ProcessSpecificTelegram(oblerioData);
        }

        /// <summary>
        /// Empty hook for subclasses that handle additional telegram kinds.
        /// </summary>
        public virtual void ProcessSpecificTelegram(OblerioData oblerioData)
        {
            
        }        

        protected void ExecutePrg(float value)
        {
            var prgName = "Prg";
            // The script is run only when the "Prg" key holds non-blank text; the dimmer is passed
            // as both the owner and the context, with the value as the single argument.
            if (!String.IsNullOrWhiteSpace(ReadText(prgName)))
            {
                ScriptRunnerHelper.RunScript(this, prgName, this, null, value, null, null, null, null, null, null, null, null, null);
            }
        }

       

        /// <summary>
        /// Returns true at the first changed key. listOfFileChanges is handed unchanged to every
        /// HasFileChanged call.
        /// </summary>
        public bool HasChanges(bool forceNoPriorityCheck = false, System.Collections.Hashtable listOfFileChanges = null)
        {
            if(ListHighPriorityFiles == null)
                ListHighPriorityFiles = GalraTorHelper.GetAllFieldsFromClass(highPriorityFiles);

            if (ListLowPriorityFiles == null)
                ListLowPriorityFiles = GalraTorHelper.GetAllFieldsFromClass(lowPriorityFiles);

            // check high priority files first
            foreach (var item in ListHighPriorityFiles)
            {
                if (HasFileChanged(item, listOfFileChanges:listOfFileChanges))
                {
                    return true;
                }
            }

            // if no changes, but it is long enough no check -> check low priority files
            if (forceNoPriorityCheck || (DateTime.Now - _lowPriorityTimeLastCheck).TotalMilliseconds > _lowPriorityTimeIntervalInMs)
            {
                // The timestamp is reset before scanning, so even an empty scan, or a forced one,
                // delays the next unforced scan by a full interval.
                _lowPriorityTimeLastCheck = DateTime.Now;

                foreach (var item in ListLowPriorityFiles)
                {
                    if (HasFileChanged(item, listOfFileChanges:listOfFileChanges))
                    {
                        return true;
                    }
                }
            }

            // no changes
            return false;
        }

        /// <summary>
        /// Per-instance flag, so defaults are written once for each object, and only for keys that
        /// do not exist yet.
        /// </summary>
        private bool _init = false;
        public List<OblerioData> CheckForChanges()
        {
            var dataList = new List<OblerioData>();
            if (!this.Exists() || Disabled)
                return dataList;

            if (!_init)
            {
                // init all values
                _init = true;

                // Defaults: MinValue 0, MaxValue 255, DimOnValue 0.
                if (!ExistsText(LowPriorityFiles.MinValue))
                    WriteText(LowPriorityFiles.MinValue, "0");
                if (!ExistsText(LowPriorityFiles.MaxValue))
                    WriteText(LowPriorityFiles.MaxValue, "255");
                if (!ExistsText(LowPriorityFiles.DimOnValue))
                    WriteText(LowPriorityFiles.DimOnValue, "0");
            }          
            // Snapshot of the requested state, compared against the actual state further down.
            int procBrightness = ProcValue;
            int procColorTemperature = ProcTemperature;

            float dimPerSec = ReadFloatText(HighPriorityFiles.DimPerSec, 0);
            float lastDimPerSec = ReadFloatText("Last" + HighPriorityFiles.DimPerSec, 0);

            // A change in the dim rate is detected against its "Last" copy with a 0.01 tolerance.
            if (Math.Abs(dimPerSec - lastDimPerSec) > 0.01)
            {
                // Dim duration byte of 10, sent with both the up and the down command.
                var dimTime = Convert.ToByte(10); // dim = 10 sec

                if (dimPerSec > 0)
                {
                    // A positive rate is truncated by the byte cast, for example 12.7 becomes 12.
                    dataList.Add(new OblerioActorEvent(AddressSet, EFunktionEvent.AufHeller, (byte)dimPerSec, 0, 0, dimTime));
                }
                else if (dimPerSec < 0)
                {
                    // A negative rate is sent as its magnitude with the darken function, for
                    // example -5 becomes AbDunkler with 5.
                    dataList.Add(new OblerioActorEvent(AddressSet, EFunktionEvent.AbDunkler, (byte)(dimPerSec * -1f), 0, 0, dimTime));
                }
                else // = 0
                {
                    dataList.Add(new OblerioActorEvent(AddressSet, EFunktionEvent.Stopp, 0, 0, 0, 0));
                }

                // The raw text is copied into the "Last" key, so the command is not sent again
                // until the rate changes.
                WriteText("Last" + HighPriorityFiles.DimPerSec, ReadText(HighPriorityFiles.DimPerSec));
            }


            // check if function changed on HouseBase
            if (procBrightness != ActValue || procColorTemperature != ActTemperature)
            {

                if (procBrightness > 0)
                // save last brightness only if brightness not zero
                {
                    LastOnValue = procBrightness;
                }   

                // Actual values are updated before the telegram is built, so the next call sends
                // nothing unless the request changes again.
                ActValue = procBrightness;
                ActTemperature = procColorTemperature;

                LogAction(String.Format("TunableWhiteDimmer changed on HouseBase [{0}] desc[{1}] -> value({2})   colorTemp({3})", AddressReturn, Description, procBrightness, procColorTemperature));

                ExecutePrg(procBrightness);                

                // BitConverter uses machine byte order; on a little-endian host 4000 (0x0FA0)
                // becomes [0xA0, 0x0F].
                byte[] arrayColorTemp = BitConverter.GetBytes((Int16)procColorTemperature);
                // Convert.ToByte throws OverflowException if the brightness or ProcSpeed lies
                // outside 0 to 255.
                var oblerioTelegram = new OblerioActorEvent(AddressSet, EFunktionEvent.SetColorTemp, arrayColorTemp[0], arrayColorTemp[1], Convert.ToByte(procBrightness), Convert.ToByte(ProcSpeed));
                dataList.Add(oblerioTelegram);
            }

            // low priority settings
            int minValue = ReadIntegerText(LowPriorityFiles.MinValue, 0);
            // The "Last" defaults of -1 make the first call without stored copies send the config,
            // even when the values are the defaults.
            int lastMinValue = ReadIntegerText("Last" + LowPriorityFiles.MinValue, -1);
            int maxValue = ReadIntegerText(LowPriorityFiles.MaxValue, 0xff);
            int lastMaxValue = ReadIntegerText("Last" + LowPriorityFiles.MaxValue, -1);
            int dimOnValue = ReadIntegerText(LowPriorityFiles.DimOnValue, 0);
            int lastDimOnValue = ReadIntegerText("Last" + LowPriorityFiles.DimOnValue, 0);

            // check if low priority function changed on HouseBase
            if (minValue != lastMinValue || maxValue != lastMaxValue || dimOnValue != lastDimOnValue)
            {
                // All three dimmer limits are sent together whenever any one of them changes.
                dataList.Add(new OblerioConfig(AddressSet, true, EConfigFunction.DimmerMinLevel, Convert.ToByte(minValue), 0, 0, 0));
                dataList.Add(new OblerioConfig(AddressSet, true, EConfigFunction.DimmerMaxLevel, Convert.ToByte(maxValue), 0, 0, 0));
                dataList.Add(new OblerioConfig(AddressSet, true, EConfigFunction.DimmerDimOnValue, Convert.ToByte(dimOnValue), 0, 0, 0));

                // The "Last" copies are written after queuing, so the same limits are not sent
                // again.
                WriteText("Last" + LowPriorityFiles.MinValue, minValue.ToString());
                WriteText("Last" + LowPriorityFiles.MaxValue, maxValue.ToString());
                WriteText("Last" + LowPriorityFiles.DimOnValue, dimOnValue.ToString());
            }

            int minTemperature = ReadIntegerText(LowPriorityFiles.MinTemperature, 0);
            // The temperature limits use the same -1 trick; the maximum defaults to 0xff.
            int lastMinTemperature = ReadIntegerText("Last" + LowPriorityFiles.MinTemperature, -1);
            int maxTemperature = ReadIntegerText(LowPriorityFiles.MaxTemperature, 0xff);
            int lastMaxTemperature = ReadIntegerText("Last" + LowPriorityFiles.MaxTemperature, -1);

            // check if low priority function changed on HouseBase
            if (minTemperature != lastMinTemperature || maxTemperature != lastMaxTemperature)
            {
                // Each limit is split into two bytes the same way as the colour temperature above.
                var minTemperatureArray = BitConverter.GetBytes((Int16)minTemperature);
             
                OblerioConfig minTemperatureChange = new OblerioConfig(AddressSet, true, EConfigFunction.DaliMinTemperature, minTemperatureArray[0], minTemperatureArray[1],0,0);
                dataList.Add(minTemperatureChange);

                var maxTemperatureArray = BitConverter.GetBytes((Int16)maxTemperature);

                OblerioConfig maxTemperatureChange = new OblerioConfig(AddressSet, true, EConfigFunction.DaliMaxTemperature, maxTemperatureArray[0], maxTemperatureArray[1], 0, 0);
                dataList.Add(maxTemperatureChange);

                WriteText("Last" + LowPriorityFiles.MinTemperature, minTemperature.ToString());
                WriteText("Last" + LowPriorityFiles.MaxTemperature, maxTemperature.ToString());
            }


            // Subclasses append their own messages to the same list, after the base messages.
            CheckForSpecificChanges(dataList);
            return dataList;
        }

        public virtual void CheckForSpecificChanges(List<OblerioData> dataList)
        {
            
        }

        public static List<GalraTorTunableWhiteDimmer> FindDimmers(HBRoot hbRoot, string deviceAddress, string interfaceName)
        {
            // A null or missing root gives an empty list rather than an exception.
            if (hbRoot == null || !hbRoot.Exists())
                return new List<GalraTorTunableWhiteDimmer>();

            List<GalraTorTunableWhiteDimmer> resultList = new List<GalraTorTunableWhiteDimmer>();

            var allDimmers = HBDimmer.FindAll(hbRoot.HouseBasePath);
            foreach (var item in allDimmers)
            {

                // only channels with TunableWhite type
                if (item.ColorChanger != HBDimmer.ColorType.TunableWhite)
                    continue;

                if (!CheckInterfaceAndDeviceAddress(interfaceName, deviceAddress, item))
                    continue;

                // A case-insensitive suffix match on the type selects the DT8 subclass; every
                // other tunable-white channel gets the base class.
                if (item.Type.EndsWith(GalraTorTunableWhiteDimmer_DT8Dali.ELEMENT_TYPE, StringComparison.CurrentCultureIgnoreCase))
                {
                    resultList.Add(new GalraTorTunableWhiteDimmer_DT8Dali(item.HouseBasePath));
                    continue;
                }

                resultList.Add(new GalraTorTunableWhiteDimmer(item.HouseBasePath));

            }

            return resultList;


        }

        
    }
}
