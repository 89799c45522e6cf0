/*
 * Keeps a colour/tunable-white dimmer's stored values in step with telegrams on the bus. Incoming
 * actor events (HSV colour, colour temperature, plain value) are written into the Act* and Proc*
 * properties, and the "Prg" script runs when something changed. HasChanges polls stored files and
 * CheckForChanges turns differences between requested (Proc*) and current (Act*) values, plus
 * configuration values compared with "Last"-prefixed copies, into outgoing telegrams.
 * FindCctDimmers builds instances for the matching dimmers of a house base, picking the DALI DT8
 * subclass by type name.
 */
using altaVio.Graphics;
using System;
using System.Collections.Generic;
using System.Collections;
using System.Text;

using HouseBaseData;
using HouseBaseData.Actors;

using GarsaVex.DataStructure;
using GarsaVex.DataStructure.Tcp;
using GarsaVex.Helper;

namespace GarsaVex.GalraTorActorsAndSensorsElements
{
    /// <summary>
    /// Subclasses extend it through the ProcessSpecificTelegram and CheckForSpecificChanges hooks,
    /// and may set their own priority-file holders.
    /// </summary>
    public class GalraTorCctDimmer : HBDimmer, IGarsaVexActor, IGarsaVex
    {
        /// <summary>
        /// FindCctDimmers matches the subclass's field of this name against the end of a dimmer's
        /// Type.
        /// </summary>
        public static string ELEMENT_TYPE = "GalraTor.CctDimmer";

        /// <summary>
        /// These holder instances are only read by HasChanges, which lists their fields once to
        /// learn which stored files to watch.
        /// </summary>
        public GalraTorCctDimmer(string houseBasePath) : base(houseBasePath)
        {
            highPriorityFiles = new HighPriorityFiles();
            lowPriorityFiles = new LowPriorityFiles();
        }

        /// <summary>
        /// Reads and writes the same "Address" text as AddressReturn, so both always hold one
        /// value; this one is used as the target of outgoing telegrams.
        /// </summary>
        public GarsaVex.DataStructure.Tcp.GalraTorAddress AddressSet
        {
            get
            {
                return (new GalraTorAddress()).Parse(ReadText("Address"));
            }
            set
            {
                WriteText("Address", value.ToString());
            }
        }

        /// <summary>
        /// Same stored "Address" as AddressSet; this one is used for listening, the allowed list
        /// and log lines.
        /// </summary>
        public GarsaVex.DataStructure.Tcp.GalraTorAddress AddressReturn
        {
            get
            {
                return (new GalraTorAddress()).Parse(ReadText("Address"));
            }
            set
            {
                WriteText("Address", value.ToString());
            }
        }

        /// <summary>
        /// Single-entry list: the dimmer listens only on its own address.
        /// </summary>
        public List<GalraTorAddress> GetAddressToListen()
        {
            List < GalraTorAddress > retVal = new List<GalraTorAddress>();
            retVal.Add(AddressReturn);
            return retVal;
        }

        public List<AllowedListEntry> GetAllowedList()
        {
            List<AllowedListEntry> retVal = new List<AllowedListEntry>();
            // One "pass" entry keyed on the Oblerio form of the dimmer's address.
            retVal.Add(new AllowedListEntry() { Id = AddressReturn.GetOblerioAddress(), Mode = AllowedListEntry.ModeEnum.pass.ToString() });
            return retVal;
        }

        public DateTime HeartBeat
        {
            get
            {
                // Falls back to DateTime.MinValue by default and reads with the day-first format
                // shown.
                return ReadDateTimeText("HeartBeat", DateTime.MinValue, "dd.MM.yyyy HH:mm:ss");
            }
            set
            {
                WriteDateTimeText("HeartBeat", value);
            }
        }

        public void UpdateDescription(string description, string productId)
        {
            string description2 = description;
            // An empty or null description falls back to the product id, e.g. ("", "P1") gives
            // "Cct Dimmer P1".
            if (string.IsNullOrEmpty(description)) description2 = productId;
            this.Description = "Cct Dimmer " + description2;
        }

