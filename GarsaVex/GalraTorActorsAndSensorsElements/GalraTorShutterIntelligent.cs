/*
 * Connects a file-backed HouseBase shutter to Oblerio telegrams in both directions.
 * ProcessTelegram takes incoming actor and DI events. It updates the actual height and lamella
 * position, the direction, and the local wind-alarm force. CheckForChanges builds outgoing
 * commands from the requested ProcHeight/ProcLamPos values and the force state. CheckRules builds
 * config telegrams from weather settings that differ from the last values sent. HasChanges fills
 * the shared file-name sets that CheckRules iterates, so it must have run once before CheckRules;
 * each check ends in a virtual hook, and FindShutters picks the subclass for each element type.
 */
using HouseBaseData;
using HouseBaseData.Actors;
using HouseBaseData.Actors.Shutter;
using System;
using System.Collections;
using System.Collections.Generic;
using System.Linq;
using GarsaVex.DataStructure;
using GarsaVex.DataStructure.Tcp;
using GarsaVex.Helper;

namespace GarsaVex.GalraTorActorsAndSensorsElements
{
    /// <summary>
    /// Height and lamella positions use 0..255. In ProcHeight, -1 requests a stop and -2 means no
    /// request is pending.
    /// </summary>
    public class GalraTorShutterIntelligent : HouseBaseData.Actors.HBShutter, IGarsaVexActor, IGarsaVex, IGarsaVexWithRules
    {
        public static string ELEMENT_TYPE = "GalraTor.ShutterIntelligent";

        #region Priority - file handlings
        /// <summary>
        /// These sets are shared by all instances and subclasses and stay null until the first
        /// HasChanges call fills them from that instance's nested-class objects.
        /// </summary>
        protected static HashSet<string> ListHighPriorityFiles = null;
        protected static HashSet<string> ListLowPriorityFiles = null;
        protected static HashSet<string> ListLowPriorityWeatherFiles = null;

        /// <summary>
        /// Instances of the nested classes below; they serve only as input to
        /// GalraTorHelper.GetAllFieldsFromClass.
        /// </summary>
        protected GalraTorHelper.PriorityFilesEmptyClass highPriorityFiles;
        protected GalraTorHelper.PriorityFilesEmptyClass lowPriorityFiles;
        protected GalraTorHelper.PriorityFilesEmptyClass lowPriorityWeatherFiles;

        public DateTime LastCheckedDateTime { get; set; }
        public TimeSpan TimeToCheck { get; set; }
        /// <summary>
        /// Starts at construction time, so the first unforced low-priority scan happens only once
        /// three seconds have passed.
        /// </summary>
        private DateTime _lowPriorityTimeLastCheck = DateTime.Now;
        private const int _lowPriorityTimeIntervalInMs = 3000;
        /// <summary>
        /// Change record kept by each instance and handed to Weather.HasFileChanged in CheckRules,
        /// separate from any record a caller passes to HasChanges.
        /// </summary>
        private Hashtable _listOfFileChangesWeatherFolder = new Hashtable();



