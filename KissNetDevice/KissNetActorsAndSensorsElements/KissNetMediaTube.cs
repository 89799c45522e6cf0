/*
 * Bridges HouseBase media-zone nodes and KissNet telegrams in both directions. Incoming
 * media-change events for this tube's address and channel are written into the node's properties,
 * and the cached copies are then refreshed so they are not sent straight back. CheckForChanges
 * compares those caches with the current node values and turns each difference, plus any pending
 * play command, into outgoing media-set commands. HasChanges is a cheaper pre-check that polls a
 * static set of watched files, reading low-priority ones at most once per interval. Static helpers
 * find existing tubes or create one from a template, and list tubes across several HouseBase
 * roots.
 */
using HouseBaseData;
using HouseBaseData.Actors;
using KissNetData;
using KissNetData.Command;
using KissNetData.Event;
using KissNetDevice.Helper;
using System;
using System.Collections;
using System.Collections.Generic;
using System.Linq;


namespace KissNetDevice.KissNetActorsAndSensorsElements
{
    /// <summary>
    /// Media zone bound to one KissNet address and channel; its state lives in HouseBase files,
    /// read and written through base-class properties and ReadText/WriteText.
    /// </summary>
    public class KissNetMediaTube : HBMediaTube, IKissNetDevice
    {
        bool _playLoop;
        bool _playRandom;

        /// <summary>
        /// Minimum gap between two polls of the low-priority files in HasChanges, unless the caller
        /// forces a poll.
        /// </summary>
        const int _lowPriorityTimeIntervalInMs = 1000;


        #region Helper-Classes

        /// <summary>
        /// Marker type; the instance stored in highPriorityFiles is passed to GetAllFieldsFromClass
        /// to build ListHighPriorityFiles, which is polled on every HasChanges call.
        /// </summary>
        public class HighPriorityFiles : KissNetHelper.PriorityFilesEmptyClass
        {
            public HighPriorityFiles()
            {
            }
        }

        /// <summary>
        /// Marker type whose instance is turned into ListLowPriorityFiles, which HasChanges polls
        /// only after the interval has elapsed.
        /// </summary>
        public class LowPriorityFiles : KissNetHelper.PriorityFilesEmptyClass
        {
            public LowPriorityFiles()
            {
            }
        }

        /// <summary>
        /// In-memory entry produced by CachedList, pairing a loaded tube with its device address
        /// and HouseBase identifier.
        /// </summary>
        public class MemoryCloudMediaTube : KissNetHelper.MemoryCloudDevice
        {
            public MemoryCloudMediaTube()
            {
                this.Type = HouseBaseData.Enum.HouseBaseType.CloudMediaTube;
            }

            public KissNetMediaTube CloudMediaTube { get; set; }
        }

        #endregion

        #region Variables

        /// <summary>
        /// Static, so they are shared by all instances: they are built once, from whichever
        /// instance calls HasChanges first, and every tube then checks the same file names against
        /// its own node.
        /// </summary>
        protected static HashSet<string> ListHighPriorityFiles;
        protected static HashSet<string> ListLowPriorityFiles;

        #region filenames and variables

        private string _address;
        /// <summary>
        /// int.MinValue means the channel has not been read yet; any other value is returned
        /// without touching the file again.
        /// </summary>
        private int _channel = int.MinValue;

        /// <summary>
        /// Per-instance timestamp, so each tube keeps its own low-priority polling schedule even
        /// though the file lists are shared.
        /// </summary>
        private DateTime _lowPriorityTimeLastCheck = DateTime.Now;

        /// <summary>
        /// Replaced in the constructor by the specific marker instances; these initial plain
        /// instances do not survive construction.
        /// </summary>
        protected KissNetHelper.PriorityFilesEmptyClass highPriorityFiles = new KissNetHelper.PriorityFilesEmptyClass();
        protected KissNetHelper.PriorityFilesEmptyClass lowPriorityFiles = new KissNetHelper.PriorityFilesEmptyClass();

        #endregion

        #region Cached-Parameter
        /// <summary>
        /// -1 is only a placeholder; the constructor calls UpdateCachedVars, so the caches start
        /// equal to the stored values and the first CheckForChanges sends nothing for unchanged
        /// parameters.
        /// </summary>
        private int _parVolume = -1;
        private int _parTrebles = -1;
        private int _parMiddle = -1;
        private int _parBass = -1;
        private int _parBalance = -1;
        private int _parMute = -1;
        #endregion

