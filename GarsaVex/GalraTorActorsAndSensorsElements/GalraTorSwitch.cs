/*
 * Represents a push-button switch sensor stored in HouseBase and turns received digital-input
 * telegrams into script runs. ProcessTelegram maps each press, release, short, long or extra-long
 * action to a handler, which runs the matching Prg_* script if one is configured. The
 * ProcessSpecificTelegram hook is called afterwards in every case. The same five script field
 * names go to a LocalFunctionSensor, which answers the ILocalFunctionSensor members. FindSwitches
 * picks the class for each matching device from its type text.
 */
using System;
using System.Collections.Generic;
using HouseBaseData;
using HouseBaseData.LocalFunction;
using GarsaVex.DataStructure;
using GarsaVex.DataStructure.Tcp;
using GarsaVex.Helper;
using HouseBaseData.Sensors;
using GarsaVex.GalraTorActorsAndSensorsElements.Garmefen;
using GarsaVex.GalraTorActorsAndSensorsElements.HardcodedWithHardwareDetection;

namespace GarsaVex.GalraTorActorsAndSensorsElements
{
    public class GalraTorSwitch : HBSwitch, IGarsaVexSensor, ILocalFunctionSensor
    {
        public static string ELEMENT_TYPE = "GalraTor.Switch";
        /// <summary>
        /// Empty for the plain switch; subclasses derive from these classes and assign their own
        /// through highPriorityFiles and lowPriorityFiles.
        /// </summary>
        public class HighPriorityFiles : GalraTorHelper.PriorityFilesEmptyClass
        {

        }

        public class LowPriorityFiles : GalraTorHelper.PriorityFilesEmptyClass
        {

        }


        private const int _lowPriorityTimeIntervalInMs = 1000;
        private DateTime _lowPriorityTimeLastCheck = DateTime.Now;
        protected static HashSet<string> ListHighPriorityFiles = null;
        protected static HashSet<string> ListLowPriorityFiles = null;

        private LocalFunctionSensor _localFunctionSensor;

        /// <summary>
        /// Subclass constructors replace these after this constructor has run.
        /// </summary>
        protected GalraTorHelper.PriorityFilesEmptyClass highPriorityFiles;
        protected GalraTorHelper.PriorityFilesEmptyClass lowPriorityFiles;

        public GalraTorSwitch(string houseBasePath)
            : base(houseBasePath)
        {
            highPriorityFiles = new HighPriorityFiles();
            lowPriorityFiles = new LowPriorityFiles();

            // Lists the same script fields that Press, Release, Short, Long and XLong read, so the
            // local function map and the handlers agree.
            _localFunctionSensor = new LocalFunctionSensor(houseBasePath, new List<string> { "Prg_Press", "Prg_Rel", "Prg_Short", "Prg_Long", "Prg_XLong" });

        }
        #region Device specific implementations
        /// <summary>
        /// Parses the "Address" field on every get and writes its ToString form on set.
        /// </summary>
        public GalraTorAddress Address
        {
            get { return new GalraTorAddress().Parse(ReadText("Address")); }
            set { WriteText("Address", value.ToString()); }
        }


        /// <summary>
        /// Returns a single-entry list built from Address.
        /// </summary>
        public List<GalraTorAddress> GetAddressToListen()
        {
            List<GalraTorAddress> listAddresses = new List<GalraTorAddress>();
            listAddresses.Add(Address);
            return listAddresses;
        }

        /// <summary>
        /// Yields one pass entry keyed by the Oblerio form of Address.
        /// </summary>
        public List<AllowedListEntry> GetAllowedList()
        {
            List<AllowedListEntry> allowedList = new List<AllowedListEntry>();
            allowedList.Add(new AllowedListEntry() { Id = Address.GetOblerioAddress(), Mode = AllowedListEntry.ModeEnum.pass.ToString() });
            return allowedList;
        }

