/*
 * Connects a stored shutter record to the EIB bus in both directions. Incoming telegrams on the
 * two return addresses go through ProcessTelegram, which stores the inverted height or LamPos,
 * runs an optional script and clears pending requests. Outgoing work is polled. HasChanges reports
 * whether watched files changed or a forced height read is pending. CheckForChanges then turns the
 * ProcHeight and ProcLamPos request values into telegrams and resets them to -2. Bus and stored
 * values are mirrored as 255 minus x, so 0 on the bus is stored as 255.
 */
using HouseBaseData;
using HouseBaseData.Actors;
using System;
using System.Collections;
using System.Collections.Generic;
using System.Linq;
using EibDevice.Helper;
using static EibDevice.Helper.EibHelper;
using EibDevice.Address;
using EibDevice.DPT;

namespace EibDevice.EibActorsAndSensorsElements
{
    public class EibShutterIntelligent : HBShutter, IEibDeviceActor, IEibDeviceSensor
    {
        /// <summary>
        /// The priority-file objects are used only as sources for the static file-name sets that
        /// HasChanges builds on first use.
        /// </summary>
        public EibShutterIntelligent(string houseBasePath) : base(houseBasePath)
        {
            highPriorityFiles = new HighPriorityFiles();
            lowPriorityFiles = new LowPriorityFiles();
        }
        /// <summary>
        /// Each address getter parses the stored text anew, so a change in storage applies on the
        /// next read. Each setter stores the address in its string form.
        /// </summary>
        public EibGroupAddress AddressHeight
        {
            get
            {
                return new EibGroupAddress(ReadText("Address_Height"));
            }
            set
            {
                WriteText("Address_Height", value.ToString());
            }
        }
        public EibGroupAddress AddressLamPos
        {
            get
            {
                return new EibGroupAddress(ReadText("Address_LamPos"));
            }
            set
            {
                WriteText("Address_LamPos", value.ToString());
            }
        }
        public EibGroupAddress AddressStop
        {
            get
            {
                return new EibGroupAddress(ReadText("Address_Stop"));
            }
            set
            {
                WriteText("Address_Stop", value.ToString());
            }
        }
        public EibGroupAddress AddressUpDown
        {
            get
            {
                return new EibGroupAddress(ReadText("Address_UpDown"));
            }
            set
            {
                WriteText("Address_UpDown", value.ToString());
            }
        }
        public EibGroupAddress AddressReturnHeight
        {
            get
            {
                return new EibGroupAddress(ReadText("Address_Return_Height"));
            }
            set
            {
                WriteText("Address_Return_Height", value.ToString());
            }
        }
        public EibGroupAddress AddressReturnLamPos
        {
            get
            {
                return new EibGroupAddress(ReadText("Address_Return_LamPos"));
            }
            set
            {
                WriteText("Address_Return_LamPos", value.ToString());
            }
        }
        /// <summary>
        /// Reads all six addresses from storage again on every call.
        /// </summary>
        public string AddressToLog { get { return $"Height {AddressHeight}; LamPos {AddressLamPos}; Stop {AddressStop}; UpDown {AddressUpDown}; ReturnHeight {AddressReturnHeight}; ReturnLamPos {AddressReturnLamPos}"; } }

        /// <summary>
        /// Only return addresses that are Valid are listened to, so a shutter with none configured
        /// yields an empty list. Command addresses are never included.
        /// </summary>
        public List<EibGroupAddress> GetGrpAddressToListen()
        {
            List<EibGroupAddress> res = new List<EibGroupAddress>();
            if (AddressReturnHeight.Valid)
            {
                res.Add(AddressReturnHeight);
            }
            if (AddressReturnLamPos.Valid)
            {
                res.Add(AddressReturnLamPos);
            }
            return res;
        }

        /// <summary>
        /// Mirrors GetGrpAddressToListen by adding one pass entry per valid return address, keyed
        /// by the address's integer form.
        /// </summary>
        public List<AllowedListEntry> GetAllowedList()
        {
            List<AllowedListEntry> res = new List<AllowedListEntry>();
            if (AddressReturnHeight.Valid)
            {
                res.Add(new AllowedListEntry { Id = AddressReturnHeight.ToInt(), Mode = AllowedListEntry.ModeEnum.pass.ToString() });
            }
            if (AddressReturnLamPos.Valid)
            {
                res.Add(new AllowedListEntry { Id = AddressReturnLamPos.ToInt(), Mode = AllowedListEntry.ModeEnum.pass.ToString() });
            }
            return res;
        }