        /// <summary>
        /// The marker instances must be set before any HasChanges call, because the static file
        /// lists are built from them.
        /// </summary>
        public KissNetMediaTube(string houseBasePath) : base(houseBasePath)
        {
            highPriorityFiles = new HighPriorityFiles();
            lowPriorityFiles = new LowPriorityFiles();
            this.UpdateCachedVars();
        }
        #endregion

        #region Properties
        /// <summary>
        /// Lazily loaded; while the cached value is blank the getter reads the file again on each
        /// access. The setter updates the cache and the file together.
        /// </summary>
        public string Address
        {
            get
            {
                if (string.IsNullOrWhiteSpace(_address))
                {
                    _address = ReadText("Address", "");
                }
                return _address;
            }
            set
            {
                _address = value;
                WriteText("Address", value);
            }
        }
        /// <summary>
        /// Defaults to channel 1 when no Address_Channel value is stored.
        /// </summary>
        public int Channel
        {
            get
            {
                if (_channel == int.MinValue)
                {
                    _channel = ReadIntegerText("Address_Channel", 1);
                }
                return _channel;
            }
            set
            {
                _channel = value;
                WriteText("Address_Channel", value.ToString());
            }
        }

        /// <summary>
        /// Not cached: every access reads or writes the HeartBeat file, and a missing value reads
        /// as DateTime.MinValue.
        /// </summary>
        public DateTime HeartBeat
        {
            get
            {
                return ReadDateTimeText("HeartBeat", DateTime.MinValue);
            }
            set
            {
                WriteDateTimeText("HeartBeat", value);
            }
        }
        #endregion

        #region Standard-Functions


        /// <summary>
        /// Snapshots the current stored parameters into the fields that CheckForChanges compares
        /// against. Calling it after writing values taken from the device makes those values count
        /// as already sent.
        /// </summary>
        public void UpdateCachedVars()
        {
            _parVolume = this.ParVolume;
            _parTrebles = this.ParTrebles;
            _parMiddle = this.ParMiddle;
            _parBass = this.ParBass;
            _parBalance = this.ParBalance;
            _parMute = this.ParMute;
            _playLoop = this.PlayLoop;
            _playRandom = this.PlayRandom;
        }

        #region Instantize Media Tube