        public DateTime HeartBeat
        {
            get
            {
                // Read with a fixed day-first pattern; DateTime.MinValue is the default handed to
                // ReadDateTimeText.
                return ReadDateTimeText("HeartBeat", DateTime.MinValue, "dd.MM.yyyy HH:mm:ss");
            }
            set
            {
                WriteDateTimeText("HeartBeat", value);
            }
        }        

        /// <summary>
        /// Explicit interface members forward to the base class, so both views share one value.
        /// </summary>
        string IGarsaVex.Description
        {
            get => base.Description;
            set => base.Description = value;
        }
        string IGarsaVex.DeviceAddress
        {
            get => base.DeviceAddress;
            set => base.DeviceAddress = value;
        }
        string IGarsaVex.HouseBasePath => HouseBasePath;
        #endregion

        #region Actions the update the object

        /// <summary>
        /// Uses the description as it is, or productId when the description is null or empty;
        /// unlike the relay, no prefix is added.
        /// </summary>
        public void UpdateDescription(string description, string productId)
        {
            // Set the description of the device
            var descriptionTmp = description;
            if (string.IsNullOrEmpty(description))
                descriptionTmp = productId;

            Description = descriptionTmp;

        }
        #endregion

        #region Process telegrams
        /// <summary>
        ///  This function changes the object base on received telegram.
        /// </summary>
        /// <param name="oblerioData"></param>
        public void ProcessTelegram(OblerioData oblerioData)
        {
            // When the device is missing or disabled, the telegram is dropped before any logging
            // or hook call.
            if (!Exists() || Disabled) return;

            if (oblerioData is OblerioDiEventFromOblerio)
            {
                LogAction($"Switch change received [{Address}] -> Action:{((OblerioDiEventFromOblerio)oblerioData).Aktion}");
                // Each known EAktionDi value maps to one handler; any other value is logged as an
                // error, and the hook below still runs.
                switch (((OblerioDiEventFromOblerio)oblerioData).Aktion) {
                    case EAktionDi.Press:
                        Press();
                        break;
                    case EAktionDi.Release:
                        Release();
                        break;
                    case EAktionDi.SingleClick:
                        Short();
                        break;
                    case EAktionDi.LongClick:
                        Long();
                        break;
                    case EAktionDi.XlongClick:
                        XLong();
                        break;
                    default:
                        LogAction($"ERROR Sensor change received [{Address}] unknown EAktionDi-> {oblerioData.ToByteArray()}");
                        break;
                }
                
            }
            else
            {
                // Telegrams of any other type are logged as errors but still reach
                // ProcessSpecificTelegram.
                LogAction($"ERROR Sensor change received [{Address}] unknown data-> {oblerioData.ToByteArray()}");
            }

            ProcessSpecificTelegram(oblerioData);
        }


        public virtual void ProcessSpecificTelegram(OblerioData oblerioData)
        {

        }


        /// <summary>
        /// Each action handler runs its script only when the field holds non-blank text, and passes
        /// double.MinValue as the value. Exceptions are caught and logged, so a failing script does
        /// not stop ProcessTelegram from calling the hook.
        /// </summary>
        protected void Press()
        {
            // Execute press script
            try
            {
                var scriptName = "Prg_Press";
                if (!string.IsNullOrWhiteSpace(ReadText(scriptName)))
                {
                    ScriptRunnerHelper.RunScript(this, scriptName,
                        this, null, double.MinValue);
                }
            }
            catch (Exception e)
            {
                LogAction($"Error while executing press: {e}{e.Source}");
            }
        }

        /// <summary>
        /// Same pattern as Press, for the "Prg_Rel" field.
        /// </summary>
        protected void Release()
        {
            // Execute release script
            try
            {
                var scriptName = "Prg_Rel";

                if (!string.IsNullOrWhiteSpace(ReadText(scriptName)))
                {
                    ScriptRunnerHelper.RunScript(this, scriptName,
                        this, null, double.MinValue);
                }
            }
            catch (Exception e)
            {
                LogAction($"Error while executing release: {e}{e.Source}");
            }
        }

