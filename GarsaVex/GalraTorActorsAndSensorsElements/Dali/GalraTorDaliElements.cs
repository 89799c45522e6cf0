/*
 * Adapts generic dimmer and weather elements to DALI devices; each class gets its own high and low
 * priority file sets and answers CheckRules with a list of telegrams. On the first CheckRules call
 * each class queues a setup batch of one or two config telegrams and a latching actor event for
 * status updates, and the _init flag keeps it from being queued again. The RGBW dimmer also reads
 * four channel address values from its low priority files. It sends them in a single 32-byte
 * config telegram during setup and again whenever CheckForSpecificChanges sees that one differs
 * from its stored "Last" copy. The dimmer constructors set TimeToCheck to 10 seconds.
 */
using System;
using System.Collections.Generic;
using GarsaVex.DataStructure;
using GarsaVex.DataStructure.Tcp;

namespace GarsaVex.GalraTorActorsAndSensorsElements.Dali
{
    /// <summary>
    /// RGBW dimmer whose four colour channels each have their own DALI address, kept in low
    /// priority files and sent to the device as one config telegram.
    /// </summary>
    public class GalraTorColorDimmer_RgbwDali : GalraTorColorDimmer, IGarsaVexWithRules
    {
        bool _init;//Damit die Regeln nur einmal gesendet werden
        public static string ELEMENT_TYPE = "ColorDimmer_RgbwDali";

        /// <summary>
        /// Adds nothing to the inherited high priority file set, but gives this element type its
        /// own instance.
        /// </summary>
        public class HighPriorityFilesColorDimmer_RgbwDali : GalraTorColorDimmer.HighPriorityFiles
        {
            public HighPriorityFilesColorDimmer_RgbwDali() : base()
            {
            }
        }
        /// <summary>
        /// Carries the key names of the four channel address values; prefixing a key with "Last"
        /// gives the key of the copy from the last send.
        /// </summary>
        public class LowPriorityFilesColorDimmer_RgbwDali : GalraTorColorDimmer.LowPriorityFiles
        {

            public LowPriorityFilesColorDimmer_RgbwDali() : base()
            {
            }
            /// <summary>
            /// The same literal is read again in SendRgbAddress, so renaming this key means
            /// changing both places.
            /// </summary>
            public static string AddressRed = "Address_Red";
            public static string AddressGreen = "Address_Green";
            public static string AddressBlue = "Address_Blue";
            public static string AddressWhite = "Address_White";
        }

        /// <summary>
        /// The base constructor runs first, and then its file sets are replaced by the subclass
        /// versions so that reads and writes go through this element type's sets.
        /// </summary>
        public GalraTorColorDimmer_RgbwDali(string houseBasePath) : base(houseBasePath)
        {
            highPriorityFiles = new HighPriorityFilesColorDimmer_RgbwDali();
            lowPriorityFiles = new LowPriorityFilesColorDimmer_RgbwDali();
            TimeToCheck = TimeSpan.FromSeconds(10);
        }