        /// <summary>
        /// Finds the tube for a given address and channel, creating a node when none exists, and
        /// then refreshes its address, channel, description, floor and room. It searches every
        /// KissNet interface for tubes of this device; addresses are compared case-insensitively
        /// and channels exactly, and if several match, the last one found is used.
        /// </summary>
        public static KissNetMediaTube InstantiateMediaTube(string houseBaseRoot, string deviceAddress, string address, int channel, string floor, string description = "", string room = "")
        {
            KissNetMediaTube _mediaTube = null;

            // Passes empty address and -1 channel to FindMediaTubes; the address and channel
            // filtering happens in the loop below.
            var mediaTubes = KissNetHelper.GetListOfKissNetInterfaces().SelectMany(interfaceName => FindMediaTubes(new HBRoot(houseBaseRoot), interfaceName, deviceAddress, "", -1));

            foreach (var _ in mediaTubes)
            {
                if (String.Equals(address, _.Address, StringComparison.CurrentCultureIgnoreCase))
                {
                    if (channel == _.Channel)
                    {
                        _mediaTube = _;
                    }
                }
            }

            var manufacturerAndDeviceInfo = KissNetHelper.GetManufacturerAndDeviceInfo(deviceAddress);
            if (_mediaTube == null)
            {
                // Base name is the product ID, "_mediatube_" and the device ID. If that node
                // exists, the pre-increment makes the first suffix "_2", then "_3", and so on
                // until a free path is found.
                string newName = manufacturerAndDeviceInfo.ProductId + "_mediatube_" +
                                 manufacturerAndDeviceInfo.DeviceId;
                // Searching for new name
                int fileNameAppendix = 1;
                _mediaTube = new KissNetMediaTube(System.IO.Path.Combine(houseBaseRoot, "Actors", "MediaTubes", newName));
                while (_mediaTube.Exists())
                {
                    _mediaTube = new KissNetMediaTube(
                        System.IO.Path.Combine(houseBaseRoot, "Actors", "MediaTubes",
                            newName + "_" + ++fileNameAppendix));
                }

                // Creating media tube
                _mediaTube = (KissNetMediaTube)KissNetHelper.CreateKissNetDevice(_mediaTube, deviceAddress);
                // Copies the Cloud.MediaTube template into the new node, then places it on screen.
                // PosX = min((appendix+1)*45, 500): no suffix (appendix 1) gives 90px, "_2" gives
                // 135px, and appendix 11 or more is capped at 500px. PosY is 70 plus the absolute
                // hash of the device ID mod 100, so it falls between 70px and 169px.
                HBNode.InstantiateFromTemplate(System.IO.Path.Combine(HBNode.TemplatesRoot, "Cloud.MediaTube"),
                    _mediaTube.HouseBasePath);
                _mediaTube.WriteText("PosX", Math.Min((fileNameAppendix + 1) * 45, 500) + "px");
                _mediaTube.WriteText("PosY", (70 + Math.Abs(manufacturerAndDeviceInfo.DeviceId.GetHashCode()) % 100) + "px");
            }

            // A blank address returns null here, after any new node above has already been created
            // and positioned.
            if (string.IsNullOrWhiteSpace(address)) return null;

            // Updating infos
            _mediaTube.DeviceAddress = deviceAddress;
            _mediaTube.Address = address;
            _mediaTube.Channel = channel;
            // Updating Language and Description
            if (string.IsNullOrWhiteSpace(description) == false)
            {
                // Uses the mapped language text when the mapping returns one, and the raw
                // description otherwise. The mapping is called twice, once to test and once to
                // use.
                _mediaTube.Description = InterfacesAndClasses2.Helper.LanguageHelper.MapLanguageText(description) != null
                    ? InterfacesAndClasses2.Helper.LanguageHelper.MapLanguageText(description).ToString()
                    : description;
            }
            else
            {
                // Without an explicit description, falls back to the cloud device's description if
                // that node exists, otherwise to an empty string, and UpdateDescription then uses
                // the product ID.
                HouseBaseData.Controls.Devices.HBCloudDevice cloudDevice = new HouseBaseData.Controls.Devices.HBCloudDevice(houseBaseRoot, deviceAddress);
                _mediaTube.UpdateDescription(cloudDevice.Exists() ? cloudDevice.Description : "", manufacturerAndDeviceInfo.ProductId);
            }

            _mediaTube.WriteText("PosP", floor);

            if (string.IsNullOrWhiteSpace(room) == false) _mediaTube.PosRoom = room;

            return _mediaTube;
        }

        /// <summary>
        /// Builds "Medienzone &lt;name&gt;", where name is the description, or the product ID when
        /// the description is null or empty. For channels above 1 the channel number is inserted:
        /// channel 3 with name "Kitchen" gives "Medienzone 3 Kitchen". The Description property is
        /// written twice in that case.
        /// </summary>
        public void UpdateDescription(string description, string productId)
        {
            var name = description;
            if (string.IsNullOrEmpty(description)) name = productId;
            this.Description = "Medienzone " + name;
            if (this.Channel > 1)
            {
                this.Description = "Medienzone " + this.Channel + " " + name;
            }
        }
        #endregion

        #endregion

        #region Telegram-Functions