        public class HighPriorityFiles : GalraTorHelper.PriorityFilesEmptyClass
        {
            #region Caching
            /// <summary>
            /// Each value equals its own identifier and is checked as a file name with .txt. These
            /// four are scanned on every HasChanges call.
            /// </summary>
            public static string ActHeight = nameof(ActHeight);
            public static string ProcHeight = nameof(ProcHeight);
            public static string ActLamPos = nameof(ActLamPos);
            public static string ProcLamPos = nameof(ProcLamPos);
            #endregion

        }
        public class LowPriorityFiles : GalraTorHelper.PriorityFilesEmptyClass
        {
            #region Caching
            /// <summary>
            /// These are scanned at most once every three seconds unless the caller forces the
            /// scan.
            /// </summary>
            public static string TimeToHeightDn = nameof(TimeToHeightDn);
            public static string TimeToHeightUp = nameof(TimeToHeightUp);
            public static string TimeToLamPosDn = nameof(TimeToLamPosDn);
            public static string TimeToLamPosUp = nameof(TimeToLamPosUp);
            public static string ChangeDirTimeinMS = nameof(ChangeDirTimeinMS);
            public static string DirChange = nameof(DirChange);
            #endregion
        }
        public class LowPriorityWeatherFiles : GalraTorHelper.PriorityFilesEmptyClass
        {
            #region Caching
            /// <summary>
            /// Files of the Weather element. CheckForWeatherChanges also keeps the last value sent
            /// for most of them under the same name prefixed with Last.
            /// </summary>
            public static string SafetyPosition = nameof(SafetyPosition);
            public static string WindSpeedActivated = nameof(WindSpeedActivated);
            public static string WindSpeedAlarmTriggered = nameof(WindSpeedAlarmTriggered);
            public static string WindSpeedUnlock = nameof(WindSpeedUnlock);
            public static string WindSpeedLimit = nameof(WindSpeedLimit);
            public static string WindSpeedDelayTime = nameof(WindSpeedDelayTime);
            public static string WindSpeedLockingTime = nameof(WindSpeedLockingTime);
            public static string WindSpeedGustLimit = nameof(WindSpeedGustLimit);

            #endregion
        }
        #endregion

        public GalraTorShutterIntelligent(string houseBasePath) : base(houseBasePath)
        {
            highPriorityFiles = new HighPriorityFiles();
            lowPriorityFiles = new LowPriorityFiles();
            lowPriorityWeatherFiles = new LowPriorityWeatherFiles();
            TimeToCheck = TimeSpan.FromSeconds(10);
        }

        public GalraTorAddress AddressSet
        {
            // AddressSet and AddressReturn both read and write the Address file, so setting one
            // changes the other. The set address targets outgoing telegrams, and the return
            // address feeds listening and the allowed list.
            get { return new GalraTorAddress().Parse(ReadText("Address", "")); }
            set { WriteText("Address", value.ToString(), false); }
        }

        public GalraTorAddress AddressReturn
        {
            get { return new GalraTorAddress().Parse(ReadText("Address", "")); }
            set { WriteText("Address", value.ToString(), false); }
        }
        public List<GalraTorAddress> GetAddressToListen()
        {
            var addressToListen = new List<GalraTorAddress>();
            // The list always holds exactly one entry, the return address.
            addressToListen.Add(AddressReturn);
            return addressToListen;
        }

        public List<AllowedListEntry> GetAllowedList()
        {
            var allowedList = new List<AllowedListEntry>();
            // Registers the shutter's own Oblerio address with pass mode as the only allowed
            // entry.
            allowedList.Add(new AllowedListEntry
            {
                Id = AddressReturn.GetOblerioAddress(),
                Mode = AllowedListEntry.ModeEnum.pass.ToString()
            });
            return allowedList;
        }

        public DateTime HeartBeat
        {
            get { return ReadDateTimeText(nameof(HeartBeat), DateTime.MinValue); }
            set { WriteDateTimeText(nameof(HeartBeat), value, false); }
        }

        /// <summary>
        /// These explicit interface members forward directly to the HBShutter base properties.
        /// </summary>
        string IGarsaVex.Description { get => base.Description; set => base.Description = value; }
        string IGarsaVex.DeviceAddress { get => base.DeviceAddress; set => base.DeviceAddress = value; }
        string IGarsaVex.HouseBasePath => base.HouseBasePath;

        public void UpdateDescription(string description, string productId)
        {
            var displayName = description;
            // An empty description falls back to the product id, e.g. ("", "X1") gives "Store X1".
            if (String.IsNullOrEmpty(description)) displayName = productId;
            Description = "Store " + displayName;
        }

