/*
 * Links a house-base director element to EIB group addresses. Telegrams on the input address
 * update the stored setpoint and run the element's input script, and telegrams on the valve
 * address update the valve percentage. Setpoint changes made on the house-base side become
 * group-value writes to the output address. ProcessTelegram and CheckForChanges share ActValue and
 * ProcValue: CheckForChanges sends whenever the two differ, so ProcessTelegram sets both to the
 * received value to avoid echoing it back. HasChanges checks high-priority files on every call and
 * low-priority files at most every 3000 ms unless forced.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Linq;
using System.Runtime.CompilerServices;
using EibDevice.Address;
using EibDevice.DPT;
using EibDevice.Helper;
using HouseBaseData;
using HouseBaseData.Actors;
using static EibDevice.Helper.ScriptRunnerHelper;
using static EibDevice.Helper.EibHelper;

namespace EibDevice.EibActorsAndSensorsElements
{
    public class EibDirector : HBDirector, IEibDeviceActor, IEibDeviceSensor
    {
        protected PriorityFilesEmptyClass highPriorityFiles;
        protected PriorityFilesEmptyClass lowPriorityFiles;
        /// <summary>
        /// These static sets are filled on the first HasChanges call from the nested classes'
        /// fields. They are shared by all instances.
        /// </summary>
        protected static HashSet<string> ListHighPriorityFiles;
        protected static HashSet<string> ListLowPriorityFiles;

        private const int _lowPriorityTimeIntervalInMs = 3000;
        /// <summary>
        /// Starts at construction time, so the first unforced low-priority check waits until 3000
        /// ms after the object is created.
        /// </summary>
        private DateTime _lowPriorityTimeLastCheck = DateTime.Now;

        public EibDirector(string houseBasePath) : base(houseBasePath)
        {
            this.highPriorityFiles = new HighPriorityFiles();
            this.lowPriorityFiles = new LowPriorityFiles();
        }

        /// <summary>
        /// Sollwert
        /// </summary>
        public EibGroupAddress AddressOutput
        {
            get { return new EibGroupAddress(ReadText("Address_Output")); }
            set { WriteText("Address_Output", value.ToString()); }
        }
        public EibGroupAddress AddressInput
        {
            get { return new EibGroupAddress(ReadText("Address_Input")); }
            set { WriteText("Address_Input", value.ToString()); }
        }
        public EibGroupAddress AddressValveInPercent
        {
            get { return new EibGroupAddress(ReadText("Address_ValveInPercent")); }
            set { WriteText("Address_ValveInPercent", value.ToString()); }
        }
       
        
        public string AddressToLog
        {
            get
            {
                return $"Out {this.AddressOutput}; In {this.AddressInput}; Valve {this.AddressValveInPercent}";
            }
        }

        /// <summary>
        /// Only addresses whose Valid is true are returned, input first. The output address is only
        /// written, never listened to.
        /// </summary>
        public List<EibGroupAddress> GetGrpAddressToListen()
        {
            List<EibGroupAddress> res = new List<EibGroupAddress>();

            if(AddressInput.Valid)
                res.Add(AddressInput);

            if (AddressValveInPercent.Valid)
                res.Add(AddressValveInPercent);
            
            return res;
        }

        /// <summary>
        /// Builds pass entries for the same two addresses as GetGrpAddressToListen, keyed by their
        /// integer form.
        /// </summary>
        public List<AllowedListEntry> GetAllowedList()
        {
            List<AllowedListEntry> res = new List<AllowedListEntry>();

            if(AddressInput.Valid)
                res.Add(new AllowedListEntry{Id = AddressInput.ToInt(), Mode = AllowedListEntry.ModeEnum.pass.ToString()});

            if (AddressValveInPercent.Valid)
                res.Add(new AllowedListEntry{Id = AddressValveInPercent.ToInt(), Mode = AllowedListEntry.ModeEnum.pass.ToString()});

            return res;
        }

        public DateTime HeartBeat
        {
            get { return ReadDateTimeText("HeartBeat", DateTime.MinValue, "dd.MM.yyyy HH:mm:ss"); }
            set { WriteDateTimeText("HeartBeat", value); }
        }


        public string DataPointType
        {
            // Falls back to "9.001" for the setpoint. The valve address is always decoded with
            // "5.001", whatever this holds.
            get { return ReadText("DataPointType", "9.001"); }
            set { WriteText("DataPointType", value); }
        }

        public void UpdateDescription(string description, string productId)
        {
            string finalDescription = description;

            if (string.IsNullOrEmpty(finalDescription))
                finalDescription = productId;

            // An empty or null description falls back to the product id, so "" with product id "X"
            // gives "Sollwert X".
            this.Description = "Sollwert " + finalDescription;
        }

        
        public void ProcessTelegram(EibData eibData)
        {
            // A missing or disabled element ignores every telegram.
            if(!Exists() || Disabled)
                return;

            if (eibData.EibAddressTo as EibGroupAddress == this.AddressInput)
            {
                // The decoder result is dynamic. Anything that is not a float ends processing with
                // no change and no log entry.
                dynamic desiredProcValue= DptFactory.GetDptClass(this.DataPointType).FromRawData(eibData, 0f);

                if (!(desiredProcValue is float))
                    return;
                
                LogAction($"Director change received [{AddressInput?.ToString()}] -> " + desiredProcValue);

                // Only a change of more than 0.1 updates ProcValue and ActValue and runs the
                // script; smaller jitter on the bus is dropped, so it neither retriggers the
                // program nor leaves a gap that CheckForChanges would send back to the bus.
                if (Math.Abs(this.ActValue - desiredProcValue) > 0.1f)
                {
                    this.ProcValue = desiredProcValue;
                    this.ActValue = desiredProcValue;
                    ExecutePrg();
                }
            }
            else if (eibData.EibAddressTo as EibGroupAddress == this.AddressValveInPercent)
            {
                dynamic valveInPercent= DptFactory.GetDptClass("5.001").FromRawData(eibData, 0f);

                if (!(valveInPercent is float))
                    return;
                
                // Valve updates need a change of more than 5. With 40 stored, a received 44 is
                // ignored, while 46 is stored and logged.
                if (Math.Abs(this.ValveInPercent - valveInPercent) > 5f)
                {
                    this.ValveInPercent = valveInPercent;
                    LogAction($"Director ValveInPercent received [{AddressValveInPercent?.ToString()}] desc[{Description}] -> " + valveInPercent);
                }
            }
        }


        private void ExecutePrg()
        {
            // Hands the element itself and its current ActValue to the "Prg_Input" script.
            RunScript(this, "Prg_Input", this, null, this.ActValue);
        }
        
        /// <summary>
        /// HasChanges reads the field names of these nested classes as the list of files to watch.
        /// Here ProcValue and ActValue are high priority, and the low-priority list is empty.
        /// </summary>
        public class HighPriorityFiles : PriorityFilesEmptyClass
        {
            public static string ProcValue = nameof(ProcValue);
            public static string ActValue = nameof(ActValue);

        }

        public class LowPriorityFiles : PriorityFilesEmptyClass
        {
        }
        
        /// <summary>
        /// Returns true at the first changed high-priority file. The low-priority pass and its
        /// timer reset are then skipped.
        /// </summary>
        public bool HasChanges(bool forceNoPriorityCheck = false, Hashtable listOfFileChanges = null)
        {
            if (ListHighPriorityFiles == null)
                ListHighPriorityFiles = GetAllFieldsFromClass(this.highPriorityFiles);
            
            if (ListLowPriorityFiles == null)
                ListLowPriorityFiles = GetAllFieldsFromClass(this.lowPriorityFiles);


            foreach (string fieldName in ListHighPriorityFiles)
            {
                if (this.HasFileChanged(fieldName, listOfFileChanges: listOfFileChanges))
                    return true;
            }

            // If the last check was at t, a call at t+2500 ms skips the low-priority files. A call
            // at t+3100 ms checks them and resets the timestamp even when nothing changed.
            double delta = (DateTime.Now - _lowPriorityTimeLastCheck).TotalMilliseconds;
            if (forceNoPriorityCheck || delta > _lowPriorityTimeIntervalInMs)
            {
                _lowPriorityTimeLastCheck = DateTime.Now;
                foreach (string fieldName in ListLowPriorityFiles)
                {
                    if (this.HasFileChanged(fieldName, listOfFileChanges: listOfFileChanges))
                        return true;
                }
            }
            return false;
        }

        public List<EibData> CheckForChanges()
        {
            List<EibData> res = new List<EibData>();
            if(!Exists() || Disabled)
                return res;

            float local_ActValue = this.ActValue;
            float local_ProcValue = this.ProcValue;
            
            // This tolerance of 0.001 is far below the 0.1 used for incoming telegrams. With
            // ProcValue 21.5 and ActValue 21.0, one telegram carrying 21.5 goes to the output
            // address. ActValue becomes 21.5, so the next call sends nothing.
            if (Math.Abs(local_ProcValue - local_ActValue) > 0.001)
            {
                LogAction($"Director changed on HouseBase [{AddressOutput?.ToString()}] -> from " + local_ActValue + " to " + local_ProcValue);
                // ActValue is updated before the script runs, so the script receives the new
                // setpoint.
                this.ActValue = local_ProcValue;
                ExecutePrg();
                // The value is encoded with the configured data point type and marked as a group
                // value write to the output address.
                EibData eibData= DptFactory.GetDptClass(DataPointType).ToRawData(local_ProcValue);
                eibData.EibAddressTo = AddressOutput;
                eibData.DataType = EibData.eDataType.GroupValueWrite;
                res.Add(eibData);
            }
            return res;
        }
        
         /// <summary>
         /// A null or missing root gives an empty list. Each director that passes the interface and
         /// device-address check is wrapped in a new EibDirector on the same path.
         /// </summary>
         public static List<EibDirector> FindDirectors(HBRoot hbRoot, string interfaceName, string deviceAddress = "")
        {
            if(hbRoot == null || !hbRoot.Exists())
                return new List<EibDirector>();
            
            List<EibDirector> res = new List<EibDirector>();
            
            foreach (HBDirector hb in HBDirector.FindAll(hbRoot.HouseBasePath))
            {
                if (CheckInterfaceAndDeviceAddress(interfaceName, deviceAddress, hb))
                {
                      res.Add(new EibDirector(hb.HouseBasePath));
                }
            }    
            return res;
        }

        /// <summary>
        /// These explicit interface members forward to the inherited Description, DeviceAddress and
        /// HouseBasePath.
        /// </summary>
        string IEibDeviceSensor.Description
        {
            get {return Description;}
            set {Description = value;}
        }

        string IEibDeviceSensor.DeviceAddress
        {
            get {return DeviceAddress;}
            set {DeviceAddress = value;}
        }

        string IEibDeviceSensor.HouseBasePath
        {
            get {return HouseBasePath;}
        }
    }
}