        /// <summary>
        /// Applies an incoming telegram to this tube and returns any telegrams to send back. Event
        /// telegrams are ignored unless their sender address (case-insensitive) and channel match
        /// this tube, unless doNotCheck is set. Other telegram kinds skip that filter. Only
        /// media-change events alter state, but every telegram that passes the filters and reaches
        /// an existing node is handed to ProcessSpecificTelegram.
        /// </summary>
        public KissNetTelegrams ProcessTelegram(KissNetTelegram telegram, bool doNotCheck = false)
        {
            var res = new KissNetTelegrams();
            if ((telegram is KissNetEventTelegram) && (!doNotCheck))
            {
                if (!String.Equals(((KissNetEventTelegram)telegram).AddressFrom, Address, StringComparison.CurrentCultureIgnoreCase) ||
                    ((KissNetEventTelegram)telegram).Channel != Channel)
                    return res;
            }

            // Telegram berücksichtigen...    
            if (Exists() == false) return res;

            if (telegram is KissNetEventMediaChange)
            {
                var mediachangeTelegram = (KissNetEventMediaChange)telegram;
                // Receiving an event from the device re-enables a disabled tube, so
                // CheckForChanges starts sending commands for it again.
                if (Disabled)
                    Disabled = false;

                this.LogAction("Media tube event received -> " + mediachangeTelegram + " (channel " + mediachangeTelegram.Channel + ")");

                string _p1 = mediachangeTelegram.P1;

                // Empty P1 leaves int.MinValue. A non-empty P1 that does not parse becomes 0,
                // because TryParse sets its out value to 0 on failure. For example "42" gives 42,
                // "abc" gives 0, and "" gives int.MinValue.
                int _p1asInt = int.MinValue;
                if (!string.IsNullOrEmpty(_p1))
                {
                    int.TryParse(_p1, out _p1asInt);
                }

                // bool.TryParse accepts only "true" or "false", ignoring case, so "1" or "on" give
                // false.
                bool _p1asBool = false;
                if (!string.IsNullOrEmpty(_p1))
                {
                    bool.TryParse(_p1, out _p1asBool);
                }

                switch (mediachangeTelegram.State)
                {

                    case KissNetData.Enums.MediaState.SYS_SOUND_VOLUME:
                        this._parVolume = _p1asInt;
                        this.ParVolume = _p1asInt;

                        break;
                    case KissNetData.Enums.MediaState.SYS_SOUND_BALANCE:
                        this.ParBalance = _p1asInt;
                        break;
                    case KissNetData.Enums.MediaState.SYS_SOUND_TREBLES:
                        this.ParTrebles = _p1asInt;
                        break;
                    case KissNetData.Enums.MediaState.SYS_SOUND_BASS:
                        this.ParBass = _p1asInt;
                        break;
                    case KissNetData.Enums.MediaState.SYS_SOUND_MUTE:
                        this.ParMute = _p1asInt;
                        break;
                    case KissNetData.Enums.MediaState.SYS_SOUND_MIDDLE:
                        this.ParMiddle = _p1asInt;
                        break;
                    case KissNetData.Enums.MediaState.SYS_SOUND_SHUFFLE:
                        this.Shuffle = _p1asBool;
                        break;
                    case KissNetData.Enums.MediaState.SYS_SOUND_REPEAT:
                        this.Repeat = _p1asBool;
                        break;
                    // The active, paused and not-playing states only set the pause flag and clear
                    // ActPlaying; NOW_PLAYING sets ActPlaying to "CLOUD" and parses P1 as
                    // now-playing data.
                    case KissNetData.Enums.MediaState.SYS_SOUND_PLAY_ACTIVE:
                        SoundPaused = false;
                        ActPlaying = string.Empty;
                        break;
                    case KissNetData.Enums.MediaState.SYS_SOUND_PLAY_PAUSED:
                        SoundPaused = true;
                        ActPlaying = string.Empty;
                        break;
                    case KissNetData.Enums.MediaState.SYS_SOUND_NOT_PLAYING:
                        SoundPaused = false;
                        ActPlaying = string.Empty;
                        break;
                    case KissNetData.Enums.MediaState.SYS_SOUND_NOW_PLAYING:
                        ActPlaying = "CLOUD";
                        SoundPaused = false;
                        SetNowPlayingFromJson(_p1);
                        break;
                    // The favorites, playlist, radio-list and source states pass the raw P1 text
                    // to the base-class setters, which interpret it.
                    case KissNetData.Enums.MediaState.SYS_SOUND_FAVORITES:
                        CheckAndSetFavorites(_p1);
                        break;
                    case KissNetData.Enums.MediaState.SYS_SOUND_PLAYLISTS:
                        CheckAndSetPlaylists(_p1);
                        break;
                    case KissNetData.Enums.MediaState.SYS_SOUND_RADIOLISTS:
                        CheckAndSetRadioLists(_p1);
                        break;
                    case KissNetData.Enums.MediaState.SYS_SOUND_SOURCES:
                        CheckAndSetSources(_p1);
                        break;
                    case KissNetData.Enums.MediaState.SYS_SOUND_ERROR:
                        DisplayError = _p1;
                        break;
                }



                // Re-syncs all caches with the values just written, so the next CheckForChanges
                // does not echo the device's own change back as a set command.
                UpdateCachedVars();
            }

            res.Add(ProcessSpecificTelegram(telegram));
            return res;
        }

        /// <summary>
        /// Extension point for derived tubes; the base returns an empty collection, which
        /// ProcessTelegram adds to its result.
        /// </summary>
        public virtual KissNetTelegrams ProcessSpecificTelegram(KissNetTelegram telegram)
        {
            return new KissNetTelegrams();
        }