        /// <summary>
        /// Processes a telegram received from the shutter and updates the HB values
        /// </summary>
        public void ProcessTelegram(OblerioData oblerioData)
        {
            //Make sure actor-Oblerio communication is working good
            if (!Exists() || Disabled) return;
            // In an actor event, EventData1 is the move state, EventData2 the height and
            // EventData4 the lamella position.
            OblerioActorEvent oblerioShutter = oblerioData as OblerioActorEvent;
            if (oblerioShutter != null)
            {
                string direction;
                if (oblerioShutter.EventData1 == (byte)EShutterMoveCommand.Moving)
                {
                    // Compared before ActHeight is overwritten below. Equal heights leave
                    // Direction unchanged; e.g. previous 100 and new 80 gives DN.
                    byte previousActHeight = (byte)ActHeight;
                    if (oblerioShutter.EventData2 < previousActHeight) Direction = "DN";
                    else if (oblerioShutter.EventData2 > previousActHeight) Direction = "UP";
                    direction = "moving";
                }
                else
                {
                    //hardcoded - immer ein endlagefahren
                    ProcHeight = -2;
                    // Clearing both requests to -2 keeps CheckForChanges from acting on them again
                    // after the shutter has stopped.
                    ProcLamPos = -2;
                    VisiHeight = -1;
                    // Only a real direction is kept as LastDirection, so repeated stop telegrams
                    // don't overwrite it with --.
                    if (!string.Equals(this.Direction, "--", StringComparison.InvariantCultureIgnoreCase))
                    {
                        LastDirection = Direction;
                    }
                    Direction = "--";
                    direction = "stop";
                }
                ActHeight = oblerioShutter.EventData2;
                ActLamPos = oblerioShutter.EventData4;

                // The optional scripts run after the new actual values are stored, each receiving
                // the raw value from the telegram.
                ExecutePrgHeight(oblerioShutter.EventData2);
                ExecutePrgLamPos(oblerioShutter.EventData4);

                ActTime = DateTime.Now;
                LogAction(String.Format("Shutter {0} received from[{1}] --> Height({2})  LamPos({3})", direction, AddressReturn, oblerioShutter.EventData2, oblerioShutter.EventData4));
            }
            else
            {
                OblerioDiEventFromOblerio oblerioDiEventBased = oblerioData as OblerioDiEventFromOblerio;
                if (oblerioDiEventBased != null)
                {
                    // A local wind alarm adds an up force under the key WindSpeedAlarmLocal, which
                    // the release event removes again. The triggered state is mirrored into the
                    // weather file.
                    if (oblerioDiEventBased.Aktion == EAktionDi.SetWindAlarm)
                    {
                        AddForceUp("WindSpeedAlarmLocal");
                        LogAction(String.Format("Shutter {0} received from[{1}] --> WindSpeedAlarm On)", oblerioDiEventBased, AddressReturn));
                        Weather.WriteText(LowPriorityWeatherFiles.WindSpeedAlarmTriggered, true.ToString(), false);
                    }
                    else if (oblerioDiEventBased.Aktion == EAktionDi.ReleaseWindAlarm)
                    {
                        RemoveForce("WindSpeedAlarmLocal");
                        LogAction(String.Format("Shutter {0} received from[{1}] --> WindSpeedAlarm Off)", oblerioDiEventBased, AddressReturn));
                        Weather.WriteText(LowPriorityWeatherFiles.WindSpeedAlarmTriggered, false.ToString(), false);
                    }
                }
            }
            // The hook runs for every telegram type, but not when the element is missing or
            // disabled.
            ProcessSpecificTelegram(oblerioData);
        }

        public virtual void ProcessSpecificTelegram(OblerioData oblerioData)
        {
        }

        /// <summary>
        /// The script runner is skipped when the Prg_Height file is empty or whitespace.
        /// </summary>
        void ExecutePrgHeight(int height)
        {
            if (!String.IsNullOrWhiteSpace(ReadText("Prg_Height", "")))
                ScriptRunnerHelper.RunScript(this, "Prg_Height", this, null, height);
        }