        /// <summary>
        /// Incoming telegrams need no handling beyond the base class.
        /// </summary>
        protected override void ProcessSpecificTelegram(OblerioData oblerioData)
        {

        }
        /// <summary>
        /// Reads each current address and its "Last" copy as integers, with 0 when absent, and
        /// queues a new address telegram when any pair differs. Example: Address_Red 5 and
        /// LastAddress_Red 4 give a send, and LastAddress_Red is then written as 5. When no value
        /// has been stored yet, every pair reads 0 and 0, so nothing is sent.
        /// </summary>
        public override void CheckForSpecificChanges(List<OblerioData> dataList)
        {
            int currentRed = ReadIntegerText(LowPriorityFilesColorDimmer_RgbwDali.AddressRed, 0);
            int lastRed = base.ReadIntegerText("Last" + LowPriorityFilesColorDimmer_RgbwDali.AddressRed, 0);
            int currentGreen = base.ReadIntegerText(LowPriorityFilesColorDimmer_RgbwDali.AddressGreen, 0);
            int lastGreen = base.ReadIntegerText("Last" + LowPriorityFilesColorDimmer_RgbwDali.AddressGreen, 0);
            int currentBlue = base.ReadIntegerText(LowPriorityFilesColorDimmer_RgbwDali.AddressBlue, 0);
            int lastBlue = base.ReadIntegerText("Last" + LowPriorityFilesColorDimmer_RgbwDali.AddressBlue, 0);
            int currentWhite = base.ReadIntegerText(LowPriorityFilesColorDimmer_RgbwDali.AddressWhite, 0);
            int lastWhite = base.ReadIntegerText("Last" + LowPriorityFilesColorDimmer_RgbwDali.AddressWhite, 0);
            // One changed channel is enough; all four "Last" copies are then rewritten together.
            if (currentRed != lastRed || currentGreen != lastGreen || currentBlue != lastBlue || currentWhite != lastWhite)
            {
                // Runs before the "Last" copies are written. If it throws, they keep their old
                // values, so the same difference is found and retried on the next check.
                SendRgbAddress(dataList);
                base.WriteText("Last" + LowPriorityFilesColorDimmer_RgbwDali.AddressRed, currentRed.ToString(), false);
                base.WriteText("Last" + LowPriorityFilesColorDimmer_RgbwDali.AddressGreen, currentGreen.ToString(), false);
                base.WriteText("Last" + LowPriorityFilesColorDimmer_RgbwDali.AddressBlue, currentBlue.ToString(), false);
                base.WriteText("Last" + LowPriorityFilesColorDimmer_RgbwDali.AddressWhite, currentWhite.ToString(), false);
            }
        }
        /// <summary>
        /// Parses the four addresses as unsigned 64-bit numbers and appends one config telegram
        /// holding all four. Red, green and blue default to an empty string, which fails to parse
        /// and throws OblerioException. White defaults to "0", so a missing white address is sent
        /// as 0 instead of failing.
        /// </summary>
        private void SendRgbAddress(List<OblerioData> dataList)
        {
            string txtRed = base.ReadText("Address_Red", "", false);
            string txtGreen = base.ReadText("Address_Green", "", false);
            string txtBlue = base.ReadText("Address_Blue", "", false);
            string txtWhite = base.ReadText("Address_White", "0", false);
            if (!UInt64.TryParse(txtRed, out UInt64 intRed)) throw new OblerioException("[ColorDaliDimmer] Beim " + base.EntryName + " konnte die Methode SendRgbAddress() die Adresse für die Rote Farbe nicht korrekt lesen");
            if (!UInt64.TryParse(txtGreen, out UInt64 intGreen)) throw new OblerioException("[ColorDaliDimmer] Beim " + base.EntryName + " konnte die Methode SendRgbAddress() die Adresse für die Grüne Farbe nicht korrekt lesen");
            if (!UInt64.TryParse(txtBlue, out UInt64 intBlue)) throw new OblerioException("[ColorDaliDimmer] Beim " + base.EntryName + " konnte die Methode SendRgbAddress() die Adresse für die Blaue Farbe nicht korrekt lesen");
            if (!UInt64.TryParse(txtWhite, out UInt64 intWhite)) throw new OblerioException("[ColorDaliDimmer] Beim " + base.EntryName + " konnte die Methode SendRgbAddress() die Adresse für die Weisse Farbe nicht korrekt lesen");
            // The address telegram is the 32-byte config type, which takes all four channel
            // addresses at once.
            dataList.Add(new OblerioConfig32Bytes(AddressSet, true, EConfigFunction.DaliRgbAdress, intRed, intGreen, intBlue, intWhite));
        }
        public DateTime LastCheckedDateTime { get; set; } //Saves the last checked DateTime
        public TimeSpan TimeToCheck { get; set; } //Saves the Interval in seconds
        /// <summary>
        /// This returns the commands for one check. The setup batch is included only on the first
        /// call for this instance that builds it; afterwards only CheckForSpecificRules can add
        /// anything, and here it adds nothing.
        /// </summary>
        public List<OblerioData> CheckRules()
        {
            // A fresh list is built on each call, so the caller owns what is returned.
            List<OblerioData> dataList = new List<OblerioData>();
            // _init is set only once the whole batch is built. If SendRgbAddress throws, the
            // batch is dropped and the next check builds it again.
            if (!_init)
            {
                // The setup batch goes out in this order: first the RGB availability config, then
                // the channel addresses, then the latching event that requests status updates.
                dataList.Add(new OblerioConfig(AddressSet, true, EConfigFunction.DaliRgbAvailable, 1, 0, 0, 0));
                SendRgbAddress(dataList);
                dataList.Add(new OblerioActorEvent(AddressSet, EFunktionEvent.Latching, 0, 0, 0, 0)); //Statusupdates
                _init = true;
            }
            // Called on every check, whether or not the setup batch was added.
            CheckForSpecificRules(dataList);
            return dataList;
        }
        /// <summary>
        /// Hook for rules that repeat on each check; here it adds nothing, so after setup
        /// CheckRules returns an empty list.
        /// </summary>
        public void CheckForSpecificRules(List<OblerioData> dataList)
        {

        }
    }