        /// <summary>
        /// Checks whether HouseBase actors data has changed in file
        /// </summary>
        /// <param name="forceNoPriorityCheck">Indicates, whether query of controls is desired or low priorities should be evaluated.</param>
        /// <param name="listOfFileChanges">Known file changes</param>
        /// <returns>Wether changed</returns>
        public bool HasChanges(bool forceNoPriorityCheck = false, Hashtable listOfFileChanges = null)
        {
            // The static lists are built lazily on the first call from this instance's marker
            // objects and then reused by every instance.
            if (ListHighPriorityFiles == null)
                ListHighPriorityFiles = KissNetHelper.GetAllFieldsFromClass(highPriorityFiles);
            if (ListLowPriorityFiles == null)
                ListLowPriorityFiles = KissNetHelper.GetAllFieldsFromClass(lowPriorityFiles);

            // Any high-priority change returns true immediately, before low-priority files are
            // read or the low-priority timer is reset.
            foreach (var ctrl in ListHighPriorityFiles)
                if (HasFileChanged(ctrl, listOfFileChanges: listOfFileChanges))
                {
                    return true;
                }

            // All low priority files will be checked after a defined time
            if (forceNoPriorityCheck || (DateTime.Now - _lowPriorityTimeLastCheck).TotalMilliseconds > _lowPriorityTimeIntervalInMs)
            {
                // The timestamp is reset before the loop, so an early return on a changed file
                // still delays the next low-priority poll by a full interval.
                _lowPriorityTimeLastCheck = DateTime.Now;

                foreach (var ctrl in ListLowPriorityFiles)
                    if (HasFileChanged(ctrl, listOfFileChanges: listOfFileChanges))
                        return true;
            }

            return
                  false;
        }