        void ExecutePrgLamPos(int lamPos)
        {
            if (!String.IsNullOrWhiteSpace(ReadText("Prg_LamPos", "")))
                ScriptRunnerHelper.RunScript(this, "Prg_LamPos", this, null, lamPos);
        }

        /// <summary>
        /// Does an update with the high prio folders just really to the last check
        /// </summary>
        /// <param name="forceNoPriorityCheck">Flag if you want to check also the files with low priority</param>
        /// <param name="listOfFileChanges">List of the last changes of the files</param>
        /// <returns>Any changes from files?</returns>
        public bool HasChanges(bool forceNoPriorityCheck = false, Hashtable listOfFileChanges = null)
        {
            // The first caller fills the shared sets for all instances; later calls reuse them.
            if (ListHighPriorityFiles == null)
                ListHighPriorityFiles = GalraTorHelper.GetAllFieldsFromClass(highPriorityFiles);
            if (ListLowPriorityFiles == null)
                ListLowPriorityFiles = GalraTorHelper.GetAllFieldsFromClass(lowPriorityFiles);
            if (ListLowPriorityWeatherFiles == null)
                ListLowPriorityWeatherFiles = GalraTorHelper.GetAllFieldsFromClass(lowPriorityWeatherFiles);

            //check high priority values
            foreach (string aFile in ListHighPriorityFiles)
            {
                //Oblerio Value
                if (this.HasFileChanged(aFile, ".txt", listOfFileChanges))
                {
                    // Returns at the first changed file, so the remaining files are not examined
                    // in this call.
                    return true;
                }
            }
            //check low priority value every x seconds
            if (forceNoPriorityCheck || (DateTime.Now - _lowPriorityTimeLastCheck).TotalMilliseconds > _lowPriorityTimeIntervalInMs)
            {
                // The timestamp moves before the scan, so the next unforced scan waits another
                // three seconds even if this one returns early. Weather files are not checked here
                // but in CheckRules.
                _lowPriorityTimeLastCheck = DateTime.Now;
                foreach (string aFile in ListLowPriorityFiles)
                {
                    //Oblerio Value
                    if (this.HasFileChanged(aFile, ".txt", listOfFileChanges))
                    {
                        return true;
                    }
                }
            }
            return false;
        }
        public List<OblerioData> CheckForChanges()
        {
            //Make sure actor-Oblerio communication is working good
            var dataList = new List<OblerioData>();
            // Nothing is sent while the element is missing or disabled, or while the weather is
            // forced locally. The force flag and pending requests stay unchanged until then.
            if (!Exists() || Disabled) return dataList;
            if (Weather.IsForcedFromLocal) return dataList;
            //Get Oblerio-Values
            var procHeight = this.ProcHeight;
            var procLamPos = this.ProcLamPos;
            var isForceUp = this.IsForceUp;
            var isForceDown = this.IsForceDown;

            // _isForcedFlag records which force was last sent (1 up, 2 down, 3 both, 0 none). Each
            // force command therefore goes out once per change rather than on every poll.
            if (isForceUp && isForceDown)
            {
                if (_isForcedFlag != 3)
                {
                    _isForcedFlag = 3;
                    // When up and down are forced together, the weather safety position decides
                    // the target. NonMoving sends nothing, but the flag is still set, so that state
                    // is not re-evaluated until the force changes.
                    switch (Weather.SafetyPosition)
                    {
                        case HBWeather.SafetyPositionEnum.Up:
                            SendForceCommand(ref dataList, 255, 255, EShutterMoveCommand.MovingAndLockFromServer);
                            break;
                        case HBWeather.SafetyPositionEnum.Down:
                            SendForceCommand(ref dataList, 0, 0, EShutterMoveCommand.MovingAndLockFromServer);
                            break;
                        case HBWeather.SafetyPositionEnum.NonMoving:
                            //Do nothing = bahnbrechend
                            break;
                        default:
                            // Any other safety position value throws out of this call before
                            // anything is returned.
                            throw new ArgumentOutOfRangeException();
                    }
                }
            }
            else if (isForceUp && !isForceDown)
            {
                if (_isForcedFlag != 1)
                {
                    _isForcedFlag = 1;
                    // A full-up force is 255 for both height and lamella; a full-down force is 0
                    // for both.
                    SendForceCommand(ref dataList, 255, 255, EShutterMoveCommand.MovingAndLockFromServer);
                }
            }
            else if (isForceDown && !isForceUp)
            {
                if (_isForcedFlag != 2)
                {
                    _isForcedFlag = 2;
                    SendForceCommand(ref dataList, 0, 0, EShutterMoveCommand.MovingAndLockFromServer);
                }
            }
            // Force vorbei und vorher passiert also wieder auf Automatik zurückgehen
            else if (_isForcedFlag != 0)
            {
                // When the force ends, the still-pending request is sent with the lock command,
                // and a negative value becomes NonMoving with 0. This branch does not reset the
                // pending values to -2.
                _isForcedFlag = 0;
                dataList.Add(new OblerioActorEvent(AddressSet, EFunktionEvent.Set, (byte)(procHeight > -1 ? EShutterMoveCommand.MovingAndLockFromServer : EShutterMoveCommand.NonMoving), procHeight > -1 ? Convert.ToByte(procHeight) : (byte)0, (byte)(procLamPos > -1 ? EShutterMoveCommand.MovingAndLockFromServer : EShutterMoveCommand.NonMoving), procLamPos > -1 ? Convert.ToByte(procLamPos) : (byte)0));
                // Logged positions are 255 minus the raw value, e.g. a procHeight of 200 logs 55;
                // negative values are logged as they are.
                LogAction(string.Format("Shutter changed on HouseBase [{0}] IsForce is canceled  ->  to Oblerio(Height={1}, LamPos={2})", AddressSet, procHeight > -1 ? Convert.ToByte(byte.MaxValue - procHeight).ToString() : procHeight.ToString(), procLamPos > -1 ? Convert.ToByte(byte.MaxValue - procLamPos).ToString() : procLamPos.ToString()));
            }
            else if (procHeight == -1) //STOP
            {
                // A stop request clears both requests and sends a Stopp event with all data bytes
                // zero.
                ProcHeight = procHeight = -2;
                ProcLamPos = procLamPos = -2;
                //Hardcoded Stop!! ->
                Direction = "--";

                LogAction("Shutter changed on HouseBase [" + AddressSet + "] -> STOP");
                dataList.Add(new OblerioActorEvent(AddressSet, EFunktionEvent.Stopp, 0, 0, 0, 0));
            }
            else if (procHeight != -2 || procLamPos != -2)
            {
                // Only both values at 255, or both at 0, use the dedicated up or down events; e.g.
                // 255 with -2 falls through to Set.
                if (procHeight == (byte)255 && procLamPos == (byte)255) //obere EL
                {
                    Direction = "UP";
                    VisiHeight = 255;
                    LogAction("Shutter changed on HouseBase [" + AddressSet + "] -> Up");
                    dataList.Add(new OblerioActorEvent(AddressSet, EFunktionEvent.AufHeller, 0, 0, 0, 0));
                }
                else if (procHeight == 0 && procLamPos == 0) //untere EL
                {
                    Direction = "DN";
                    VisiHeight = 0;
                    LogAction("Shutter changed on HouseBase [" + AddressSet + "] -> Down");
                    dataList.Add(new OblerioActorEvent(AddressSet, EFunktionEvent.AbDunkler, 0, 0, 0, 0));
                }
                else
                {
                    // Direction compares the request with ActHeight, so a height of -2 with only a
                    // lamella request gives DN.
                    if (procHeight > ActHeight) Direction = "UP";
                    else Direction = "DN";
                    // Unlike force moves this uses the unlock command. A value above 255 makes
                    // Convert.ToByte throw OverflowException.
                    dataList.Add(new OblerioActorEvent(AddressSet, EFunktionEvent.Set, (byte)(procHeight > -1 ? EShutterMoveCommand.MovingUnLockFromServer : EShutterMoveCommand.NonMoving), procHeight > -1 ? Convert.ToByte(procHeight) : (byte)0, (byte)(procLamPos > -1 ? EShutterMoveCommand.MovingUnLockFromServer : EShutterMoveCommand.NonMoving), procLamPos > -1 ? Convert.ToByte(procLamPos) : (byte)0));
                    LogAction(string.Format("Shutter changed on HouseBase [{0}]  -> {1} to Oblerio(Height={2}, LamPos={3})", AddressSet, Direction, procHeight > -1 ? Convert.ToByte(byte.MaxValue - procHeight).ToString() : procHeight.ToString(), procLamPos > -1 ? Convert.ToByte(byte.MaxValue - procLamPos).ToString() : procLamPos.ToString()));
                }
                ActTime = DateTime.Now;
                // Clearing the requests makes the next pass send nothing until a new value is
                // written.
                ProcHeight = procHeight = -2;
                ProcLamPos = procLamPos = -2;
                LastDirection = Direction;
            }
            CheckForSpecificChanges(dataList);
            return dataList;
        }