    /// <summary>
    /// DT8 colour dimmer with a white channel; unlike the RGBW dimmer it has no per-channel
    /// addresses and sends only a fixed setup batch.
    /// </summary>
    public class GalraTorColorWithWhiteDimmer_DT8Dali : GalraTorColorDimmer, IGarsaVexWithRules
    {
        bool _init;//Damit die Regeln nur einmal gesendet werden
        public static string ELEMENT_TYPE = "ColorWithWhiteDimmer_DT8Dali";

        public class HighPriorityFilesColorWithWhiteDimmer_DT8Dali : GalraTorColorDimmer.HighPriorityFiles
        {
            public HighPriorityFilesColorWithWhiteDimmer_DT8Dali() : base()
            {
            }
        }
        public class LowPriorityFilesColorWithWhiteDimmer_DT8Dali : GalraTorColorDimmer.LowPriorityFiles
        {

            public LowPriorityFilesColorWithWhiteDimmer_DT8Dali() : base()
            {
            }
        }

        /// <summary>
        /// Besides the file sets and check interval, it turns on HSV colour exchange for this
        /// element.
        /// </summary>
        public GalraTorColorWithWhiteDimmer_DT8Dali(string houseBasePath) : base(houseBasePath)
        {
            highPriorityFiles = new HighPriorityFilesColorWithWhiteDimmer_DT8Dali();
            lowPriorityFiles = new LowPriorityFilesColorWithWhiteDimmer_DT8Dali();
            TimeToCheck = TimeSpan.FromSeconds(10);
            SendReceiveColorAsHsv = true; //hsv = true Der Kunde will die Farbe als HSV angezigt bekommen, und auch als HSV steuern
        }
        protected override void ProcessSpecificTelegram(OblerioData oblerioData)
        {

        }
        public override void CheckForSpecificChanges(List<OblerioData> dataList)
        {

        }
        public DateTime LastCheckedDateTime { get; set; } //Saves the last checked DateTime
        public TimeSpan TimeToCheck { get; set; } //Saves the Interval in seconds
        /// <summary>
        /// After the first call only CheckForSpecificRules can add telegrams, and it adds none, so
        /// later calls return an empty list.
        /// </summary>
        public List<OblerioData> CheckRules()
        {
            List<OblerioData> dataList = new List<OblerioData>();
            if (!_init)
            {
                // The flag is set before the telegrams are added, so the batch is queued on the
                // first call only, even if that call does not complete.
                _init = true;
                // Uses the same config function as the plain DALI dimmer and the tunable white
                // dimmer; only the first value differs, 3 here against 1 and 4 there.
                dataList.Add(new OblerioConfig(AddressSet, true, EConfigFunction.DaliCctWave, 3, 0, 0, 0)); //Immer CCT Tc-Wave    
                dataList.Add(new OblerioActorEvent(AddressSet, EFunktionEvent.Latching, 0, 0, 0, 0)); //Statusupdates
            }
            CheckForSpecificRules(dataList);
            return dataList;
        }
        public void CheckForSpecificRules(List<OblerioData> dataList)
        {

        }
    }

    /// <summary>
    /// Single-channel DALI dimmer that only needs the CCT wave config and the status subscription
    /// on first check.
    /// </summary>
    public class GalraTorDimmer_Dali : GalraTorDimmer, IGarsaVexWithRules
    {
        bool _init;//Damit die Regeln nur einmal gesendet werden
        public static string ELEMENT_TYPE = "Dimmer_Dali";

        public class HighPriorityFilesDimmer_Dali : GalraTorDimmer.HighPriorityFiles
        {
            public HighPriorityFilesDimmer_Dali() : base()
            {
            }
        }
        public class LowPriorityFilesDimmer_Dali : GalraTorDimmer.LowPriorityFiles
        {

            public LowPriorityFilesDimmer_Dali() : base()
            {
            }
        }

        /// <summary>
        /// Swaps in the dimmer-specific file sets after the base constructor and sets a 10-second
        /// check interval.
        /// </summary>
        public GalraTorDimmer_Dali(string houseBasePath) : base(houseBasePath)
        {
            highPriorityFiles = new HighPriorityFilesDimmer_Dali();
            lowPriorityFiles = new LowPriorityFilesDimmer_Dali();
            TimeToCheck = TimeSpan.FromSeconds(10);
        }