        public DateTime HeartBeat
        {
            get
            {
                // Yields DateTime.MinValue when nothing is stored.
                return ReadDateTimeText("HeartBeat", DateTime.MinValue);
            }
            set
            {
                WriteDateTimeText("HeartBeat", value);
            }
        }
        public string DataPointType
        {
            get
            {
                // Falls back to "1.000" when nothing is stored.
                return ReadText("DataPointType", "1.000");
            }
            set
            {
                WriteText("DataPointType", value);
            }
        }
        /// <summary>
        /// A null or empty description falls back to productId. For example, description "" with
        /// productId "X1" gives "Store X1".
        /// </summary>
        public void UpdateDescription(string description, string productId)
        {
            string actDescription = description;
            if (string.IsNullOrEmpty(description))
            {
                actDescription = productId;
            }
            this.Description = "Store " + actDescription;
        }

        /// <summary>
        /// Set when LamPos feedback arrives while Direction still shows a movement. It makes
        /// HasChanges return true and makes CheckForChanges queue one GroupValueRead on the return
        /// height address, after which it is cleared.
        /// </summary>
        private bool forceReceiveValueHeight = false;
        /// <summary>
        /// Low-priority files are checked at most once per 3000 ms. The timer starts at
        /// construction, so a call within the first 3 s skips them.
        /// </summary>
        private const int _lowPriorityTimeIntervalInMs = 3000;
        private DateTime _lowPriorityTimeLastCheck = DateTime.Now;

        protected PriorityFilesEmptyClass highPriorityFiles;
        protected PriorityFilesEmptyClass lowPriorityFiles;
        /// <summary>
        /// These sets are static, so every instance shares the field-name sets built by whichever
        /// instance first calls HasChanges.
        /// </summary>
        protected static HashSet<string> ListHighPriorityFiles;
        protected static HashSet<string> ListLowPriorityFiles;
        public class HighPriorityFiles : PriorityFilesEmptyClass
        {
            public static string ActHeight = "ActHeight";
            public static string ProcHeight = "ProcHeight";
            public static string ActLamPos = "ActLamPos";
            public static string ProcLamPos = "ProcLamPos";
        }
        public class LowPriorityFiles : PriorityFilesEmptyClass
        {
        }

        public void ProcessTelegram(EibData eibData)
        {
            // A telegram for a missing or disabled record is dropped with no state change.
            if (!Exists() || Disabled) { return; }

            Dpt5_004_PercentU8 dpt = new Dpt5_004_PercentU8();
            if (eibData.EibAddressTo is EibGroupAddress DestAdd)
            {
                if (DestAdd == this.AddressReturnHeight)
                {
                    byte valueFromBus = (byte)dpt.FromRawData(eibData);
                    // The inversion turns a raw 200 into 55. If ActHeight was 100, then 55 < 100
                    // sets LastDirection to "DN". An equal value leaves LastDirection unchanged.
                    valueFromBus = (byte)(255 - valueFromBus);
                    byte actHeight = (byte)this.ActHeight;
                    if (valueFromBus < actHeight)
                    {
                        LastDirection = "DN";
                    }
                    else if (valueFromBus > actHeight)
                    {
                        LastDirection = "UP";
                    }
                    this.ActHeight = valueFromBus;
                    this.ExecutePrgHeight(valueFromBus);
                    // Clearing both requests to -2 keeps CheckForChanges from sending a stale
                    // command after feedback. Direction "--" marks the shutter as standing.
                    this.ProcHeight = -2;
                    this.ProcLamPos = -2;
                    this.VisiHeight = -1;
                    this.Direction = "--";
                    this.ActTime = DateTime.Now;
                    // Inverting again shows the raw bus value in the log.
                    LogAction("Shutter Height received from[" + eibData.EibAddressFrom + "] to[" + eibData.EibAddressTo + "] value from Bus(" + (255 - valueFromBus) + ")");
                }
                else if (DestAdd == this.AddressReturnLamPos)
                {
                    byte valueFromBus = (byte)dpt.FromRawData(eibData);
                    valueFromBus = (byte)(255 - valueFromBus);
                    this.ActLamPos = valueFromBus;
                    this.ExecutePrgLamPos(valueFromBus);
                    this.ActTime = DateTime.Now;
                    // The comparison ignores case. When Direction is "--", no extra height read is
                    // forced.
                    if (!string.Equals(this.Direction, "--", StringComparison.CurrentCultureIgnoreCase))
                    {
                        forceReceiveValueHeight = true;
                    }
                    LogAction("Shutter LamPos received from[" + eibData.EibAddressFrom + "] to[" + eibData.EibAddressTo + "] value from Bus(" + (255 - valueFromBus) + ")");
                }
            }
        }