        public virtual void CheckForSpecificChanges(List<OblerioData> dataList)
        {
        }

        #region Rules
        /// <summary>
        /// Iterates the set that HasChanges fills, so HasChanges must have run at least once before
        /// this. Each changed weather file triggers a full CheckForWeatherChanges pass. Later
        /// passes in the same call compare against the Last values the earlier pass wrote.
        /// </summary>
        public List<OblerioData> CheckRules()
        {
            var dataList = new List<OblerioData>();
            //check for weather changes
            foreach (string aFile in ListLowPriorityWeatherFiles)
            {
                //Oblerio Value
                if (Weather.HasFileChanged(aFile, ".txt", _listOfFileChangesWeatherFolder))
                {
                    CheckForWeatherChanges(dataList);
                }
            }
            // This calls CheckForSpecificRules, the subclass hook for rules.
            CheckForSpecificRules(dataList);
            return dataList;
        }

        public virtual void CheckForSpecificRules(List<OblerioData> dataList)
        {
        }

        /// <summary>
        /// Sends a forced position command
        /// </summary>
        private void SendForceCommand(ref List<OblerioData> dataList, int procHeight, int procLamPos, EShutterMoveCommand moveCommand)
        {
            // Height and lamella both receive the same move command byte.
            dataList.Add(new OblerioActorEvent(AddressSet, EFunktionEvent.Set, (byte)moveCommand, Convert.ToByte(procHeight), (byte)moveCommand, Convert.ToByte(procLamPos)));
            LogAction(string.Format("Shutter changed on HouseBase [{0}] IsForce!! {1}  ->  to Oblerio(Height={2}, LamPos={3})", AddressSet, moveCommand, procHeight > -1 ? Convert.ToByte(byte.MaxValue - procHeight).ToString() : procHeight.ToString(), procLamPos > -1 ? Convert.ToByte(byte.MaxValue - procLamPos).ToString() : procLamPos.ToString()));
        }