        public override void ProcessSpecificTelegram(OblerioData oblerioData)
        {

        }
        public override void CheckForSpecificChanges(List<OblerioData> dataList)
        {

        }
        public DateTime LastCheckedDateTime { get; set; } //Saves the last checked DateTime
        public TimeSpan TimeToCheck { get; set; } //Saves the Interval in seconds
        /// <summary>
        /// Queues the setup batch once per instance; every later call returns an empty list.
        /// </summary>
        public List<OblerioData> CheckRules()
        {
            List<OblerioData> dataList = new List<OblerioData>();
            if (!_init)
            {
                _init = true;
                // The first value 1 is what distinguishes this setup from the DT8 colour (3) and
                // tunable white (4) variants.
                dataList.Add(new OblerioConfig(AddressSet, true, EConfigFunction.DaliCctWave, 1, 0, 0, 0));
                dataList.Add(new OblerioActorEvent(AddressSet, EFunktionEvent.Latching, 0, 0, 0, 0)); //Statusupdates
            }
            CheckForSpecificRules(dataList);
            return dataList;
        }
        public void CheckForSpecificRules(List<OblerioData> dataList)
        {

        }
    }
    /// <summary>
    /// Weather sensor on a DALI-2 bus. The class has no access modifier, so it is visible only
    /// within its assembly.
    /// </summary>
    class GalraTorMeteo_Dali2Sensor : GalraTorMeteo, IGarsaVexWithRules
    {
        bool _init;//Damit die Regeln nur einmal gesendet werden
        public static string ELEMENT_TYPE = "Meteo_Dali2Sensor";

        public class HighPriorityFilesMeteo_Dali2Sensor : GalraTorMeteo.HighPriorityFiles
        {
            public HighPriorityFilesMeteo_Dali2Sensor() : base()
            {
            }
        }
        public class LowPriorityFilesMeteo_Dali2Sensor : GalraTorMeteo.LowPriorityFiles
        {

            public LowPriorityFilesMeteo_Dali2Sensor() : base()
            {
            }
        }


        /// <summary>
        /// Unlike the dimmers, this constructor leaves TimeToCheck unset.
        /// </summary>
        public GalraTorMeteo_Dali2Sensor(string houseBasePath) : base(houseBasePath)
        {
            highPriorityFiles = new HighPriorityFilesMeteo_Dali2Sensor();
            lowPriorityFiles = new LowPriorityFilesMeteo_Dali2Sensor();
        }
        public override void ProcessSpecificTelegram(OblerioData oblerioData)
        {

        }
        public DateTime LastCheckedDateTime { get; set; } //Saves the last checked DateTime
        public TimeSpan TimeToCheck { get; set; } //Saves the Interval in seconds
        /// <summary>
        /// Sends the brightness-available config and the status subscription once, addressed
        /// through Address rather than AddressSet as the dimmers do.
        /// </summary>
        public List<OblerioData> CheckRules()
        {
            List<OblerioData> dataList = new List<OblerioData>();
            if (!_init)
            {
                _init = true;
                // Enables brightness reporting on the sensor, and the latching event below then
                // subscribes to its status updates.
                dataList.Add(new OblerioConfig(Address, true, EConfigFunction.Dali2SensorBrightnessAvailable, 1, 0, 0, 0));
                dataList.Add(new OblerioActorEvent(Address, EFunktionEvent.Latching, 0, 0, 0, 0)); //Statusupdates
            }
            CheckForSpecificRules(dataList);
            return dataList;
        }
        public void CheckForSpecificRules(List<OblerioData> dataList)
        { 

        }
    }

    /// <summary>
    /// Second DALI weather sensor type; it has the same structure as the DALI-2 sensor but uses its
    /// own config function for brightness.
    /// </summary>
    class GalraTorMeteo_DaliMSensor : GalraTorMeteo, IGarsaVexWithRules
    {
        bool _init;//Damit die Regeln nur einmal gesendet werden
        public static string ELEMENT_TYPE = "Meteo_DaliMSensor";

        public class HighPriorityFilesMeteo_DaliMSensor : GalraTorMeteo.HighPriorityFiles
        {
            public HighPriorityFilesMeteo_DaliMSensor() : base()
            {
            }
        }
        public class LowPriorityFilesMeteo_DaliMSensor : GalraTorMeteo.LowPriorityFiles
        {

