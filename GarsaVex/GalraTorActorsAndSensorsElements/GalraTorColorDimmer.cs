/*
 * Links a color dimmer, stored as text files under a house-base path, to bus telegrams.
 * ProcessTelegram decodes incoming events as RGB or HSV, depending on SendReceiveColorAsHsv, and
 * writes both the Proc and Act values, so the next poll sees nothing to resend. CheckForChanges
 * works the other way: it compares Proc values with Act values, and DimPerSec, MinValue, MaxValue
 * and DimOnValue with their "Last" copies, then builds the outgoing events. HasChanges lets a
 * caller skip polling: it checks the high-priority files on every call and the low-priority ones
 * at most every 3000 ms. FindColorDimmers picks the concrete class for each dimmer from its type
 * string.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Text;
using HouseBaseData.Actors;
using HouseBaseData;
using altaVio.Graphics;
using GarsaVex.Helper;
using GarsaVex.DataStructure;
using GarsaVex.DataStructure.Tcp;
using GarsaVex.GalraTorActorsAndSensorsElements.Dali;

namespace GarsaVex.GalraTorActorsAndSensorsElements
{
    public class GalraTorColorDimmer : HBDimmer, IGarsaVexActor, IGarsaVex
    {
        #region static Definitions
        public static string ELEMENT_TYPE = "GalraTor.ColorDimmer";

        /// <summary>
        /// These sets are static, so all instances of this class and its subclasses share them;
        /// HasChanges fills each one on its first call from the calling instance's file-name
        /// object.
        /// </summary>
        protected static HashSet<string> ListHighPriorityFiles = null;
        protected static HashSet<string> ListLowPriorityFiles = null;
        #endregion

        /// <summary>
        /// The string values are file names that HasChanges checks with a ".txt" extension on every
        /// call; GalraTorHelper.GetAllFieldsFromClass collects them into ListHighPriorityFiles.
        /// </summary>
        public class HighPriorityFiles : GalraTorHelper.PriorityFilesEmptyClass
        {
            public static string ProcValue = "ProcValue"; 
            public static string ActValue = "ActValue";
            public static string ProcColorR = "ProcColorR";
            public static string ActColorR = "ActColorR";
            public static string ProcColorG = "ProcColorG";
            public static string ActColorG = "ActColorG";
            public static string ProcColorB = "ProcColorB";
            public static string ActColorB = "ActColorB";
            public static string DimPerSec = "DimPerSec";
        }
        /// <summary>
        /// These config files are checked only every _lowPriorityTimeIntervalInMs, or when the
        /// check is forced.
        /// </summary>
        public class LowPriorityFiles : GalraTorHelper.PriorityFilesEmptyClass
        {
            public static string MinValue = "MinValue";
            public static string MaxValue = "MaxValue";
            public static string DimOnValue = "DimOnValue";
        }
        private const int _lowPriorityTimeIntervalInMs = 3000;
        protected GalraTorHelper.PriorityFilesEmptyClass highPriorityFiles;
        protected GalraTorHelper.PriorityFilesEmptyClass lowPriorityFiles;

        #region IGalraTorActor implements

        /// <summary>
        /// AddressSet and AddressReturn both read and write the same "Address" text, so setting
        /// either one changes both.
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
            List<GalraTorAddress> l = new List<GalraTorAddress>();
            l.Add(AddressReturn);
            return l;
        }

        /// <summary>
        /// The single entry lets telegrams from the return address pass.
        /// </summary>
        public List<AllowedListEntry> GetAllowedList()
        {
            List<AllowedListEntry> l = new List<AllowedListEntry>();
            l.Add(new AllowedListEntry() { Id = AddressReturn.GetOblerioAddress(), Mode = AllowedListEntry.ModeEnum.pass.ToString() });
            return l;
        }

        public DateTime HeartBeat
        {
            get
            {
                // DateTime.MinValue is passed as the default, so a dimmer without a stored
                // heartbeat reads as the earliest possible date.
                return ReadDateTimeText("HeartBeat", DateTime.MinValue, "dd.MM.yyyy HH:mm:ss");
            }
            set
            {
                WriteDateTimeText("HeartBeat", value);
            }
        }

        public void UpdateDescription(string description, string productId)
        {
            string real_description = description;
            // An empty or null description falls back to the product id; for example, "" with "X1"
            // gives "Dimmer X1".
            if (String.IsNullOrEmpty(description)) real_description = productId;

            Description = "Dimmer " + real_description;
        }

        public void ProcessTelegram(OblerioData oblerioData)
        {
            // A missing or disabled element ignores the telegram completely, and
            // ProcessSpecificTelegram is not called either.
            if (!Exists() || Disabled) return;

            OblerioActorEvent wae = oblerioData as OblerioActorEvent;
            if (wae != null)
            {
                Color color = null;

                // In HSV mode only GetColorHSV and Get are handled; any other function leaves
                // color null and returns below, skipping ProcessSpecificTelegram. In RGB mode
                // every event is read as RGB from data bytes 1 to 3.
                if (SendReceiveColorAsHsv)
                {
                    if (wae.Function == EFunktionEvent.GetColorHSV)
                    {
                        Int16 hue = (Int16)wae.EventDataAsInt16;
                        Byte sat = wae.EventData3;
                        Byte val = wae.EventData4;
                        // Hue is kept as the raw 16-bit number, while saturation and value are
                        // scaled from 0–255 to 0–1 and rounded to three places; for example, sat
                        // 128 gives 0.502.
                        color = new Color(((double)hue), Math.Round(((double)sat) / 255, 3), Math.Round(((double)val) / 255, 3), true);
                        LogAction($"ColorDimmer HSV Color change received [{AddressReturn}] desc[{Description}] -> h({hue}), s({sat}), v({val})");
                    }
                    else if (wae.Function == EFunktionEvent.Get)
                    {
                        int value = wae.EventData1;
                        LogAction($"ColorDimmer Value change received [{AddressReturn}] desc[{Description}] -> value({value})");
                        ActTime = DateTime.Now;
                        // ProcValue is written before the comparison so Proc and Act agree and
                        // CheckForChanges does not echo the value back; an unchanged value returns
                        // without running the script.
                        ProcValue = value;
                        if (ActValue == value) return;
                        // Only a non-zero value is remembered as LastOnValue, so switching off
                        // keeps the last on-level.
                        if (value > 0)
                        {
                            this.LastOnValue = value;
                        }
                        ActValue = value;
                        ExecutePrg(((float)value));
                        return;
                    }
                }
                else
                {
                    Byte red = wae.EventData1;
                    Byte grn = wae.EventData2;
                    Byte blu = wae.EventData3;
                    color = new Color(red, grn, blu, (byte)255) { HasaltaVioLogik = true };
                    LogAction($"ColorDimmer RGB Color change received [{AddressReturn}] desc[{Description}] -> red({red}), green({grn}), blue({blu})");
                }

                ActTime = DateTime.Now;

                bool changeSendPrgEvent = false;
                if (color == null)
                {
                    LogAction($"ColorDimmer color is null [{AddressReturn}] desc[{Description}])");
                    return;
                }

                // The color's brightness is what gets compared with ActValue, and it is also
                // copied to ProcValue.
                if (ActValue != color.ValuealtaVioLogik)
                {
                    if (color.ValuealtaVioLogik > 0)
                    {
                        this.LastOnValue = color.ValuealtaVioLogik;
                    }
                    Byte b = color.ValuealtaVioLogik; int x = b;
                    ActValue = b;
                    ProcValue = x;
                    changeSendPrgEvent = true;
                }

                // Color channels are stored only while brightness is above zero, so an off
                // telegram keeps the last color for the next switch-on.
                if (color.ValuealtaVioLogik > 0 && (color.RedaltaVioLogik != ActColorR || color.GreenaltaVioLogik != ActColorG || color.BluealtaVioLogik != ActColorB))
                {
                    Byte b = color.RedaltaVioLogik; int x = b;
                    ActColorR = b;
                    ProcColorR = x;

                    b = color.GreenaltaVioLogik; x = b;
                    ActColorG = b;
                    ProcColorG = x;

                    b = color.BluealtaVioLogik; x = b;
                    ActColorB = b;
                    ProcColorB = x;
                    changeSendPrgEvent = true;
                }
                // The script runs once, whether the brightness, the color or both changed.
                if (changeSendPrgEvent) ExecutePrg(color.ValuealtaVioLogik);
            }

            // Call specific Action 
            ProcessSpecificTelegram(oblerioData);
        }

        /// <summary>
        /// Hook for subclasses; it runs only for telegrams that got past the existence, disabled
        /// and null-color checks.
        /// </summary>
        protected virtual void ProcessSpecificTelegram(OblerioData oblerioData)
        {
        }

        /// <summary>
        /// The script runs only when the "Prg" text holds something other than whitespace; the new
        /// brightness is passed to it.
        /// </summary>
        protected void ExecutePrg(float value)
        {
            string prgName = "Prg";
            if (!string.IsNullOrWhiteSpace(ReadText(prgName)))
            {
                ScriptRunnerHelper.RunScript(this, prgName, this, null, value, null, null, null, null, null, null, null, null, null);
            }
        }
        #endregion

        public GalraTorColorDimmer(string houseBasePath) : base(houseBasePath)
        {
            highPriorityFiles = new HighPriorityFiles();
            lowPriorityFiles = new LowPriorityFiles();
        }

        private DateTime _lowPriorityTimeLastCheck = DateTime.Now;
        private bool _init = false;

        protected bool SendReceiveColorAsHsv { get; set; }

        /// <summary>
        /// The first changed high-priority file returns true at once. The low-priority timestamp is
        /// reset before its loop, so after a check, even one that finds a change, the next check
        /// waits another 3000 ms unless forceNoPriorityCheck is set.
        /// </summary>
        public bool HasChanges(bool forceNoPriorityCheck = false, Hashtable listOfFileChanges = null)
        {
            if (ListHighPriorityFiles == null) ListHighPriorityFiles = GalraTorHelper.GetAllFieldsFromClass(highPriorityFiles);
            if (ListLowPriorityFiles == null) ListLowPriorityFiles = GalraTorHelper.GetAllFieldsFromClass(lowPriorityFiles);
            foreach (string s in ListHighPriorityFiles)
            {
                if (HasFileChanged(s, ".txt", listOfFileChanges))
                {
                    return true;
                }
            }
            // Now Check for Low priority stuff like Min, Max, ...
            if (forceNoPriorityCheck || (DateTime.Now - _lowPriorityTimeLastCheck).TotalMilliseconds > _lowPriorityTimeIntervalInMs)
            {
                _lowPriorityTimeLastCheck = DateTime.Now;
                foreach (string s in ListLowPriorityFiles)
                {
                    if (HasFileChanged(s, ".txt", listOfFileChanges))
                    {
                        return true;
                    }
                }
                
            }
            return false;
        }

        public List<OblerioData> CheckForChanges()
        {
            List<OblerioData> list = new List<OblerioData>();
            if (!Exists() || Disabled) return list;

            // Once per instance, default config files are created, but only where none exist, so
            // existing settings are kept.
            if (!_init)
            {
                _init = true;
                if (!ExistsText(LowPriorityFiles.MinValue)) WriteText(LowPriorityFiles.MinValue, "0");
                if (!ExistsText(LowPriorityFiles.MaxValue)) WriteText(LowPriorityFiles.MaxValue, "255");
                if (!ExistsText(LowPriorityFiles.DimOnValue)) WriteText(LowPriorityFiles.DimOnValue, "0");
            }
            float dimPerSec = ReadFloatText(HighPriorityFiles.DimPerSec, 0);
            float lastDimPerSec = ReadFloatText("Last" + HighPriorityFiles.DimPerSec, 0);
            // Action Events

            // Send Dim
            if (Math.Abs(dimPerSec - lastDimPerSec) > 0.01)
            {
                Byte dtr2 = 10;
                if (dimPerSec > 0)
                {
                    // dimup
                    list.Add(new OblerioActorEvent(AddressSet, EFunktionEvent.AufHeller, (byte)dimPerSec, 0x00, 0x00, dtr2));
                }
                else if (dimPerSec < 0)
                {
                    //dimdown
                    list.Add(new OblerioActorEvent(AddressSet, EFunktionEvent.AbDunkler, (byte)(dimPerSec * -1), 0x00, 0x00, dtr2));
                }
                else
                {
                    //stopdim
                    list.Add(new OblerioActorEvent(AddressSet, EFunktionEvent.Stopp, 0x00, 0x00, 0x00, 0x00));
                }
                WriteText("Last" + HighPriorityFiles.DimPerSec, ReadText(HighPriorityFiles.DimPerSec));
            }

            // Send Value / Color
            int pval = ProcValue;
            int pcr = ProcColorR;
            int pcg = ProcColorG;
            int pcb = ProcColorB;
            // Act values are set to the Proc values before the event is built, so the next poll
            // finds them equal and sends nothing.
            if (pval != ActValue || pcr != ActColorR || pcg != ActColorG || pcb != ActColorB)
            {
                if (pval > 0)
                {
                    this.LastOnValue = pval;
                }
                ActValue = pval;
                ActColorR = pcr;
                ActColorG = pcg;
                ActColorB = pcb;
                OblerioActorEvent wae = null;
                if (SendReceiveColorAsHsv)
                {
                    double h;
                    double s;
                    double v;
                    // With brightness 0, hue and saturation come from the current ActColor and v
                    // is forced to 0, so the light turns off but keeps its color.
                    if (pval > 0)
                    {
                        Color c = new Color(pcr, pcg, pcb, pval);
                        h = c.Hue;
                        s = c.Saturation0to100;
                        v = c.Value0to100;
                    } else {
                        ColorCalculations.ColorToHSV(ActColor, out h, out s, out v);
                        v = 0;
                    }
                    h = Math.Round(h, 0);
                    s = Math.Round(s, 0);
                    v = Math.Round(v, 0);
                    // The rounded hue is cut to Int16 and split into two bytes in the machine's
                    // byte order. Percentages are scaled to 0–255 by 2.55, and Convert.ToByte
                    // rounds halves to even; for example, 50 gives 127.5, which becomes 128.
                    byte[] arHue = BitConverter.GetBytes((Int16)h);
                    Byte sat = Convert.ToByte(s * 2.55);
                    Byte val = Convert.ToByte(v * 2.55);
                    wae = new OblerioActorEvent(AddressSet, EFunktionEvent.SetColorHSV, arHue[0], arHue[1], sat, val);
                    LogAction($"ColorDimmer changed on HouseBase send HSV Color [{AddressReturn}] desc[{Description}] -> h({h}), s({sat}), v({val})");
                }
                else
                {
                    Color c = new Color(pcr, pcg, pcb, pval);
                    // Convert.ToByte throws if ProcSpeed is outside 0–255.
                    wae = new OblerioActorEvent(AddressSet, EFunktionEvent.DirectControl, c.Red, c.Green, c.Blue, Convert.ToByte(ProcSpeed));
                    LogAction($"ColorDimmer changed on HouseBase send RGB Color [{AddressReturn}] desc[{Description}] -> red({c.Red}), green({c.Green}), blue({c.Blue})");
                }
                // The script runs before the event is added to the list.
                ExecutePrg(pval);
                list.Add(wae);
            }

            // Send Config
            int min = ReadIntegerText(LowPriorityFiles.MinValue, 0);
            // The Last values default to -1, so the first poll after the Last files are missing
            // always sends the config. A change to any one of min, max or dim-on sends all three.
            int lastMin = ReadIntegerText("Last" + LowPriorityFiles.MinValue, -1);
            int max = ReadIntegerText(LowPriorityFiles.MaxValue, 255);
            int lastMax = ReadIntegerText("Last" + LowPriorityFiles.MaxValue, -1);
            int dimon = ReadIntegerText(LowPriorityFiles.DimOnValue, 0);
            int lastDimOn = ReadIntegerText("Last" + LowPriorityFiles.DimOnValue, -1);
            if (min != lastMin || max != lastMax || dimon != lastDimOn)
            {
                // Convert.ToByte throws for values outside 0–255, and in that case no Last file is
                // updated.
                list.Add(new OblerioConfig(AddressSet, true, EConfigFunction.DimmerMinLevel, Convert.ToByte(min), 0x00, 0x00, 0x00));
                list.Add(new OblerioConfig(AddressSet, true, EConfigFunction.DimmerMaxLevel, Convert.ToByte(max), 0x00, 0x00, 0x00));
                list.Add(new OblerioConfig(AddressSet, true, EConfigFunction.DimmerDimOnValue, Convert.ToByte(dimon), 0x00, 0x00, 0x00));
                WriteText("Last" + LowPriorityFiles.MinValue, min.ToString());
                WriteText("Last" + LowPriorityFiles.MaxValue, max.ToString());
                WriteText("Last" + LowPriorityFiles.DimOnValue, dimon.ToString());
            }

            // Subclasses may add their own events to the list after the standard ones.
            CheckForSpecificChanges(list);

            return list;
        }

        public virtual void CheckForSpecificChanges(List<OblerioData> dataList)
        {
        }

        /// <summary>
        /// Returns an empty list for a null or missing root. Only dimmers of color type that match
        /// the interface and device address are included. The first matching type suffix decides
        /// the subclass, the exact "OblerioZeroConfig.RgbDaliDimmer" type also maps to RgbwDali,
        /// and any other type becomes this base class.
        /// </summary>
        public static List<GalraTorColorDimmer> FindColorDimmers(HBRoot hbRoot, string deviceAddress, string interfaceName)
        {
            if (hbRoot == null || !hbRoot.Exists()) return new List<GalraTorColorDimmer>();
            List<GalraTorColorDimmer> dList = new List<GalraTorColorDimmer>();
            foreach (var d in HBDimmer.FindAll(hbRoot.HouseBasePath))
            {
                if (d.ColorChanger != HBDimmer.ColorType.Color) continue;

                //Check interface Name/Address
                if (!GalraTorHelper.CheckInterfaceAndDeviceAddress(interfaceName, deviceAddress, d))
                {
                    continue;
                }

                if (d.Type.EndsWith(GalraTorColorDimmer_RgbwDali.ELEMENT_TYPE, StringComparison.CurrentCultureIgnoreCase) ||
                    string.Equals(d.Type, "OblerioZeroConfig.RgbDaliDimmer", StringComparison.CurrentCultureIgnoreCase))
                {
                    dList.Add(new GalraTorColorDimmer_RgbwDali(d.HouseBasePath));
                }
                else if (d.Type.EndsWith(GalraTorColorDimmer_DT8Dali.ELEMENT_TYPE, StringComparison.CurrentCultureIgnoreCase))
                {
                    dList.Add(new GalraTorColorDimmer_DT8Dali(d.HouseBasePath));
                }
                else if (d.Type.EndsWith(GalraTorColorWithWhiteDimmer_DT8Dali.ELEMENT_TYPE, StringComparison.CurrentCultureIgnoreCase))
                {
                    dList.Add(new GalraTorColorWithWhiteDimmer_DT8Dali(d.HouseBasePath));
                }
                else
                {
                    dList.Add(new GalraTorColorDimmer(d.HouseBasePath));
                }
            }

            return dList;
        }

        /// <summary>
        /// These explicit interface members forward to the inherited HBDimmer properties.
        /// </summary>
        string IGarsaVex.Description { get => this.Description; set => this.Description = value; }
        string IGarsaVex.DeviceAddress { get => this.DeviceAddress; set => this.DeviceAddress = value; }
        string IGarsaVex.HouseBasePath => this.HouseBasePath;
    }
}