        /// <summary>
        /// When a change in the weather from HouseBase is detected, then it will be send here to oblerio
        /// </summary>
        private void CheckForWeatherChanges(List<OblerioData> dataList)
        {
            //SafetyPosition
            var safetyPosition = Weather.SafetyPosition;
            // The last value sent is read as a number, with 0 when the file is absent. On a first
            // run, a safety position whose numeric value is 0 is therefore not sent.
            uint oldSafetyPosition = Weather.ReadUIntegerText("Last" + LowPriorityWeatherFiles.SafetyPosition, 0);
            if ((uint)safetyPosition != oldSafetyPosition)
            {
                LogAction("Send shutter common config to actor " + AddressSet + ": safetyPosition = " + safetyPosition);
                dataList.Add(new OblerioConfig(AddressSet, true, EConfigFunction.ShutterSafetyPosition, (uint)safetyPosition));
                Weather.WriteText("Last" + LowPriorityWeatherFiles.SafetyPosition, ((uint)safetyPosition).ToString(), false);
            }
            //WindSpeedActivated
            var windSpeedActivated = Weather.ReadBooleanText(LowPriorityWeatherFiles.WindSpeedActivated, false);
            bool oldWindSpeedActivated = Weather.ReadBooleanText("Last" + LowPriorityWeatherFiles.WindSpeedActivated, false);
            if (windSpeedActivated != oldWindSpeedActivated)
            {
                LogAction("Send shutter Wind config to actor " + AddressSet + ": windSpeedActivated = " + windSpeedActivated);
                // The flag travels as byte 1 or 0, followed by three zero bytes.
                dataList.Add(new OblerioConfig(AddressSet, true, EConfigFunction.ShutterWindSpeedActivated, (byte)(windSpeedActivated ? 1 : 0), (byte)0, (byte)0, (byte)0));
                Weather.WriteText("Last" + LowPriorityWeatherFiles.WindSpeedActivated, windSpeedActivated.ToString(), false);
            }
            // if Wind active -> send windSpeedLimit, windSpeedDelayTime, windSpeedLockingTime, windSpeedGustLimit
            if (windSpeedActivated)
            {
                // When their files are absent, limit and gust default to 25.0, delay to 0 and
                // locking time to 3600. The Last values are read without a fallback.
                var windSpeedLimit = Weather.ReadFloatText(LowPriorityWeatherFiles.WindSpeedLimit, 25.0F);
                float oldWindSpeedLimit = Weather.ReadFloatText("Last" + LowPriorityWeatherFiles.WindSpeedLimit);
                var windSpeedDelayTime = Weather.ReadUIntegerText(LowPriorityWeatherFiles.WindSpeedDelayTime, 0);
                uint oldwindSpeedDelayTime = Weather.ReadUIntegerText("Last" + LowPriorityWeatherFiles.WindSpeedDelayTime);
                var windSpeedLockingTime = Weather.ReadUIntegerText(LowPriorityWeatherFiles.WindSpeedLockingTime, 3600);
                uint oldwindSpeedLockingTime = Weather.ReadUIntegerText("Last" + LowPriorityWeatherFiles.WindSpeedLockingTime);
                var windSpeedGustLimit = Weather.ReadFloatText(LowPriorityWeatherFiles.WindSpeedGustLimit, 25.0F);
                float oldWindSpeedGustLimit = Weather.ReadFloatText("Last" + LowPriorityWeatherFiles.WindSpeedGustLimit);
                // All four are sent when either float has moved by more than 1.0 or either integer
                // differs. E.g. a limit of 25.0 against a last value of 24.5 alone sends nothing,
                // while against 23.5 it does.
                if (!(!(Math.Abs(windSpeedLimit - oldWindSpeedLimit) > 1.0F) && windSpeedDelayTime == oldwindSpeedDelayTime && windSpeedLockingTime == oldwindSpeedLockingTime) || Math.Abs(windSpeedGustLimit - oldWindSpeedGustLimit) > 1.0F)
                {
                    dataList.Add(new OblerioConfig(AddressSet, true, EConfigFunction.ShutterWindSpeedLimit, windSpeedLimit));
                    dataList.Add(new OblerioConfig(AddressSet, true, EConfigFunction.ShutterWindSpeedDelayTime, windSpeedDelayTime));
                    dataList.Add(new OblerioConfig(AddressSet, true, EConfigFunction.ShutterWindSpeedLockingTime, windSpeedLockingTime));
                    dataList.Add(new OblerioConfig(AddressSet, true, EConfigFunction.ShutterWindSpeedGustLimit, windSpeedGustLimit));
                    LogAction("Send shutter Wind config to actor " + AddressSet + ": windSpeedLimit = " + windSpeedLimit + "km/h" + ", windSpeedDelayTime = " + windSpeedDelayTime + "s" + ", windSpeedLockingTime = " + windSpeedLockingTime + "s" + ", windSpeedGustLimit = " + windSpeedGustLimit + "km/h");
                    // The Last values are written only when sent, so small float changes keep
                    // comparing against the last value sent, not the previous reading.
                    Weather.WriteText("Last" + LowPriorityWeatherFiles.WindSpeedLimit, windSpeedLimit.ToString(), false);
                    Weather.WriteText("Last" + LowPriorityWeatherFiles.WindSpeedDelayTime, windSpeedDelayTime.ToString(), false);
                    Weather.WriteText("Last" + LowPriorityWeatherFiles.WindSpeedLockingTime, windSpeedLockingTime.ToString(), false);
                    Weather.WriteText("Last" + LowPriorityWeatherFiles.WindSpeedGustLimit, windSpeedGustLimit.ToString(), false);
                }
                //WindSpeedUnlock
                bool windSpeedUnlock = Weather.ReadBooleanText(LowPriorityWeatherFiles.WindSpeedUnlock, false);
                // The unlock is one-shot: its file is reset to false once the event is queued. It
                // is only checked while wind speed is activated and some weather file has changed.
                if (windSpeedUnlock)
                {
                    LogAction("Send shutter WindSpeedUnlock to actor " + AddressSet);
                    dataList.Add(new OblerioActorEvent(AddressSet, EFunktionEvent.WindAlarmUnlock, 0, 0, 0, 0));
                    Weather.WriteText(LowPriorityWeatherFiles.WindSpeedUnlock, false.ToString(), false);
                }
            }
        }