        public void ProcessTelegram(OblerioData oblerioData)
        {
            // Missing or disabled dimmers ignore every telegram, including the subclass hook
            // below.
            if (!this.Exists() || this.Disabled) return;

            //Wertänderung empfangen
            OblerioActorEvent wae = oblerioData as OblerioActorEvent;
            if (wae != null)
            {
                //Farbe
                if (wae.Function == EFunktionEvent.GetColorHSV)
                {
                    // Hue comes as a 16-bit value, saturation and value as single bytes in 0..255.
                    int val1 = wae.EventDataAsInt16;
                    byte val2 = wae.EventData3;
                    byte val3 = wae.EventData4;
                    LogAction(String.Format("CctDimmer Color change received [{0}] desc[{1}] -> h({2}), s({3}), v({4})", AddressReturn, Description, val1, val2, val3));
                    ActTime = DateTime.Now;
                    bool update = false;
                    // Saturation and value are scaled to 0..1 and rounded to three places, e.g.
                    // 128 gives 0.502.
                    Color newColor = new Color(val1, Math.Round(val2 / 255.0, 3), Math.Round(val3 / 255.0, 3));
                    // Compares the current brightness with the brightness the new Color reports.
                    if (this.ActValue != newColor.ValuealtaVioLogik)
                    {
                        if (newColor.ValuealtaVioLogik > 0)
                        {
                            // Only non-zero levels are remembered, so an off event keeps the last
                            // on-level.
                            this.LastOnValue = newColor.ValuealtaVioLogik;
                        }
                        int myColorValue = newColor.ValuealtaVioLogik;
                        this.ActValue = myColorValue;
                        // Proc is set equal to Act so that CheckForChanges sees no difference and
                        // does not send the received value back out.
                        this.ProcValue = myColorValue;
                        update = true;
                    }
                    // Colour channels are checked on their own, so a colour change at equal
                    // brightness still counts as an update.
                    if (newColor.RedaltaVioLogik != this.ActColorR ||
                        newColor.GreenaltaVioLogik != this.ActColorG ||
                        newColor.BluealtaVioLogik != this.ActColorB
                       )
                    {
                        int myColorValue = newColor.RedaltaVioLogik;
                        this.ActColorR = myColorValue;
                        this.ProcColorR = myColorValue;
                        myColorValue = newColor.GreenaltaVioLogik;
                        this.ActColorG = myColorValue;
                        this.ProcColorG = myColorValue;
                        myColorValue = newColor.BluealtaVioLogik;
                        this.ActColorB = myColorValue;
                        this.ProcColorB = myColorValue;
                        update = true;
                    }
                    // The script runs at most once per telegram, with the brightness, even if both
                    // brightness and colour changed.
                    if (update) ExecutePrg(newColor.ValuealtaVioLogik);
                    //Weissabstimmung
                }
                else if (wae.Function == EFunktionEvent.GetColorTemp)
                {
                    // Brightness is the single byte EventData3; the temperature is the 16-bit
                    // value.
                    int val1 = wae.EventData3;
                    int val2 = wae.EventDataAsInt16;
                    LogAction(String.Format("CctDimmer TunableWhite change received [{0}] desc[{1}] -> value({2})   colorTemp({3})", AddressReturn, Description, val1, val2));
                    ActTime = DateTime.Now;
                    //Wenn momentan eine Dimmung läuft, aber eine neue Abstimmung eingetroffen ist, muss der Dimmer mit der Abstimmungen überschrieben werden
                    ProcValue = val1;
                    // Proc values are overwritten even when nothing differs, so a requested change
                    // still pending is replaced by the device's state.
                    ProcTemperature = val2;
                    // A change in either brightness or temperature triggers the update and the
                    // script.
                    if (this.ActValue != val1 ||
                        this.ActTemperature != val2
                       )
                    {
                        if (val1 > 0)
                        {
                            LastOnValue = val1;
                        }
                        ActTemperature = val2;
                        this.ActValue = val1;
                        ExecutePrg(val1);
                    }
                    //Wert
                }
                else if (wae.Function == EFunktionEvent.Get)
                {
                    // A plain value event carries only the level in EventData1.
                    int val1 = wae.EventData1;
                    LogAction(String.Format("CctDimmer Value change received [{0}] desc[{1}] -> value({2})", AddressReturn, Description, val1));
                    ActTime = DateTime.Now;
                    // Proc is aligned first so CheckForChanges will not echo this value.
                    ProcValue = val1;
                    if (this.ActValue != val1)
                    {
                        if (val1 > 0)
                        {
                            LastOnValue = val1;
                        }
                        this.ActValue = val1;
                        ExecutePrg(val1);
                    }
                }
            }

            // Runs for any incoming data, actor event or not, once the dimmer exists and is
            // enabled.
            ProcessSpecificTelegram(oblerioData);
        }