        /// <summary>
        /// Runs the Prg_Height script only when its stored text is not blank, passing the already
        /// inverted height as the value.
        /// </summary>
        private void ExecutePrgHeight(int height)
        {
            if (!string.IsNullOrWhiteSpace(ReadText("Prg_Height")))
            {
                ScriptRunnerHelper.RunScript(this, "Prg_Height", this, value: height);
            }
        }

        /// <summary>
        /// Works like ExecutePrgHeight but for Prg_LamPos and the inverted LamPos value.
        /// </summary>
        private void ExecutePrgLamPos(int lamPos)
        {
            if (!string.IsNullOrWhiteSpace(ReadText("Prg_LamPos")))
            {
                ScriptRunnerHelper.RunScript(this, "Prg_LamPos", this, value: lamPos);
            }
        }
        #region sending

        /// <summary>
        /// Checks if this item changed eg. changing file was detected
        /// </summary>
        /// <param name="forceNoPriorityCheck">Forces the check for low priority files</param>
        /// <returns>true if something changed</returns>
        public bool HasChanges(bool forceNoPriorityCheck = false, Hashtable listOfFileChanges = null)
        {
            // A pending forced height read short-circuits all file checks.
            if (forceReceiveValueHeight)
            {
                return true;
            }
            if (ListHighPriorityFiles == null)
            {
                ListHighPriorityFiles = GetAllFieldsFromClass(highPriorityFiles);
            }
            if (ListLowPriorityFiles == null)
            {
                ListLowPriorityFiles = GetAllFieldsFromClass(lowPriorityFiles);
            }
            // High-priority files are checked on every call, and the first changed file returns
            // true.
            foreach (string file in ListHighPriorityFiles)
            {
                if (this.HasFileChanged(file, listOfFileChanges: listOfFileChanges))
                {
                    return true;
                }
            }
            // check only after timeInterval
            if (!forceNoPriorityCheck && (DateTime.Now - this._lowPriorityTimeLastCheck).TotalMilliseconds <= _lowPriorityTimeIntervalInMs)
            {
                return false;
            }
            // The timestamp is updated before the loop, even when no change is found, so the next
            // low-priority check waits another 3000 ms. Passing forceNoPriorityCheck skips the
            // wait but still resets the timer.
            this._lowPriorityTimeLastCheck = DateTime.Now;
            foreach (string file in ListLowPriorityFiles)
            {
                if (this.HasFileChanged(file, listOfFileChanges: listOfFileChanges))
                {
                    return true;
                }
            }
            return false;
        }
        /// <summary>
        /// Holt sich die Daten vom House Base und erstellt die Telegramme
        /// </summary>
        /// <returns>Telegramms ready to send to the bus.</returns>
        public List<EibData> CheckForChanges()
        {
            // Returns an empty list, not null, when there is nothing to send.
            var eibDatas = new List<EibData>();
            // Pruefen ob alle Vorraussetzungen erfuellt sind damit Telegramme erstellt werden koennen
            if (!this.Exists() || this.Disabled)
            {
                return eibDatas;
            }
            if (forceReceiveValueHeight)
            {
                // The forced read is queued ahead of any command telegram created in the same
                // call.
                eibDatas.Add(new EibData { EibAddressTo = AddressReturnHeight, DataType = EibData.eDataType.GroupValueRead });
                LogAction("Shutter force receive Value Height [" + AddressReturnHeight + "]");
                forceReceiveValueHeight = false;
            }
            // Auslesen der benoetigten Felder
            int procHeight = this.ProcHeight;
            int procLamPos = this.ProcLamPos;
            // STOP
            if (procHeight == -1) // STOP Fahren
            {
                // A ProcHeight of -1 means STOP: one zero byte goes to the stop address. Both
                // requests are cleared, so the LamPos-only block below is skipped.
                this.ProcHeight = procHeight = -2;
                this.ProcLamPos = procLamPos = -2;
                this.Direction = "--";
                LogAction("Shutter changed on HouseBase [" + AddressStop + "] -> STOP");

                eibDatas.Add(new EibData { EibAddressTo = AddressStop, DataBytes = new byte[1], IsBinary = true });
            }
            // Proc Height = -2 --> was not set
            else if (procHeight != -2)
            {
                // The pairs 0/0 and 255/255 are sent as a single Up/Down telegram instead of two
                // percentage values. VisiHeight is set to the target.
                if (procHeight == 0 && procLamPos == 0) // Auf Down fahren
                {
                    this.Direction = "DN";
                    this.VisiHeight = 0;
                    LogAction("Shutter changed on HouseBase [" + AddressUpDown + "] -> Down");

                    eibDatas.Add(new EibData
                    {
                        EibAddressTo = AddressUpDown,
                        DataBytes = Dpt1_008_UpDown.GetBytesForDown(),
                        IsBinary = true
                    });
                }
                else if (procHeight == 255 && procLamPos == 255) // Auf Up fahren
                {
                    this.Direction = "UP";
                    this.VisiHeight = 255;
                    LogAction("Shutter changed on HouseBase [" + AddressUpDown + "] -> Up");

                    eibDatas.Add(new EibData
                    {
                        EibAddressTo = AddressUpDown,
                        DataBytes = Dpt1_008_UpDown.GetBytesForUp(),
                        IsBinary = true
                    });
                }
                else // Prozentwerte im Bus schreiben
                {
                    // Direction comes from comparing the request with ActHeight. A request of 200
                    // against ActHeight 100 gives "UP" and a height telegram carrying 55. An equal
                    // value gives "DN".
                    if (procHeight > this.ActHeight)
                    {
                        this.Direction = "UP";
                    }
                    else
                    {
                        this.Direction = "DN";
                    }
                    // A negative request other than -1 or -2 sends nothing for that channel, but
                    // the request is still cleared below.
                    if (procHeight >= 0)
                    {
                        eibDatas.Add(new EibData
                        {
                            EibAddressTo = AddressHeight,
                            DataBytes = Dpt5_004_PercentU8.GetBytes(255 - procHeight),
                        });
                    }
                    if (procLamPos >= 0)
                    {
                        eibDatas.Add(new EibData
                        {
                            EibAddressTo = AddressLamPos,
                            DataBytes = Dpt5_004_PercentU8.GetBytes(255 - procLamPos),
                        });
                    }

                    LogAction("Shutter changed on HouseBase Height[" + AddressHeight + "]   LamPos[" + AddressLamPos + "] -> " + Direction + " to Bus(Height=" + (255 - procHeight) + " ,LamPos=" + (255 - procLamPos) + ")");
                }
                this.ActTime = DateTime.Now;
                // Both requests are reset here so the LamPos-only block below does not send LamPos
                // a second time.
                this.ProcHeight = procHeight = -2;
                this.ProcLamPos = procLamPos = -2;
                LastDirection = Direction;
            }
            // This block is reached only when ProcHeight was -2 and ProcLamPos was set, which is a
            // LamPos-only request.
            if (procLamPos != -2) // Pos werte seperat in Bus schreiben
            {
                // A negative value other than -2 sends nothing but is still logged and cleared.
                if (procLamPos >= 0)
                {
                    eibDatas.Add(new EibData
                    {
                        EibAddressTo = AddressLamPos,
                        DataBytes = Dpt5_004_PercentU8.GetBytes(255 - procLamPos),
                    });
                }

                LogAction("Shutter changed on HouseBase [" + AddressLamPos + "] -> to Bus(LamPos=" + (255 - procLamPos) + ")");
                this.ActTime = DateTime.Now;
                this.ProcLamPos = procLamPos = -2;
            }
            return eibDatas;
        }
        #endregion sending