            public LowPriorityFilesMeteo_DaliMSensor() : base()
            {
            }
        }


        /// <summary>
        /// Replaces the base file sets with this type's own; TimeToCheck is not set here.
        /// </summary>
        public GalraTorMeteo_DaliMSensor(string houseBasePath) : base(houseBasePath)
        {
            highPriorityFiles = new HighPriorityFilesMeteo_DaliMSensor();
            lowPriorityFiles = new LowPriorityFilesMeteo_DaliMSensor();
        }
        public override void ProcessSpecificTelegram(OblerioData oblerioData)
        {

        }
        public DateTime LastCheckedDateTime { get; set; } //Saves the last checked DateTime
        public TimeSpan TimeToCheck { get; set; } //Saves the Interval in seconds
        /// <summary>
        /// Queues the one-time setup batch on Address; later calls return only what
        /// CheckForSpecificRules adds, which is nothing.
        /// </summary>
        public List<OblerioData> CheckRules()
        {
            List<OblerioData> dataList = new List<OblerioData>();
            if (!_init)
            {
                _init = true;
                // Only the config function differs from the DALI-2 sensor setup; the values 1, 0,
                // 0, 0 are the same.
                dataList.Add(new OblerioConfig(Address, true, EConfigFunction.DaliMSensorBrightnessAvailable, 1, 0, 0, 0));
                dataList.Add(new OblerioActorEvent(Address, EFunktionEvent.Latching, 0, 0, 0, 0)); //Statusupdates
            }
            CheckForSpecificRules(dataList);
            return dataList;
        }
        public void CheckForSpecificRules(List<OblerioData> dataList)
        {

        }
    }

    /// <summary>
    /// DT8 tunable white dimmer; its setup differs from the other dimmers only in the value passed
    /// with the CCT wave config.
    /// </summary>
    public class GalraTorTunableWhiteDimmer_DT8Dali : GalraTorTunableWhiteDimmer, IGarsaVexWithRules
    {
        bool _init;//Damit die Regeln nur einmal gesendet werden
        public static string ELEMENT_TYPE = "TunableWhiteDimmer_DT8Dali";

        public class HighPriorityFilesTunableWhiteDimmer_DT8Dali : GalraTorTunableWhiteDimmer.HighPriorityFiles
        {
            public HighPriorityFilesTunableWhiteDimmer_DT8Dali() : base()
            {
            }
        }
        public class LowPriorityFilesTunableWhiteDimmer_DT8Dali : GalraTorTunableWhiteDimmer.LowPriorityFiles
        {

            public LowPriorityFilesTunableWhiteDimmer_DT8Dali() : base()
            {
            }
        }

        /// <summary>
        /// Installs the tunable-white file sets after the base constructor and sets a 10-second
        /// check interval.
        /// </summary>
        public GalraTorTunableWhiteDimmer_DT8Dali(string houseBasePath) : base(houseBasePath)
        {
            highPriorityFiles = new HighPriorityFilesTunableWhiteDimmer_DT8Dali();
            lowPriorityFiles = new LowPriorityFilesTunableWhiteDimmer_DT8Dali();
            TimeToCheck = TimeSpan.FromSeconds(10);
        }

        public override void ProcessSpecificTelegram(OblerioData oblerioData)
        {

        }
        public override void CheckForSpecificChanges(List<OblerioData> dataList)
        {

        }
        public DateTime LastCheckedDateTime { get; set; } //Saves the last checked DateTime
        public TimeSpan TimeToCheck { get; set; } //Saves the Interval in seconds
        /// <summary>
        /// _init is flipped before the adds, so the CCT wave config and status subscription are
        /// queued on the first call only.
        /// </summary>
        public List<OblerioData> CheckRules()
        {
            List<OblerioData> dataList = new List<OblerioData>();
            if (!_init)
            {
                _init = true;
                dataList.Add(new OblerioConfig(AddressSet, true, EConfigFunction.DaliCctWave, 4, 0, 0, 0));//Manual Setting Off DALI CCT Wave with rotation off
                dataList.Add(new OblerioActorEvent(AddressSet, EFunktionEvent.Latching, 0, 0, 0, 0)); //Statusupdates
            }
            CheckForSpecificRules(dataList);
            return dataList;
        }
        /// <summary>
        /// Empty per-check hook, so no telegrams are added after setup.
        /// </summary>
        public void CheckForSpecificRules(List<OblerioData> dataList)
        {

        }
    }
}