        #endregion

        public static List<GalraTorShutterIntelligent> FindShutters(HBRoot hbRoot, string deviceAddress, string interfaceName)
        {
            // A null or missing root gives an empty list instead of an exception.
            if (hbRoot == null || !hbRoot.Exists()) return new List<GalraTorShutterIntelligent>();
            var shutters = new List<GalraTorShutterIntelligent>();
            foreach (var aShutter in HBShutter.FindAll(hbRoot.HouseBasePath))
            {
                if (Helper.GalraTorHelper.CheckInterfaceAndDeviceAddress(interfaceName, deviceAddress, aShutter))
                {
                    // Types ending in the 750_1504 element type, or exactly
                    // OblerioZeroConfig.Shutter, both case-insensitive, get the subclass; every
                    // other match gets this class.
                    if (aShutter.Type.EndsWith(HardcodedWithHardwareDetection.GalraTorShutterIntelligent_750_1504.ELEMENT_TYPE, StringComparison.CurrentCultureIgnoreCase) ||
                        String.Equals(aShutter.Type, "OblerioZeroConfig.Shutter", StringComparison.CurrentCultureIgnoreCase)
                        )
                    {
                        shutters.Add(new HardcodedWithHardwareDetection.GalraTorShutterIntelligent_750_1504(aShutter.HouseBasePath));
                    }
                    else
                    {
                        shutters.Add(new GalraTorShutterIntelligent(aShutter.HouseBasePath));
                    }
                }
            }
            return shutters;
        }

        #region optimize shutters in the house cloud - get and send data only one time.
        /// <summary>
        /// Wraps one shutter instance as a memory-cloud device tagged with the Shutter type.
        /// </summary>
        public class MemoryCloudShutter : Helper.GalraTorHelper.MemoryCloudDevice
        {
            public GalraTorShutterIntelligent CloudGalraTorShutterIntelligent { get; set; }
            public MemoryCloudShutter(GalraTorShutterIntelligent cloudlShutterIntelligent)
            {
                Type = HouseBaseData.Enum.HouseBaseType.Shutter;
                CloudGalraTorShutterIntelligent = cloudlShutterIntelligent;
            }
        }

        #endregion

        /// <summary>
        /// The flag is not persisted and starts at 0 for each new instance. A force that is still
        /// active is therefore sent again by the new instance's first CheckForChanges.
        /// </summary>
        private int _isForcedFlag = 0;
    }
}