        public virtual void ProcessSpecificTelegram(OblerioData oblerioData)
        {
        }

        /// <summary>
        /// Runs the script stored under "Prg" only when that text has non-whitespace content,
        /// passing the new value.
        /// </summary>
        protected void ExecutePrg(float value)
        {
            string scriptName = "Prg";
            if (!string.IsNullOrWhiteSpace(ReadText(scriptName)))
            {
                ScriptRunnerHelper.RunScript(this, scriptName, this, null, value);
            }
        }

        //Änderungen vom Houseviewer verarbeiten
        public class HighPriorityFiles : GalraTorHelper.PriorityFilesEmptyClass
        {
            public HighPriorityFiles() { }
            /// <summary>
            /// Fields here are checked on every HasChanges call; each names a stored text file.
            /// </summary>
            public static string ProcValue = "ProcValue";
            public static string ActValue = "ActValue";
            public static string ProcColorR = "ProcColorR";
            public static string ActColorR = "ActColorR";
            public static string ProcColorG = "ProcColorG";
            public static string ActColorG = "ActColorG";
            public static string ProcColorB = "ProcColorB";
            public static string ActColorB = "ActColorB";
            public static string ProcTemperature = "ProcTemperature";
            public static string ActTemperature = "ActTemperature";
            /// <summary>
            /// Signed dim rate; CheckForChanges turns it into a brighten, darken or stop telegram.
            /// </summary>
            public static string DimPerSec = "DimPerSec";
        }

        public class LowPriorityFiles : GalraTorHelper.PriorityFilesEmptyClass
        {
            public LowPriorityFiles() { }
            /// <summary>
            /// Fields here are checked by HasChanges at most once per low-priority interval unless
            /// forced.
            /// </summary>
            public static string MinValue = "MinValue";
            public static string MaxValue = "MaxValue";
            public static string DimOnValue = "DimOnValue";
            public static string MinTemperature = "MinTemperature";
            public static string MaxTemperature = "MaxTemperature";
        }

        /// <summary>
        /// Set by the constructor; HasChanges lists their fields to build the static watch sets.
        /// </summary>
        protected GalraTorHelper.PriorityFilesEmptyClass highPriorityFiles;
        protected GalraTorHelper.PriorityFilesEmptyClass lowPriorityFiles;

        /// <summary>
        /// Minimum gap between low-priority checks, in milliseconds.
        /// </summary>
        const int _lowPriorityTimeIntervalInMs = 3000;

        /// <summary>
        /// Static, so filled once from whichever instance first calls HasChanges and then shared by
        /// all instances.
        /// </summary>
        protected static HashSet<string> ListHighPriorityFiles = null;
        protected static HashSet<string> ListLowPriorityFiles = null;

        /// <summary>
        /// Starts at construction time, so the first low-priority check waits one full interval
        /// unless forced.
        /// </summary>
        private DateTime _lowPriorityTimeLastCheck = DateTime.Now;
        
        //Initialisierung erst danach durchführen, damit Helferlein vorhanden ist
        private bool _init = false;