        /// <summary>
        /// Turns local changes into outgoing commands. Nothing is produced when the node is missing
        /// or the tube is disabled, and in that case a pending PlayCommand is left in place for a
        /// later call. Each cached parameter that differs from the stored value is updated, logged,
        /// has its Prg_ script run and queues one set command with the new value as text.
        /// </summary>
        public KissNetTelegrams CheckForChanges(bool forceAll)
        {
            var telegramms = new KissNetTelegrams();
            if (!Exists()) return telegramms;

            if (Disabled)
                return telegramms;

            if (_parVolume != ParVolume)
            {
                this.LogAction("Media volume changed on HouseBase -> from " + _parVolume + " to " + ParVolume + " (channel " + Channel + ")");
                _parVolume = ParVolume;
                // The volume cache is updated before ExecutePrg and the command, so both use the new
                // value. The log line above runs first, so it still shows the old value. Only the
                // volume cache is refreshed here, so other changed parameters are still detected
                // further down in this same call.
                this.ExecutePrg("ParVolume", _parVolume);
                telegramms.Add(new KissNetCommandMediaSet(GlobalParameters.CloudAddress,
                    Address, Channel, KissNetData.Enums.MediaCommand.SYS_SOUND_VOLUME_SET, _parVolume.ToString()));
            }
            // For this and the remaining parameters the cache is updated before the log line, so
            // the log shows only the new value.
            if (_parTrebles != ParTrebles)
            {
                _parTrebles = ParTrebles;
                this.LogAction("Media trebles changed on HouseBase -> " + _parTrebles + " (channel " + Channel + ")");
                this.ExecutePrg("ParTrebles", _parTrebles);
                telegramms.Add(new KissNetCommandMediaSet(GlobalParameters.CloudAddress,
                    Address, Channel, KissNetData.Enums.MediaCommand.SYS_SOUND_TREBLES_SET, _parTrebles.ToString()));
            } 
            if (_parBalance != ParBalance)
            {
                _parBalance = ParBalance;
                this.LogAction("Media balance changed on HouseBase -> " + _parBalance + " (channel " + Channel + ")");
                this.ExecutePrg("ParBalance", _parBalance);
                telegramms.Add(new KissNetCommandMediaSet(GlobalParameters.CloudAddress,
                    Address, Channel, KissNetData.Enums.MediaCommand.SYS_SOUND_BALANCE_SET, _parBalance.ToString()));
            }
            if (_parBass != ParBass)
            {
                _parBass = ParBass;
                this.LogAction("Media bass changed on HouseBase -> " + _parBass + " (channel " + Channel + ")");
                this.ExecutePrg("ParBass", _parBass);
                telegramms.Add(new KissNetCommandMediaSet(GlobalParameters.CloudAddress,
                    Address, Channel, KissNetData.Enums.MediaCommand.SYS_SOUND_BASS_SET, _parBass.ToString()));
            }
            if (_parMiddle != ParMiddle)
            {
                _parMiddle = ParMiddle;
                this.LogAction("Media middle changed on HouseBase -> " + _parMiddle + " (channel " + Channel + ")");
                this.ExecutePrg("ParMiddle", _parMiddle);
                telegramms.Add(new KissNetCommandMediaSet(GlobalParameters.CloudAddress,
                    Address, Channel, KissNetData.Enums.MediaCommand.SYS_SOUND_MIDDLE_SET, _parMiddle.ToString()));
            }
            if (_parMute != ParMute)
            {
                _parMute = ParMute;
                this.LogAction("Media mute changed on HouseBase -> " + _parMute + " (channel " + Channel + ")");
                this.ExecutePrg("ParMute", _parMute);
                telegramms.Add(new KissNetCommandMediaSet(GlobalParameters.CloudAddress,
                    Address, Channel, KissNetData.Enums.MediaCommand.SYS_SOUND_MUTE_SET, _parMute.ToString()));
            }
            // PlayCommand has the form "action|argument". The action is trimmed and lowercased, so
            // " PlayRadio |Jazz" selects playradio with argument "Jazz". The argument is not
            // trimmed.
            if (!string.IsNullOrEmpty(PlayCommand))
            {
                string[] _params = PlayCommand.Split('|');
                int newPosition;
                switch (_params[0].Trim().ToLower())
                {
                    case "playmusic":
                        ActPlaying = "File";
                        telegramms.Add(new KissNetCommandMediaSet(GlobalParameters.CloudAddress,
                            Address, Channel, KissNetData.Enums.MediaCommand.SYS_SOUND_PLAY));
                        break;
                    case "off":
                        ActPlaying = string.Empty;
                        telegramms.Add(new KissNetCommandMediaSet(GlobalParameters.CloudAddress,
                            Address, Channel, KissNetData.Enums.MediaCommand.SYS_SOUND_STOP));
                        break;
                    case "playmusicstop":
                        ActPlaying = string.Empty;
                        telegramms.Add(new KissNetCommandMediaSet(GlobalParameters.CloudAddress,
                            Address, Channel, KissNetData.Enums.MediaCommand.SYS_SOUND_PAUSE));
                        break;
                    // Only this action sets SoundPaused locally; playmusicstop sends the same
                    // pause command but clears ActPlaying instead.
                    case "playmusicspause":
                        SoundPaused = true;
                        telegramms.Add(new KissNetCommandMediaSet(GlobalParameters.CloudAddress,
                            Address, Channel, KissNetData.Enums.MediaCommand.SYS_SOUND_PAUSE));
                        break;
                    case "playlistnext":
                        telegramms.Add(new KissNetCommandMediaSet(GlobalParameters.CloudAddress,
                            Address, Channel, KissNetData.Enums.MediaCommand.SYS_SOUND_PLAYLIST_NEXT));
                        break;
                    case "playlistprev":
                        telegramms.Add(new KissNetCommandMediaSet(GlobalParameters.CloudAddress,
                            Address, Channel, KissNetData.Enums.MediaCommand.SYS_SOUND_PLAYLIST_PREV));
                        break;
                    // The argument is a signed step: "skip|3" sends NEXT_SKIP with "3", and
                    // "skip|-2" sends PREV_SKIP with "-2". Zero, a missing argument or non-numeric
                    // text sends nothing, but the command is still consumed below.
                    case "skip":
                        if (_params.Length > 1 && int.TryParse(_params[1], out newPosition))
                        {
                            if (newPosition > 0)
                                telegramms.Add(new KissNetCommandMediaSet(GlobalParameters.CloudAddress,
                                    Address, Channel, KissNetData.Enums.MediaCommand.SYS_SOUND_NEXT_SKIP, newPosition.ToString()));
                            else if (newPosition < 0)
                                telegramms.Add(new KissNetCommandMediaSet(GlobalParameters.CloudAddress,
                                    Address, Channel, KissNetData.Enums.MediaCommand.SYS_SOUND_PREV_SKIP, newPosition.ToString()));
                        }
                        break;
                    // The argument names a radio channel node under
                    // Controls/MediaServices/RadioChannels. If that node exists and has a
                    // StreamUrl, the stream is sent with its description and "true". Otherwise the
                    // name itself goes out as a radio-list selection for the device to resolve.
                    case "playradio":
                        ActPlaying = "Radio";
                        if (_params.Length > 1 && !string.IsNullOrEmpty(_params[1]))
                        {
                            HBNode tmpNode = new HBNode(System.IO.Path.Combine(new[] {HBNode.HouseBaseRoot, "Controls",
                                "MediaServices", "RadioChannels", _params[1]}));
                            if (tmpNode.Exists() && !string.IsNullOrEmpty(tmpNode.ReadText("StreamUrl")))
                                telegramms.Add(new KissNetCommandMediaSet(GlobalParameters.CloudAddress,
                                    Address, Channel, KissNetData.Enums.MediaCommand.SYS_SOUND_AUDIOSTREAM_RADIO, tmpNode.ReadText("StreamUrl"), tmpNode.ReadText("Description"), "true"));
                            else
                                telegramms.Add(new KissNetCommandMediaSet(GlobalParameters.CloudAddress,
                              Address, Channel, KissNetData.Enums.MediaCommand.SYS_SOUND_LIST_RADIO, _params[1]));
                        }
                        break;
                    // The favorite, playlist and source actions set ActPlaying even when the
                    // argument is missing, although they send a command only when it is present.
                    case "playfavorite":
                    case "playfavorites":
                        ActPlaying = "Favorites";
                        if (_params.Length > 1 && !string.IsNullOrEmpty(_params[1]))
                            telegramms.Add(new KissNetCommandMediaSet(GlobalParameters.CloudAddress,
                                Address, Channel, KissNetData.Enums.MediaCommand.SYS_SOUND_LIST_FAVORITES, _params[1]));
                        break;
                    case "playplaylist":
                        ActPlaying = "Playlist";
                        if (_params.Length > 1 && !string.IsNullOrEmpty(_params[1]))
                            telegramms.Add(new KissNetCommandMediaSet(GlobalParameters.CloudAddress,
                                Address, Channel, KissNetData.Enums.MediaCommand.SYS_SOUND_LIST_PLAYLIST, _params[1]));
                        break;
                    case "playsource":
                        ActPlaying = "Source";
                        if (_params.Length > 1 && !string.IsNullOrEmpty(_params[1]))
                            telegramms.Add(new KissNetCommandMediaSet(GlobalParameters.CloudAddress,
                                Address, Channel, KissNetData.Enums.MediaCommand.SYS_SOUND_LIST_SOURCES, _params[1]));
                        break;
                    // Sets ActPlaying to "Source" and sends an audio-stream command labelled
                    // "texttospeech" with "false" as its last argument.
                    case "playtexttospeech":
                        ActPlaying = "Source";
                        if (_params.Length > 1 && !string.IsNullOrEmpty(_params[1]))
                        {
                            var _ttsStreamUrl = "";
                            telegramms.Add(new KissNetCommandMediaSet(GlobalParameters.CloudAddress,
                                            Address, Channel, KissNetData.Enums.MediaCommand.SYS_SOUND_AUDIOSTREAM_RADIO, _ttsStreamUrl, "texttospeech", "false"));
                        }
                        break;
                    default:
                        this.LogAction("[ERR] Could not understand command-> " + PlayCommand + " (channel " + Channel + ")");
                        break;

                }
                // Runs for every command, including unknown ones: it logs the command, runs the
                // Prg_Play script with 0, stores it as LastPlayCommand and clears PlayCommand, so
                // each command is handled exactly once.
                this.LogAction("Play command received on HouseBase -> " + PlayCommand + " (channel " + Channel + ")");
                this.ExecutePrg("Play", 0);
                LastPlayCommand = PlayCommand;
                PlayCommand = string.Empty;
            }

            // Derived tubes append their own commands to the same collection; the base hook does
            // nothing.
            CheckForSpecificChanges(telegramms, forceAll);

            return telegramms;
        }