        /// <summary>
        /// Same pattern as Press, for the "Prg_Short" field.
        /// </summary>
        protected void Short()
        {
            // Execute click script
            try
            {
                var scriptName = "Prg_Short";
                if (!string.IsNullOrWhiteSpace(ReadText(scriptName)))
                {
                    ScriptRunnerHelper.RunScript(this, scriptName,
                        this, null, double.MinValue);
                }
            }
            catch (Exception e)
            {
                LogAction($"Error while executing short: {e}{e.Source}");
            }
        }

        /// <summary>
        /// Same pattern as Press, for the "Prg_Long" field.
        /// </summary>
        protected void Long()
        {
            // Execute long script
            try
            {
                var scriptName = "Prg_Long";
                if (!String.IsNullOrWhiteSpace(ReadText(scriptName)))
                {
                    ScriptRunnerHelper.RunScript(this, scriptName,
                        this, null, double.MinValue);
                }
            }
            catch (Exception e)
            {
                LogAction($"Error while executing long: {e}{e.Source}");
            }
        }

        /// <summary>
        /// Same pattern as Press, for the "Prg_XLong" field.
        /// </summary>
        protected void XLong()
        {
            // Execute xlong script
            try
            {
                var scriptName = "Prg_XLong";
                if (!string.IsNullOrWhiteSpace(ReadText(scriptName)))
                {
                    ScriptRunnerHelper.RunScript(this, scriptName,
                        this, null, double.MinValue);
                }
            }
            catch (Exception e)
            {
                LogAction($"Error while executing xlong: {e}{e.Source}");
            }
        }
        #endregion
        #region Static functions
        /// <summary>
        /// Returns an empty list for a null or missing root; otherwise one new object for each
        /// switch that passes the interface and address check.
        /// </summary>
        public static List<GalraTorSwitch> FindSwitches(HBRoot hbRoot, string deviceAddress, string interfaceName)
        {
            if (hbRoot == null || !hbRoot.Exists())
                return new List<GalraTorSwitch>();

            var result = new List<GalraTorSwitch>();
            var deviceList = HouseBaseData.Sensors.HBSwitch.FindAll(hbRoot.HouseBasePath);
            foreach (var device in deviceList)
            {
                // check if device is correct
                if (!GalraTorHelper.CheckInterfaceAndDeviceAddress(interfaceName, deviceAddress, device))
                    continue;

                // Branches are tried in order and ignore case. A type ending in "Switch_750_1405",
                // or equal to "OblerioZeroConfig.Switch", gets the 750-1405 class. A type ending
                // in "GalraTor.SwitchGarmefen" gets the Garmefen class, and all others get this
                // class.
                if (device.Type.EndsWith(GalraTorSwitch_750_1405.ELEMENT_TYPE, StringComparison.CurrentCultureIgnoreCase) ||
                    String.Equals(device.Type, "OblerioZeroConfig.Switch", StringComparison.CurrentCultureIgnoreCase))
                {
                    result.Add(new GalraTorSwitch_750_1405(device.HouseBasePath));
                }
                else if (device.Type.EndsWith(GalraTorSwitch_Garmefen.ELEMENT_TYPE, StringComparison.CurrentCultureIgnoreCase))
                {
                    result.Add(new GalraTorSwitch_Garmefen(device.HouseBasePath));
                }
                else
                {
                    result.Add(new GalraTorSwitch(device.HouseBasePath));
                }
            }

            return result;
        }
        #endregion

        #region ILocalFunctionSensor implementation
        /// <summary>
        /// Both ILocalFunctionSensor members forward to the LocalFunctionSensor built in the
        /// constructor.
        /// </summary>
        public bool IsLocalFunctionSupported => _localFunctionSensor.IsLocalFunctionSupported;

        public List<LocalFunctionMapEntry> GetLocalFunctionMap()
        {
            return _localFunctionSensor.GetLocalFunctionMap();
        }
        #endregion
    }
}
