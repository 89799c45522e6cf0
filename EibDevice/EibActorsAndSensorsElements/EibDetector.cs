using System;
using System.Collections.Generic;
using EibDevice.Address;
using EibDevice.DPT;
using EibDevice.Helper;
using HouseBaseData;
using HouseBaseData.Actors;
using HouseBaseData.Sensors;


namespace EibDevice.EibActorsAndSensorsElements
{
    public class EibDetector : HBDetector, IEibDeviceSensor
    {
        private const int _lowPriorityTimeIntervalInMs = 1000;

        public class HighPriorityFiles : EibHelper.PriorityFilesEmptyClass
        {

        }

        public class LowPriorityFiles : EibHelper.PriorityFilesEmptyClass
        {

        }

        #region VARIABLE



        protected EibHelper.PriorityFilesEmptyClass highPriorityFiles;
        protected EibHelper.PriorityFilesEmptyClass lowPriorityFiles;
        protected static HashSet<string> ListHighPriorityFiles;
        protected static HashSet<string> ListLowPriorityFiles;


        private DateTime _lowPriorityTimeLastCheck = DateTime.Now;
        #endregion


        #region CONSTRUCTOR

        /// <summary>
        /// Initializes a new instance of the <see cref="EibDetector" /> class.
        /// </summary>
        /// <param name="houseBasePath">The house base path.</param>
        public EibDetector(string houseBasePath)
          : base(houseBasePath)
        {
            highPriorityFiles = new HighPriorityFiles();
            lowPriorityFiles = new LowPriorityFiles();
        }

        #endregion

        #region variable: EibDevice specific

        /// <summary>
        /// Gets or sets the address.
        /// </summary>
        /// <value>
        /// The address.
        /// </value>
        public EibGroupAddress Address
        {
            // The address is re-read and re-parsed from storage on every access; callers such as
            // ProcessTelegram read it several times per call.
            get { return new EibGroupAddress(ReadText("Address", "", false)); }
            set { WriteText("Address", value.ToString(), false); }
        }

        /// <summary>
        /// Gets the address to log.
        /// </summary>
        /// <value>
        /// The address to log.
        /// </value>
        public string AddressToLog
        {
            get
            {
                return $"{Address}";
            }
        }

        public List<EibGroupAddress> GetGrpAddressToListen()
        {
            List<EibGroupAddress> ret = new List<EibGroupAddress>();

            // An invalid or unset address gives an empty list, so nothing is subscribed for this
            // detector rather than listening to a bogus address.
            if (Address.Valid)
                ret.Add(Address);


            return ret;
        }

        public List<AllowedListEntry> GetAllowedList()
        {
            List<AllowedListEntry> ret = new List<AllowedListEntry>();

            if (Address.Valid)
            {
                // The allowed-list entry is keyed by the integer form of the group address and set
                // to pass mode.
                ret.Add(new AllowedListEntry() { Id = Address.ToInt(), Mode = AllowedListEntry.ModeEnum.pass.ToString() });
            }

            return ret;
        }

        /// <summary>
        /// Gets or sets the DPT.
        /// </summary>
        /// <value>
        /// The DPT.
        /// </value>
        public string DataPointType
        {
            // Without a stored value, "1.000" is used as the data point type.
            get { return ReadText("DataPointType", "1.000"); }
            set { WriteText("DataPointType", value); }
        }

        /// <summary>
        /// Gets or sets the heart beat.
        /// </summary>
        /// <value>The heart beat.</value>
        public DateTime HeartBeat
        {
            get { return ReadDateTimeText("HeartBeat", DateTime.MinValue); }
            set { WriteDateTimeText("HeartBeat", value); }
        }


        #endregion
        
        #region METHOD
        /// <summary>
        /// Eibs the device: update description.
        /// Add device type to description
        /// </summary>
        /// <param name="description">The description.</param>
        /// <param name="productId">The product identifier.</param>
        public void UpdateDescription(string description, string productId)
        {
            var descr = description;
            // Null or empty descriptions fall back to the product id, e.g. ("", "P1") gives
            // "Detector P1".
            if (string.IsNullOrEmpty(description))
                descr = productId;
            Description = $"Detector {descr}";
        }

        /// <summary>
        /// Eibs the device: process telegram.
        /// Evaluate EIB telegram and process it
        /// </summary>
        /// <param name="eibData">The eib data.</param>
        public void ProcessTelegram(EibData eibData)
        {
            // Telegrams for a detector whose entry no longer exists, or that is disabled, are
            // ignored completely: no log entry, no state change, no script.
            if (!Exists() || Disabled)
                return;

            // Get scaled value
            dynamic data = DptFactory.GetDptClass(DataPointType).FromRawData(eibData);
            // Telegrams whose decoded value is not a bool are dropped without logging, so a
            // DataPointType that decodes to numbers leaves ActValue and the scripts untouched.
            if (!(data is bool))
                return;

            LogAction($"Detector change received  [{Address}] desc[{Description}] -> {data}");

            // The state is stored before any script runs, so Prg_On or Prg_Off already sees the
            // new value through ActValue.
            ActValue = data;

            // The On and Off branches exclude each other; a blank script for the received state
            // simply means nothing runs after the value is stored.
            if (data && !string.IsNullOrWhiteSpace(PrgOn))
            {
                ScriptRunnerHelper.RunScript(this, "Prg_On", this);
            }
            else if (!data && !string.IsNullOrWhiteSpace(PrgOff))
            {
                ScriptRunnerHelper.RunScript(this, "Prg_Off", this);
            }
        }

        #endregion

        #region Static Methods

        /// <summary>
        /// Finds the detectors.
        /// </summary>
        /// <param name="hbRoot">The hb root.</param>
        /// <param name="interfaceName">Name of the interface.</param>
        /// <param name="deviceAddress">The device address.</param>
        /// <returns>List&lt;EibDetector&gt; - List of EibDetectors.</returns>
        public static List<EibDetector> FindDetectors(HBRoot hbRoot, string interfaceName, string deviceAddress = "")
        {
            // A null or missing root gives an empty list rather than null, so callers can iterate
            // without checking.
            if (hbRoot == null || !hbRoot.Exists())
                return new List<EibDetector>();

            var listDetectors = new List<EibDetector>();

            var list = FindAll(hbRoot.HouseBasePath);
            foreach (var hbDetector in list)
            {
                // Detectors on another interface or with another device address are skipped; the
                // empty default passes deviceAddress unchanged to the helper.
                if (EibHelper.CheckInterfaceAndDeviceAddress(interfaceName, deviceAddress, hbDetector) == false)
                    continue;

                // A fresh EibDetector is built over the same storage path, so the result shares
                // stored state with the found entry.
                listDetectors.Add(new EibDetector(hbDetector.HouseBasePath));
            }

            return listDetectors;
        }

        #endregion

        #region IEibDeviceSensor implementation

        /// <summary>
        /// Explicit interface members forward to the base properties so the interface view and the
        /// HBDetector view stay the same.
        /// </summary>
        string IEibDeviceSensor.Description
        {
            get { return base.Description; }
            set { base.Description = value; }
        }

        string IEibDeviceSensor.DeviceAddress
        {
            get { return base.DeviceAddress; }
            set { base.DeviceAddress = value; }
        }

        string IEibDeviceSensor.HouseBasePath
        {
            get { return base.HouseBasePath; }
        }


        #endregion

    }
}