        //Änderungen vom Houseviewer in Telegrame umsetzen
        public bool HasChanges(bool forceNoPriorityCheck = false, Hashtable listOfFileChanges = null)
        {
            //Liste füllen mit var's
            if (ListHighPriorityFiles == null) ListHighPriorityFiles = GalraTorHelper.GetAllFieldsFromClass(highPriorityFiles);
            // Filled lazily here rather than in a static constructor, using the instance's holder
            // object.
            if (ListLowPriorityFiles == null) ListLowPriorityFiles = GalraTorHelper.GetAllFieldsFromClass(lowPriorityFiles);

            //check for big changes first
            foreach (string var in ListHighPriorityFiles)
            {
                // Returns on the first changed file; a high-priority hit skips the low-priority
                // check and leaves its timer untouched.
                if (HasFileChanged(var, ".txt", listOfFileChanges))
                {
                    return true;
                }
            }

            //check time limit
            if (forceNoPriorityCheck || (DateTime.Now - _lowPriorityTimeLastCheck).TotalMilliseconds > _lowPriorityTimeIntervalInMs)
            {
                // The timer resets whenever the window is open, even if no low-priority file
                // changed.
                _lowPriorityTimeLastCheck = DateTime.Now;
                foreach (string var in ListLowPriorityFiles)
                {
                    if (HasFileChanged(var, ".txt", listOfFileChanges))
                    {
                        return true;
                    }
                }
            }

            //all checked
            return false;
        }

