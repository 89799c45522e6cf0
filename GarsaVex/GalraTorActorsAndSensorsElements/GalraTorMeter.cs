/*
 * Adapts a house-data meter to the GarsaVex sensor interfaces. The meter's stored Address text is
 * parsed into a GalraTorAddress, and both the listen list and a single pass-mode allowed-list
 * entry are built from it. An incoming telegram is acted on only when the meter exists, is not
 * disabled and the data is an analog-input event. Such events are logged and passed to an
 * overridable hook, while any other data is logged as an error and dropped. Local-function queries
 * go to a LocalFunctionSensor that the constructor creates on the same house path.
 */
using HouseBaseData;
using HouseBaseData.LocalFunction;
using HouseBaseData.Sensors.Meters;
using Newtonsoft.Json;
using System;
using System.Collections.Generic;
using GarsaVex.DataStructure.Tcp;
using GarsaVex.Helper;
using static GarsaVex.Helper.GalraTorHelper;
using GarsaVex.DataStructure;

namespace GarsaVex.GalraTorActorsAndSensorsElements
{
    public class GalraTorMeter : HBMeter, IGarsaVexSensor, HouseBaseData.LocalFunction.ILocalFunctionSensor
    {

        /// <summary>
        /// Empty marker subclasses; each meter holds one instance of each in highPriorityFiles and
        /// lowPriorityFiles.
        /// </summary>
        public class HighPriorityFiles : PriorityFilesEmptyClass   
        {
            public HighPriorityFiles() { }
        }
        public class LowPriorityFiles : PriorityFilesEmptyClass
        {
            public LowPriorityFiles() { }
        }


        private LocalFunctionSensor _localFunctionSensor;
        private const int _lowPriorityTimeIntervalInMs = 1000;
        private DateTime _lowPriorityTimeLastCheck = DateTime.Now;

        #region Properties

        protected static HashSet<string> ListHighPriorityFiles = null;
        protected static HashSet<string> ListLowPriorityFiles = null;

        protected GalraTorHelper.PriorityFilesEmptyClass highPriorityFiles;
        protected GalraTorHelper.PriorityFilesEmptyClass lowPriorityFiles;

        /// <summary>
        /// Type identifier string for this element kind.
        /// </summary>
        public static string ELEMENT_TYPE = "GalraTor.Meter";

        #endregion Properties



        #region Constructors

        public GalraTorMeter(string houseBasePath) : base(houseBasePath)
        {
            this.highPriorityFiles = new HighPriorityFiles();
            this.lowPriorityFiles = new LowPriorityFiles();

            // Created on the same house path with the single input name "Prg_Input";
            // IsLocalFunctionSupported and GetLocalFunctionMap both delegate to it.
            this._localFunctionSensor = new HouseBaseData.LocalFunction.LocalFunctionSensor(houseBasePath, new List<String>() { "Prg_Input" });
        }
        #endregion Constructors




        #region IGarsaVexSensor - implemented methods / properties


        /// <summary>
        /// These explicit interface members pass straight through to the HBMeter base, so reads and
        /// writes hit the same stored values.
        /// </summary>
        string IGarsaVex.Description
        {
            get { return base.Description; }
            set { base.Description = value; }
        }
        string IGarsaVex.DeviceAddress
        {
            get { return base.DeviceAddress; }
            set { base.DeviceAddress = value; }
        }
        string IGarsaVex.HouseBasePath => base.HouseBasePath;




        public GarsaVex.DataStructure.Tcp.GalraTorAddress Address
        {
            // Re-read and re-parsed on every get, with an empty string as the default when nothing
            // is stored; the setter stores value.ToString() as text.
            get { return (new GarsaVex.DataStructure.Tcp.GalraTorAddress()).Parse(ReadText("Address", "", false)); }
            set { WriteText("Address", value.ToString(), false); }
        }

        public List<GalraTorAddress> GetAddressToListen()
        {
            List<GalraTorAddress> addresses = new List<GalraTorAddress>();
            // The list always holds exactly one entry, this meter's own address.
            addresses.Add(Address);
            return addresses;
        }

        public List<AllowedListEntry> GetAllowedList()
        {
            List<AllowedListEntry> allowedListEntries = new List<AllowedListEntry>();
            // Address is read again here, so the entry id follows whatever Address is currently
            // stored.
            allowedListEntries.Add(new AllowedListEntry() { Id = this.Address.GetOblerioAddress(), Mode = AllowedListEntry.ModeEnum.pass.ToString() });
            return allowedListEntries;
        }

        public DateTime HeartBeat
        {
            // Parsed with the pattern "dd.MM.yyyy HH:mm:ss", with DateTime.MinValue as the
            // default.
            get { return ReadDateTimeText("HeartBeat", DateTime.MinValue, "dd.MM.yyyy HH:mm:ss"); }
            set { WriteDateTimeText("HeartBeat", value, false); }
        }

        public void UpdateDescription(string description, string productId)
        {
            string desc = description;
            // A null or empty description falls back to the product id, e.g. description "" with
            // productId "X1" stores "X1".
            if (String.IsNullOrEmpty(description)) desc = productId;
            Description = desc;
        }

        public void ProcessTelegram(OblerioData oblerioData)
        {
            // Telegrams for a meter that is missing or disabled are ignored without logging.
            if (!Exists() || Disabled) return;
            float value = 0;

            if (oblerioData is OblerioAiEventFromOblerio)
            {
                var temp = (OblerioAiEventFromOblerio)oblerioData;
                value = temp.Value;
            }
            else
            {
                // Data other than an analog-input event is logged and never reaches
                // ProcessSpecificTelegram.
                LogAction("ERROR Sensor change received [" + Address + "] unknown data-> " + oblerioData.ToByteArray());
                return;
            }

            // The value is used only for this log line.
            LogAction("Sensor change received [" + Address + "] -> " + value + " todo Unit");
            // Receives the original data object, not the extracted value.
            ProcessSpecificTelegram(oblerioData);
        }




        /// <summary>
        /// Does nothing here; a derived class overrides it to react to accepted analog events.
        /// </summary>
        public virtual void ProcessSpecificTelegram(OblerioData oblerioData)
        {
            //--define in derived class 
        }



        /// <summary>
        /// Wraps each matching HBMeter in a new GalraTorMeter on the same house path. A null or
        /// nonexistent root yields an empty list, not null.
        /// </summary>
        public static List<GalraTorMeter> FindMeters(HBRoot hbRoot, string deviceAddress, string interfaceName)
        {
            if (hbRoot == null || !hbRoot.Exists())
                return new List<GalraTorMeter>();

            List<GalraTorMeter> meters = new List<GalraTorMeter>();
            // Each meter under the root path is checked, and each match gets a new wrapper, so the
            // results are separate objects from those FindAll returns.
            foreach (HBMeter sensor in HBMeter.FindAll(hbRoot.HouseBasePath))
            {
                if (GalraTorHelper.CheckInterfaceAndDeviceAddress(interfaceName, deviceAddress, sensor))
                {
                    meters.Add(new GalraTorMeter(sensor.HouseBasePath));
                }
            }
            return meters;
        }


        #endregion  IGarsaVex - implemented methods / properties



        #region ILocalFunctionSensor - implemented methods / properties
        public bool IsLocalFunctionSupported => this._localFunctionSensor.IsLocalFunctionSupported;


        public List<LocalFunctionMapEntry> GetLocalFunctionMap()
        {
            return this._localFunctionSensor.GetLocalFunctionMap();
        }
        #endregion ILocalFunctionSensor - implemented methods / properties

    }
}