        public virtual void CheckForSpecificChanges(KissNetTelegrams telegrams, bool forceAll)
        {
        }

        #endregion

        /// <summary>
        /// Runs the script stored under "Prg_&lt;key&gt;" (for example Prg_ParVolume), passing the
        /// new value. It does nothing when that entry is empty or absent.
        /// </summary>
        private void ExecutePrg(string key, double value)
        {
            var path = "Prg_" + key;
            if (string.IsNullOrEmpty(ReadText(path)) == false)
                Helper.ScriptRunnerHelper.RunScript(this, path, this, null, value);
        }


        #region Static Functions
        /// <summary>
        /// List of media tubes from a specific house base root
        /// </summary>
        /// <param name="hbRoot">House base root</param>
        /// <returns>List of media tubes</returns>
        public static List<KissNetMediaTube> FindMediaTubes(HBRoot hbRoot, string interfaceName,
            string deviceAddress = "", string address = "", int channel = -1)
        {
            // Returns an empty list for a null or missing root. For each main zone, the interface
            // and device address are checked first, the zone is converted to a KissNet device, and
            // conversions that return null are skipped before the address and channel filter.
            if (hbRoot == null || !hbRoot.Exists())
                return new List<KissNetMediaTube>();

            List<KissNetMediaTube> result = new List<KissNetMediaTube>();

            foreach (var hbMediaTube in HBMediaTube.FindAllHauptzonen(hbRoot.HouseBasePath))
            {
                if (KissNetHelper.CheckInterfaceAndDeviceAddress(interfaceName, deviceAddress, hbMediaTube))
                {
                    KissNetMediaTube curMediaTube =
                        (KissNetMediaTube)KissNetHelper.CreateKissNetDevice(hbMediaTube, hbMediaTube.DeviceAddress);
                    if (curMediaTube != null && KissNetHelper.CheckAddressAndChannel(address, channel, curMediaTube))
                        result.Add(curMediaTube);
                }
            }

            return result;
        }