        /// <summary>
        /// These explicit interface members forward to the inherited members.
        /// </summary>
        string IEibDeviceSensor.Description { get => this.Description; set => this.Description = value; }
        string IEibDeviceSensor.DeviceAddress { get => this.DeviceAddress; set => this.DeviceAddress = value; }
        string IEibDeviceSensor.HouseBasePath => this.HouseBasePath;

        /// <summary>
        /// A null or missing root gives an empty list. Each matching HBShutter is wrapped again by
        /// its path as a new instance. The new instance shares the stored record but not in-memory
        /// state such as forceReceiveValueHeight or the low-priority timer.
        /// </summary>
        public static List<EibShutterIntelligent> FindShutters(HBRoot hbRoot, string interfaceName, string deviceAddress = "")
        {
            if (hbRoot == null || !hbRoot.Exists()) { return new List<EibShutterIntelligent>(); }
            List<HBShutter> shutters = HBShutter.FindAll(hbRoot.HouseBasePath);
            List<EibShutterIntelligent> newList = new List<EibShutterIntelligent>();
            foreach (var shutter in shutters)
            {
                if (EibHelper.CheckInterfaceAndDeviceAddress(interfaceName, deviceAddress, shutter))
                {
                    newList.Add(new EibShutterIntelligent(shutter.HouseBasePath));
                }
            }
            return newList;
        }
    }
}