        public List<OblerioData> CheckForChanges()
        {
            // The list is returned empty for missing or disabled dimmers, and otherwise holds
            // every telegram for this call.
            List<OblerioData> t = new List<OblerioData>();
            if (!Exists() || Disabled) return t;    //This Actor does not exist

            // Defaults are written once per instance and only for files not yet present.
            if (_init == false)
            {
                _init = true;
                if (!ExistsText(LowPriorityFiles.MinValue)) WriteText(LowPriorityFiles.MinValue, "0");
                if (!ExistsText(LowPriorityFiles.MaxValue)) WriteText(LowPriorityFiles.MaxValue, "255");
                if (!ExistsText(LowPriorityFiles.DimOnValue)) WriteText(LowPriorityFiles.DimOnValue, "0");
            }

            //DimPerSec
            float dimPerSec = ReadFloatText(HighPriorityFiles.DimPerSec, 0);
            // "LastDimPerSec" holds the rate last sent; the two are compared with a 0.01 tolerance
            // to ignore float noise.
            float lastDimPerSec = ReadFloatText("Last" + HighPriorityFiles.DimPerSec, 0);
            if (Math.Abs(dimPerSec - lastDimPerSec) > 0.01)
            {
                byte sync = 10;
                //Werte wurden geändert
                if (dimPerSec > 0)
                {
                    // Positive rate brightens; the byte cast drops the fraction, e.g. 12.7 sends
                    // 12.
                    t.Add(new OblerioActorEvent(AddressSet, EFunktionEvent.AufHeller, (byte)dimPerSec, 0, 0, sync));
                }
                else if (dimPerSec < 0)
                {
                    // Negative rate is negated before sending, e.g. -5 darkens at 5.
                    t.Add(new OblerioActorEvent(AddressSet, EFunktionEvent.AbDunkler, (byte)(dimPerSec * -1), 0, 0, sync));
                }
                else
                {
                    // A rate of exactly 0 stops dimming.
                    t.Add(new OblerioActorEvent(AddressSet, EFunktionEvent.Stopp, 0, 0, 0, 0));
                }
                // Copies the raw text so the next call compares equal and sends nothing.
                WriteText("Last" + HighPriorityFiles.DimPerSec, ReadText(HighPriorityFiles.DimPerSec));
            }

            //Wert / Dimmung / Farbe / Sonderfall Farbe auf 0
            int h = ProcValue;
            // Only one of colour, temperature or value is sent per call, checked in that order.
            int r = ProcColorR;
            int g = ProcColorG;
            int b = ProcColorB;
            int t2 = ProcTemperature;
            if (r != ActColorR ||
                g != ActColorG ||
                b != ActColorB)
            {
                // Only a non-zero level becomes the remembered on-level.
                if (h > 0)
                {
                    LastOnValue = h;
                }
                // Act takes the requested values so the next call sees no difference.
                this.ActValue = h;
                this.ActColorR = r;
                this.ActColorG = g;
                this.ActColorB = b;

                //change hsv value if color changed
                double hue;
                double sat;
                double val;
                // With a level above 0 the HSV comes from the RGB channels and level; at 0 the hue
                // and saturation of the current colour are kept and value is forced to 0.
                if (h > 0)
                {
                    Color newColor = new Color(this.ActColorR, this.ActColorG, this.ActColorB, h);
                    hue = newColor.Hue;
                    sat = (Double)newColor.Saturation0to100;
                    val = newColor.Value0to100;
                }
                else
                {
                    ColorCalculations.ColorToHSV(this.ActColor, out hue, out sat, out val);
                    val = 0;
                }
                hue = Math.Round(hue,0);
                sat = Math.Round(sat,0);
                val = Math.Round(val,0);
                // Hue is split into two bytes in platform order, low byte first on little-endian
                // machines, e.g. 300 gives 44 then 1.
                byte[] htemp = BitConverter.GetBytes((short)hue);
                // Percentages are scaled to 0..255, e.g. 100 gives 255 and 50 gives 127.5, which
                // Convert.ToByte rounds to 128; values above 255.5 throw.
                byte stemp = Convert.ToByte(sat * 2.55);
                byte vtemp = Convert.ToByte(val * 2.55);
                OblerioActorEvent wae = new OblerioActorEvent(AddressSet, EFunktionEvent.SetColorHSV, htemp[0], htemp[1], stemp, vtemp);

                LogAction(String.Format("CctDimmer Color changed on HouseBase [{0}] desc[{1}] -> h({2}), s({3}), v({4})", AddressReturn, Description, hue, stemp, vtemp));

                // Script gets the new level before the telegram is queued.
                ExecutePrg(this.ActValue);

                t.Add(wae);
            }
            else if (t2 != ActTemperature)
            {
                // Reached only when no colour channel differs.
                if (h > 0)
                {
                    LastOnValue = h;
                }
                this.ActValue = h;
                this.ActTemperature = t2;

                LogAction(String.Format("CctDimmer TunableWhite changed on HouseBase [{0}] desc[{1}] -> value({2})   colorTemp({3})", AddressReturn, Description, h, t2));

                ExecutePrg(h);

                // Temperature split into two bytes, followed by the level and speed;
                // Convert.ToByte throws outside 0..255.
                byte[] itemp = BitConverter.GetBytes((short)t2);
                OblerioActorEvent wae = new OblerioActorEvent(AddressSet, EFunktionEvent.SetColorTemp, itemp[0], itemp[1], Convert.ToByte(h), Convert.ToByte(ProcSpeed));
                t.Add(wae);
            }
            else if (h != this.ActValue)
            {
                if (h > 0)
                {
                    LastOnValue = h;
                }
                this.ActValue = h;

                LogAction("CctDimmer Value changed on HouseBase [" + AddressSet + "] desc[" + this.Description + "] -> " + h);

                ExecutePrg(h);

                // Plain level change carries the level and speed, the rest zero.
                OblerioActorEvent wae = new OblerioActorEvent(AddressSet, EFunktionEvent.Set, Convert.ToByte(h), Convert.ToByte(this.ProcSpeed), 0, 0);
                t.Add(wae);
            }

            #region Wertänderungen

            // "Last" copies default to -1 for min and max, so the first call after start always
            // sends the three config telegrams.
            int newMinValue = ReadIntegerText(LowPriorityFiles.MinValue, 0);
            int lastMinValue = ReadIntegerText("Last" + LowPriorityFiles.MinValue, -1);
            int newMaxValue = ReadIntegerText(LowPriorityFiles.MaxValue, 0xFF);
            int lastMaxValue = ReadIntegerText("Last" + LowPriorityFiles.MaxValue, -1);
            int newDimOnValue = ReadIntegerText(LowPriorityFiles.DimOnValue, 0);
            int lastDimOnValue = ReadIntegerText("Last" + LowPriorityFiles.DimOnValue, 0);

            //Min / Max Wert oder tcp "today-on-value"
            if (newMinValue != lastMinValue || newMaxValue != lastMaxValue || newDimOnValue != lastDimOnValue)
            {
                //Werte wurden geändert
                t.Add(new OblerioConfig(AddressSet, true, EConfigFunction.DimmerMinLevel, Convert.ToByte(newMinValue), 0, 0, 0));
                // All three values go out together whenever any one differs.
                t.Add(new OblerioConfig(AddressSet, true, EConfigFunction.DimmerMaxLevel, Convert.ToByte(newMaxValue), 0, 0, 0));
                t.Add(new OblerioConfig(AddressSet, true, EConfigFunction.DimmerDimOnValue, Convert.ToByte(newDimOnValue), 0, 0, 0));
                // Stored after queuing so the same values are not sent again.
                WriteText("Last" + LowPriorityFiles.MinValue, newMinValue.ToString());
                WriteText("Last" + LowPriorityFiles.MaxValue, newMaxValue.ToString());
                WriteText("Last" + LowPriorityFiles.DimOnValue, newDimOnValue.ToString());
            }
            #endregion

            // Same -1 trick: the temperature limits are sent on the first call.
            int newMinTemperature = ReadIntegerText(LowPriorityFiles.MinTemperature, 0);
            int lastMinTemperature = ReadIntegerText("Last" + LowPriorityFiles.MinTemperature, -1);
            int newMaxTemperature = ReadIntegerText(LowPriorityFiles.MaxTemperature, 0xFF);
            int lastMaxTemperature = ReadIntegerText("Last" + LowPriorityFiles.MaxTemperature, -1);

            if (newMinTemperature != lastMinTemperature || newMaxTemperature != lastMaxTemperature )
            {
                //Werte wurden geändert
                byte[] mintempBytes = BitConverter.GetBytes((short)newMinTemperature);
                // Each limit is split into two bytes, e.g. 2700 gives 140 then 10.
                OblerioConfig wea = new OblerioConfig(AddressSet, true, EConfigFunction.DaliMinTemperature, mintempBytes[0], mintempBytes[1], 0, 0);
                t.Add(wea);

                byte[] maxtempBytes = BitConverter.GetBytes((short)newMaxTemperature);
                OblerioConfig wea2 = new OblerioConfig(AddressSet, true, EConfigFunction.DaliMaxTemperature, maxtempBytes[0], maxtempBytes[1], 0, 0);
                t.Add(wea2);
                
                // Remembered so the limits are only resent after a change.
                WriteText("Last" + LowPriorityFiles.MinTemperature, newMinTemperature.ToString());
                WriteText("Last" + LowPriorityFiles.MaxTemperature, newMaxTemperature.ToString());
            }

            // Subclasses may append extra telegrams after all base checks.
            CheckForSpecificChanges(t);
            return t;
        }