        /// <summary>
        /// Loads every node under Actors/MediaTubes in each root whose Interface matches a KissNet
        /// interface, ignoring case. Each tube is paired with the text after the root's last
        /// backslash: "C:\Data\abc" gives "abc", and a root without a backslash is used whole
        /// because LastIndexOf returns -1.
        /// </summary>
        public static List<KeyValuePair<KissNetMediaTube, string>> FindMediaTubes(List<string> houseBases)
        {
            List<KeyValuePair<KissNetMediaTube, string>> mediaTubes = new List<KeyValuePair<KissNetMediaTube, string>>();

            foreach (string HouseBaseRoot in houseBases)
            {
                HBNode MediaTubeNode = new HBNode(System.IO.Path.Combine(HouseBaseRoot, "Actors", "MediaTubes"));

                foreach (HBNode mediaTube in MediaTubeNode.SubNodes)
                {
                    var _interface = mediaTube.ReadText("Interface");
                    if (KissNetHelper.GetListOfKissNetInterfaces().Any(o => o.Equals(_interface, StringComparison.CurrentCultureIgnoreCase)))
                    {
                        KissNetMediaTube myMediaTube = new KissNetMediaTube(mediaTube.HouseBasePath);
                        mediaTubes.Add(new KeyValuePair<KissNetMediaTube, string>(myMediaTube, HouseBaseRoot.Substring(HouseBaseRoot.LastIndexOf("\\") + 1)));
                    }
                }
            }

            return mediaTubes;
        }

        /// <summary>
        /// Wraps each tube found by the list overload of FindMediaTubes, copying its device address
        /// and using the root's last path segment as HouseBaseGuid.
        /// </summary>
        public static List<MemoryCloudMediaTube> CachedList(List<string> houseBases)
        {
            var list = new List<MemoryCloudMediaTube>();
            var tubeList = FindMediaTubes(houseBases);
            foreach (KeyValuePair<KissNetMediaTube, string> mediaTube in tubeList)
            {
                list.Add(new MemoryCloudMediaTube()
                {
                    DeviceAddress = mediaTube.Key.DeviceAddress,
                    CloudMediaTube = mediaTube.Key,
                    HouseBaseGuid = mediaTube.Value
                });
            }

            return list;
        }


        #endregion

        #region Explicit interfaces

        /// <summary>
        /// The explicit interface members forward to the inherited properties and Exists, so
        /// IKissNetDevice callers see the same node data as direct callers.
        /// </summary>
        string IKissNetDevice.Description
        {
            get { return Description; }
            set { Description = value; }
        }

        string IKissNetDevice.DeviceAddress
        {
            get { return DeviceAddress; }
            set { DeviceAddress = value; }
        }

        string IKissNetDevice.HouseBasePath
        {
            get { return HouseBasePath; }
        }

        string IKissNetDevice.PosP
        {
            get { return PosP; }
            set { PosP = value; }
        }

        string IKissNetDevice.PosRoom
        {
            get { return PosRoom; }
            set { PosRoom = value; }
        }

        bool IKissNetDevice.Exists()
        {
            return Exists();
        }

        #endregion
    }
}