        /// <summary>
        /// Empty by default; overrides add to the list passed in.
        /// </summary>
        public virtual void CheckForSpecificChanges(List<OblerioData> dataList)
        {
            return;
        }

        /// <summary>
        /// Wraps every matching dimmer of the house base in this class or its DALI subclass.
        /// </summary>
        public static List<GalraTorCctDimmer> FindCctDimmers(HBRoot hbRoot, string deviceAddress, string interfaceName)
        {
            // Null or nonexistent root gives an empty list.
            if (hbRoot == null ||
                !hbRoot.Exists())
                return new List<GalraTorCctDimmer>();

            List<GalraTorCctDimmer> list = new List<GalraTorCctDimmer>();

            foreach (HBDimmer actorDimmer in HBDimmer.FindAll(hbRoot.HouseBasePath))
            {
                // Only dimmers of the XyY colour type are kept.
                if (actorDimmer.ColorChanger != ColorType.XyY)
                    continue;

                // Dimmers not on the given interface and device address are skipped.
                if (!GalraTorHelper.CheckInterfaceAndDeviceAddress(interfaceName, deviceAddress, actorDimmer))
                    continue;

                // A Type ending in the DT8 subclass's element type, compared case-insensitively,
                // gets that subclass instead.
                if (actorDimmer.Type.EndsWith(GalraTorActorsAndSensorsElements.Dali.GalraTorCctDimmer_DT8Dali.ELEMENT_TYPE, StringComparison.CurrentCultureIgnoreCase))
                {
                    list.Add(new GalraTorActorsAndSensorsElements.Dali.GalraTorCctDimmer_DT8Dali(actorDimmer.HouseBasePath));
                    continue;
                }
                list.Add(new GalraTorCctDimmer(actorDimmer.HouseBasePath));
            }
            return list;
        }

        /// <summary>
        /// Explicit interface members forward to the inherited properties.
        /// </summary>
        string IGarsaVex.Description { get => this.Description; set => this.Description = value; }
        string IGarsaVex.DeviceAddress { get => this.DeviceAddress; set => this.DeviceAddress = value; }
        string IGarsaVex.HouseBasePath { get => this.HouseBasePath; }
    }
}
