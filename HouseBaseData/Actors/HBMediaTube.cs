using HouseBaseData.Helper;
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Imaging;
using System.IO;
using System.Linq;
using System.Net;
using System.Text;
using System.Web.Script.Serialization;
using Newtonsoft.Json;
using static HouseBaseData.Actors.HBMediaTube.AudioJson;
using HouseBaseData.Enum;

namespace HouseBaseData.Actors
{
    /// <summary>
    /// Instances hold no state of their own apart from what the base class keeps. Each property
    /// getter or setter calls the base read or write method again, so two reads of the same
    /// property can see different values if the attribute changes between them.
    /// </summary>
    public class HBMediaTube : HBActor
    {
        #region Construct

        /// <summary>
        /// When the node already exists but has no PosP attribute, an empty one is created. A node
        /// that does not exist is left alone, so this constructor never creates a tube on its own.
        /// </summary>
        public HBMediaTube(string houseBasePath)
            : base(houseBasePath)
        {
            if (!this.ExistsText("PosP") && this.Exists())
                this.WriteText("PosP", string.Empty, false);
        }

        /// <summary>
        /// Only records the root path in the base field; unlike the single-path constructor it does
        /// not add a missing PosP attribute.
        /// </summary>
        public HBMediaTube(string houseBasePath, string houseBaseRootPath)
            : base(houseBasePath)
        {
            this._houseBaseRoot = houseBaseRootPath;
        }

        /// <summary>
        /// Wraps an already resolved node without the PosP step.
        /// </summary>
        public HBMediaTube(HBNode node)
            : base(node)
        {
        }

        /// <summary>
        /// Builds the path &lt;global root&gt;\Actors\MediaTubes\&lt;entryName&gt; and returns the
        /// wrapper whether or not that node exists; call Exists() before relying on it.
        /// </summary>
        public static HBMediaTube Get(string entryName) =>
          new HBMediaTube(Path.Combine(GlobalParameters.HouseBaseRoot, "Actors", "MediaTubes", entryName));

        /// <summary>
        /// A null, empty or whitespace root falls back to HBNode.HouseBaseRoot. The path-only
        /// constructor is used, so a missing PosP is added if the node exists.
        /// </summary>
        public static HBMediaTube FindByName(string entryName, string houseBaseRoot)
        {
            if (string.IsNullOrWhiteSpace(houseBaseRoot))
                houseBaseRoot = HBNode.HouseBaseRoot;

            return new HBMediaTube(Path.Combine(houseBaseRoot, "Actors", "MediaTubes", entryName));
        }

        /// <summary>
        /// Result order: unassigned Nebenzonen first (only when requested), then each Hauptzone in
        /// SubNodesSorted order followed directly by its own Nebenzonen. Example: Hauptzonen A and
        /// B, Nebenzone C with master "a", Nebenzone D with master "X" (no such Hauptzone); with
        /// addUnassingedTubes true the list is D, A, C, B, and with false D is dropped. The
        /// typeLimit filter runs last and compares Type ignoring case.
        /// </summary>
        public static List<HBMediaTube> FindAll(
            bool addUnassingedTubes = false,
            string houseBaseRoot = null,
            string typeLimit = "")
        {
            List<HBMediaTube> result = new List<HBMediaTube>();

            if (addUnassingedTubes)
                result.AddRange(HBMediaTube.FindAllUnassignedNebenzonen(houseBaseRoot != null ? houseBaseRoot : null)
                    .ToList<HBMediaTube>());
            foreach (HBMediaTube hbMediaTube in HBMediaTube.FindAllHauptzonen(houseBaseRoot != null ? houseBaseRoot : null)
                .ToList<HBMediaTube>())
            {
                result.Add(hbMediaTube);
                // Nebenzonen are matched to this Hauptzone by EntryName against their MasterTube,
                // ignoring case.
                result.AddRange(HBMediaTube.FindAllNebenzonen(hbMediaTube.EntryName, houseBaseRoot)
                    .ToList<HBMediaTube>());
            }
            // A blank typeLimit means no filtering at all.
            if (!string.IsNullOrWhiteSpace(typeLimit))
            {
                result = result.Where<HBMediaTube>((Func<HBMediaTube, bool>)(o =>
                    o.Type.Equals(typeLimit, StringComparison.CurrentCultureIgnoreCase))).ToList<HBMediaTube>();
            }
            return result;
        }

        /// <summary>
        /// Every sub node of the MediaTube device node is re-wrapped by its path, and only those
        /// with a blank MasterTube are kept.
        /// </summary>
        public static List<HBMediaTube> FindAllHauptzonen(string houseBaseRoot = null) => HBDevice.GetNode(HouseBaseType.MediaTube, houseBaseRoot)
            .SubNodesSorted.Select<HBNode, HBMediaTube>(hbNode => new HBMediaTube(hbNode.HouseBasePath))
            .Where<HBMediaTube>((Func<HBMediaTube, bool>)(mediaTube => mediaTube.IsHauptzone)).ToList<HBMediaTube>();

        /// <summary>
        /// With a null or empty masterTube every Nebenzone is returned whatever its master.
        /// Otherwise only those whose MasterTube equals masterTube, ignoring case, are returned.
        /// </summary>
        public static List<HBMediaTube> FindAllNebenzonen(string masterTube = null, string houseBaseRoot = null) => string.IsNullOrEmpty(masterTube)
            ? HBDevice.GetNode(HouseBaseType.MediaTube, houseBaseRoot).SubNodesSorted
                .Select<HBNode, HBMediaTube>(hbNode => new HBMediaTube(hbNode.HouseBasePath))
                .Where<HBMediaTube>((Func<HBMediaTube, bool>)(mediaTube => mediaTube.IsNebenzone)).ToList<HBMediaTube>()
            : HBDevice.GetNode(HouseBaseType.MediaTube, houseBaseRoot).SubNodesSorted
                .Select<HBNode, HBMediaTube>(hbNode => new HBMediaTube(hbNode.HouseBasePath))
                .Where<HBMediaTube>((Func<HBMediaTube, bool>)(mediaTube => mediaTube.IsNebenzone && mediaTube.MasterTube
                    .Equals(masterTube, StringComparison.CurrentCultureIgnoreCase))).ToList<HBMediaTube>();

        /// <summary>
        /// Collects Nebenzonen whose MasterTube names no existing Hauptzone. A Nebenzone whose
        /// master is itself a Nebenzone also lands here, because only Hauptzonen are matched.
        /// </summary>
        public static List<HBMediaTube> FindAllUnassignedNebenzonen(string houseBaseRoot = null)
        {
            List<HBMediaTube> mediaTubeList = new List<HBMediaTube>();

            foreach (HBMediaTube hbNebenzone in HBMediaTube.FindAllNebenzonen((string)null, houseBaseRoot))
            {
                // The Hauptzonen list is read again from the store for each Nebenzone checked.
                if (!HBMediaTube.FindAllHauptzonen(houseBaseRoot).Any<HBMediaTube>((Func<HBMediaTube, bool>)(hbHauptzone => hbHauptzone
                    .EntryName.Equals(hbNebenzone.MasterTube, StringComparison.CurrentCultureIgnoreCase))))
                    mediaTubeList.Add(hbNebenzone);
            }

            return mediaTubeList;
        }

        #endregion

        /// <summary>
        /// Type is lower-cased before the switch, so "Sonos.Tube" and "sonos.tube" both match.
        /// Every other type reports false.
        /// </summary>
        public bool IsCloudMediaTube
        {
            get
            {
                switch (this.Type.ToLower())
                {
                    case "cloud.mediatube":
                    case "bluesound.tube":
                    case "sonos.tube":
                        return true;
                    default:
                        return false;
                }
            }
        }

        public string LocalizedDescription => HBNode.GetLocalizedText(this.DisplayName);

        /// <summary>
        /// Returns the names of the attributes matching *.txt under the Sources sub node.
        /// </summary>
        public List<string> GetSources() =>
          this.GetSubNode("Sources").FindAttributes("*.txt");

        /// <summary>
        /// Reads 0 when the attribute is missing. Values are stored as decimal text.
        /// </summary>
        public int ParVolume
        {
            get => this.ReadIntegerText("ParVolume", 0);
            set
            {
                // Out-of-range input is clamped, not rejected: 300 is stored as 255 and -5 as 0.
                if (value < 0)
                    value = 0;
                if (value > (int)byte.MaxValue)
                    value = (int)byte.MaxValue;

                this.WriteText("ParVolume", value.ToString() + string.Empty);
            }
        }

        public bool HasTreble => this.ExistsText("ParTrebles");

        public bool HasMiddle => this.ExistsText("ParBalance");

        public bool HasBass => this.ExistsText("ParBass");

        /// <summary>-127 to 128</summary>
        public int ParTrebles
        {
            get => this.ReadIntegerText("ParTrebles", 0);
            // Clamps instead of rejecting: 200 is stored as 128 and -300 as -127. The same
            // clamping is repeated in the three setters below.
            set
            {
                if (value < -127)
                    value = -127;
                if (value > 128)
                    value = 128;

                this.WriteText("ParTrebles", value.ToString() + string.Empty);
            }
        }

        /// <summary>-127 to 128</summary>
        public int ParMiddle
        {
            get => this.ReadIntegerText("ParMiddle", 0);
            set
            {
                if (value < -127)
                    value = -127;
                if (value > 128)
                    value = 128;

                this.WriteText("ParMiddle", value.ToString() + string.Empty);
            }
        }

        /// <summary>-127 to 128</summary>
        public int ParBalance
        {
            get => this.ReadIntegerText("ParBalance", 0);
            set
            {
                if (value < -127)
                    value = -127;
                if (value > 128)
                    value = 128;

                this.WriteText("ParBalance", value.ToString() + string.Empty);
            }
        }

        /// <summary>-127 to 128</summary>
        public int ParBass
        {
            get => this.ReadIntegerText("ParBass", 0);
            set
            {
                if (value < -127)
                    value = -127;
                if (value > 128)
                    value = 128;

                this.WriteText("ParBass", value.ToString() + string.Empty);
            }
        }

        /// <summary>
        /// The stored value for the mute. If the value is 0, the tube is unmuted.
        /// Otherwise, the tube is muted.
        /// </summary>
        public int ParMute
        {
            get => this.ReadIntegerText("ParMute", 0);
            // Clamped to 0–255 like ParVolume. IsMuted writes 230 for muted and 0 for unmuted.
            set
            {
                if (value < 0)
                    value = 0;
                if (value > (int)byte.MaxValue)
                    value = (int)byte.MaxValue;

                this.WriteText("ParMute", value.ToString() + string.Empty);
            }
        }

        /// <summary>
        /// Returns if the tube is currently muted.
        /// As defined by the mute value stored in ParMute.
        /// </summary>
        public bool IsMuted
        {
            // Any positive value counts as muted, so a stored 1 reads back as muted even though
            // IsMuted itself only ever writes 230 or 0.
            get => this.ParMute > 0;
            set => this.ParMute = value ? 230 : 0;
        }

        public bool PlayRandom
        {
            get => this.ReadBooleanText("PlayRandom");
            // Booleans are stored as bool.ToString() text, that is "True" or "False".
            set => this.WriteText("PlayRandom", value.ToString());
        }

        /// <summary>
        /// Alias of PlayRandom, so both names read and write the same PlayRandom attribute.
        /// </summary>
        public bool Shuffle
        {
            get => this.PlayRandom;
            set => this.PlayRandom = value;
        }

        public bool PlayLoop
        {
            get => this.ReadBooleanText("PlayLoop");
            set => this.WriteText("PlayLoop", value.ToString());
        }

        /// <summary>
        /// Alias of PlayLoop, stored in the PlayLoop attribute.
        /// </summary>
        public bool Repeat
        {
            get => this.PlayLoop;
            set => this.PlayLoop = value;
        }

        public string ActPlaying
        {
            get => this.ReadText("ActPlaying", string.Empty);
            set => this.WriteText("ActPlaying", value);
        }

        /// <summary>
        /// Any non-whitespace text in ActPlaying counts as playing; a missing attribute reads as
        /// empty and so as not playing.
        /// </summary>
        public bool IsPlaying => !string.IsNullOrWhiteSpace(this.ActPlaying);

        /// <summary>Nur für Information</summary>
        public string NowPlaying => this.TxDispLine1 + "|" + this.TxDispLine2;

        public string MusicId
        {
            get => this.ReadText("MusicId", string.Empty);
            set => this.WriteText("MusicId", value);
        }

        /// <summary>
        /// True whenever PlayerGroupMaster is empty, so a tube that is not grouped at all also
        /// counts as a master.
        /// </summary>
        public bool IsPlayerGroupMaster => string.IsNullOrEmpty(this.PlayerGroupMaster);

        public string PlayerGroupMaster
        {
            get => this.ReadText("PlayerGroupMaster", string.Empty);
            set => this.WriteText("PlayerGroupMaster", value);
        }

        public string PlayerGroupMasterOf
        {
            get => this.ReadText("PlayerGroupMasterOf", string.Empty);
            set => this.WriteText("PlayerGroupMasterOf", value);
        }

        /// <summary>
        /// Title and subtitle are always written first, even when the artwork step returns early. A
        /// non-blank image is preferred over imageUri, and the chosen string goes to
        /// GetImageBase64. The Key it returns decides what happens next: "KEEP" leaves the stored
        /// artwork alone, a blank Key deletes the artwork file and clears its hash, and anything
        /// else is saved as base64 image data.
        /// </summary>
        public KeyValuePair<string, string> SetNowPlaying(string title, string subtitle, string image = "Ignore", string imageUri = "Ignore")
        {
            this.TxDispLine1 = title;
            this.TxDispLine2 = subtitle;

            // The default "Ignore" for both image arguments (case-insensitive) means the caller
            // only updates the text, so the artwork is untouched and an empty pair is returned.
            if (image != null && image.Equals("Ignore", StringComparison.CurrentCultureIgnoreCase) &&
                imageUri != null && imageUri.Equals("Ignore", StringComparison.CurrentCultureIgnoreCase))
                return new KeyValuePair<string, string>();

            // Example: image null and imageUri null skip the Ignore check, pass "" on, get an
            // empty pair back, and so delete the current artwork.
            KeyValuePair<string, string> base64ImageResult = this.GetImageBase64(!string.IsNullOrWhiteSpace(image) ? image : (!string.IsNullOrWhiteSpace(imageUri) ? imageUri : ""));

            if (base64ImageResult.Key != null && base64ImageResult.Key.Equals("KEEP", StringComparison.CurrentCultureIgnoreCase))
                return base64ImageResult;

            if (string.IsNullOrWhiteSpace(base64ImageResult.Key))
            {
                IOAccess.FileDelete(this.ActPlayingImagePath);
                this.ActPlayingImageHash = "";
            }
            else
                this.SaveImageFromString(base64ImageResult.Key);

            return base64ImageResult;
        }

        /// <summary>
        /// Prefers an existing ActPlaying.jpg and otherwise returns the .png path even if that file
        /// does not exist yet. New images therefore go to .png unless a .jpg is already present.
        /// </summary>
        public string ActPlayingImagePath =>
          File.Exists(Path.Combine(this.HouseBasePath, "ActPlaying.jpg")) ? Path.Combine(this.HouseBasePath, "ActPlaying.jpg") :
            Path.Combine(this.HouseBasePath, "ActPlaying.png");

        /// <summary>
        /// Interpret: Song Title
        /// </summary>
        public string TxDispLine1
        {
            get => this.ReadText("TxDispLine1", string.Empty);
            set => this.WriteText("TxDispLine1", value);
        }

        /// <summary>
        /// Interpret: Length of the current song
        /// </summary>
        public string TxDispDur
        {
            get => this.ReadText("TxDispDur", string.Empty);
            set => this.WriteText("TxDispDur", value);
        }

        /// <summary>
        /// Interpret: Sender Title, Album Title, Song Name
        /// </summary>
        public string TxDispLine2
        {
            get => this.ReadText("TxDispLine2", string.Empty);
            set => this.WriteText("TxDispLine2", value);
        }

        /// <summary>
        /// Interpret: Internet Address of the Radio/Song
        /// </summary>
        public string TxDispLine3
        {
            get => this.ReadText("TxDispLine3", string.Empty);
            set => this.WriteText("TxDispLine3", value);
        }

        /// <summary>
        /// Exact, case-sensitive comparison with "Radio". Radio example: line2 "Station", line1
        /// "News" gives "Station (News)", and an empty line1 gives just "Station". Anything else
        /// gives "line2 - line1 (duration)", with the separators written even when the parts are
        /// empty.
        /// </summary>
        public string OneLineDisplay => !(this.ActPlaying == "Radio") ? this.TxDispLine2 + " - " + this.TxDispLine1 + " (" + this.TxDispDur + ")" :
            this.TxDispLine2 + (string.IsNullOrEmpty(this.TxDispLine1) ? "" : " (" + this.TxDispLine1 + ")");

        public string LastPlayCommand
        {
            get => this.ReadText("LastPlayCommand", string.Empty);
            set => this.WriteText("LastPlayCommand", value);
        }

        public string LastAudioPlayCommand
        {
            get => this.ReadText("LastAudioPlayCommand", string.Empty);
            set => this.WriteText("LastAudioPlayCommand", value);
        }

        public string PlayCommand
        {
            get => this.ReadText("PlayCommand", string.Empty);
            set => this.WriteText("PlayCommand", value);
        }

        public bool SoundPaused
        {
            get => this.ReadBooleanText("SoundPaused");
            set => this.WriteText("SoundPaused", value.ToString());
        }

        public string MasterTube
        {
            get => this.ReadText("MasterTube", string.Empty);
            set => this.WriteText("MasterTube", value);
        }

        /// <summary>
        /// A Hauptzone is any tube with a blank MasterTube; IsNebenzone is its exact inverse, so
        /// every tube is exactly one of the two.
        /// </summary>
        public bool IsHauptzone => string.IsNullOrWhiteSpace(this.MasterTube);

        public bool IsNebenzone => !this.IsHauptzone;

        /// <summary>
        /// Writes the command as "PlayRadio|&lt;name&gt;" and copies it to LastAudioPlayCommand.
        /// TimeIgnoreUpdate is set to ten seconds from now. The playlist, favorite and source
        /// methods below follow the same pattern with their own verbs.
        /// </summary>
        public void PlayRadio(string radioName)
        {
            this.PlayCommand = "PlayRadio|" + radioName;
            this.LastAudioPlayCommand = "PlayRadio|" + radioName;
            this.TimeToIgnoreUpdate = DateTime.Now.AddSeconds(10.0);
        }

        public void PlayPlaylist(string playlist)
        {
            this.PlayCommand = "PlayPlaylist|" + playlist;
            this.LastAudioPlayCommand = "PlayPlaylist|" + playlist;
            this.TimeToIgnoreUpdate = DateTime.Now.AddSeconds(10.0);
        }

        public void PlayFavorite(string favorite)
        {
            this.PlayCommand = "PlayFavorite|" + favorite;
            this.LastAudioPlayCommand = "PlayFavorite|" + favorite;
            this.TimeToIgnoreUpdate = DateTime.Now.AddSeconds(10.0);
        }

        public void PlaySource(string source)
        {
            this.PlayCommand = "PlaySource|" + source;
            this.LastAudioPlayCommand = "PlaySource|" + source;
            this.TimeToIgnoreUpdate = DateTime.Now.AddSeconds(10.0);
        }

        /// <summary>
        /// Sets the ten-second stamp but leaves LastAudioPlayCommand unchanged, so the last audio
        /// command survives a stop.
        /// </summary>
        public void Stop()
        {
            this.PlayCommand = "PlayMusicStop";
            this.TimeToIgnoreUpdate = DateTime.Now.AddSeconds(10.0);
        }

        /// <summary>
        /// PlayNext and PlayPrev only write PlayCommand and set no TimeIgnoreUpdate stamp.
        /// </summary>
        public void PlayNext() => this.PlayCommand = "PlaylistNext";

        public void PlayPrev() => this.PlayCommand = "PlaylistPrev";

        /// <summary>
        /// Stored under the key "TimeIgnoreUpdate", not under the property name. A missing
        /// attribute reads as DateTime.MinValue, a moment always in the past.
        /// </summary>
        public DateTime TimeToIgnoreUpdate
        {
            get => this.ReadDateTimeText("TimeIgnoreUpdate", DateTime.MinValue);
            set => this.WriteDateTimeText("TimeIgnoreUpdate", value);
        }

        public string DisplayError
        {
            get => this.ReadText("DisplayError", "");
            // The timestamp is written before the text, so every new error message carries the
            // time it was set.
            set
            {
                this.DisplayErrorTimeStamp = DateTime.Now;
                this.WriteText("DisplayError", value);
            }
        }

        public DateTime DisplayErrorTimeStamp
        {
            // A missing attribute reads as DateTime.MaxValue.
            get => this.ReadDateTimeText("DisplayErrorDate", DateTime.MaxValue);
            set => this.WriteDateTimeText("DisplayErrorDate", value);
        }

        /// <summary>
        /// Removes both the message and its timestamp, so the timestamp reads as DateTime.MaxValue
        /// again afterwards.
        /// </summary>
        public void DeleteDisplayError()
        {
            this.DeleteText("DisplayError");
            this.DeleteText("DisplayErrorDate");
        }

        /// <summary>
        /// Each flag only checks that the matching JSON attribute exists under the Audio sub node;
        /// an empty or unparseable stored list still reports true.
        /// </summary>
        public bool HasFavorites => this.GetSubNode("Audio").ExistsText("Favorites");
        public bool HasRadio => this.GetSubNode("Audio").ExistsText("Radio");
        public bool HasPlaylists => this.GetSubNode("Audio").ExistsText("Playlists");
        public bool HasSources => this.GetSubNode("Audio").ExistsText("Sources");

        /// <summary>
        /// The stored JSON is read back with JavaScriptSerializer, which maps keys onto the
        /// AudioJson classes by property name. Any failure, including missing or malformed text,
        /// yields null, and the message is discarded.
        /// </summary>
        public Audio Favorites
        {
            get
            {
                JavaScriptSerializer javaScriptSerializer = new JavaScriptSerializer();
                Audio favorites = (Audio)null;
                try
                {
                    string input = this.GetSubNode("Audio").ReadText("Favorites", "");
                    favorites = javaScriptSerializer.Deserialize<Audio>(input);
                }
                catch (Exception ex)
                {
                    string str = "[err] " + ex.Message;
                }
                return favorites;
            }
        }

        public Audio Radio
        {
            get
            {
                JavaScriptSerializer javaScriptSerializer = new JavaScriptSerializer();
                // Only the radio list raises the serializer's length limit to 9,000,000
                // characters; the other three lists keep the serializer's default limit and come
                // back as null when they exceed it.
                javaScriptSerializer.MaxJsonLength = 9000000;
                Audio radio = (Audio)null;
                try
                {
                    string input = this.GetSubNode("Audio").ReadText("Radio", "");
                    radio = javaScriptSerializer.Deserialize<Audio>(input);
                }
                catch (Exception ex)
                {
                    string str = "[err] " + ex.Message;
                }
                return radio;
            }
        }

        public Audio Playlists
        {
            get
            {
                JavaScriptSerializer javaScriptSerializer = new JavaScriptSerializer();
                Audio playlists = (Audio)null;
                try
                {
                    string input = this.GetSubNode("Audio").ReadText("Playlists", "");
                    playlists = javaScriptSerializer.Deserialize<Audio>(input);
                }
                catch (Exception ex)
                {
                    string str = "[err] " + ex.Message;
                }
                return playlists;
            }
        }

        public Audio Sources
        {
            get
            {
                JavaScriptSerializer javaScriptSerializer = new JavaScriptSerializer();
                Audio sources = (Audio)null;
                try
                {
                    string input = this.GetSubNode("Audio").ReadText("Sources", "");
                    sources = javaScriptSerializer.Deserialize<Audio>(input);
                }
                catch (Exception ex)
                {
                    string str = "[err] " + ex.Message;
                }
                return sources;
            }
        }

        /// <summary>
        /// Returns the Content/Channel with the entryName from the RadioChannels_{MusicId} node
        /// </summary>
        /// <param name="entryName">The Pascal-Case EntryName name to search for</param>
        /// <returns>Id and Title returned as Content, or null if not found</returns>
        public Content GetRadioChannelsContent(string entryName)
        {
            // Looks under <root>\Controls\MediaServices\RadioChannels_<MusicId>, the node
            // WriteIntoNewFormat fills for radio lists with entries named after their titles. Each
            // missing step returns null.
            HBNode controlsMediaServices = new HBNode(Path.Combine(this.HouseBaseRootOrBestGuess,
                                                                    "Controls\\MediaServices"));

            if (!controlsMediaServices.Exists())
                return null;

            HBNode sonosSource = controlsMediaServices.GetSubNode("RadioChannels_" + this.MusicId);

            if (!sonosSource.Exists())
                return null;

            // Unlike most comparisons in this class, this match is case-sensitive.
            HBNode sonosRadioEntry = sonosSource.SubNodes
                                    .FirstOrDefault(o => o.EntryName.Equals(entryName));

            if (sonosRadioEntry == null)
                return null;

            Content sonosRadioContent = new Content
            {
                id = sonosRadioEntry.ReadText("Id", string.Empty),
                Title = sonosRadioEntry.ReadText("Description", string.Empty)
            };

            // An entry without an Id also counts as not found.
            if (string.IsNullOrEmpty(sonosRadioContent.id))
                return null;

            return sonosRadioContent;
        }

        /// <summary>
        /// Mirrors one audio list into
        /// &lt;root&gt;\Controls\MediaServices\&lt;type&gt;_&lt;MusicId&gt;, one sub node per
        /// entry. Without a MusicId nothing is written. The only callers are the Set methods,
        /// reached only after CheckAndSet has confirmed the JSON parses with at least one entry, so
        /// audio is not null here.
        /// </summary>
        private void WriteIntoNewFormat(string type, string audioJson)
        {
            Audio audio = this.ParseAudio(audioJson);
            string musicId = this.MusicId;

            if (string.IsNullOrWhiteSpace(musicId))
                return;

            HBNode controlsMediaServices = new HBNode(Path.Combine(this.HouseBaseRootOrBestGuess,
                                                                    "Controls\\MediaServices"));

            if (!controlsMediaServices.Exists())
                controlsMediaServices.MakePath();

            HBNode sonosSource = controlsMediaServices.GetSubNode(type + "_" + musicId);

            if (!sonosSource.Exists())
                sonosSource.MakePath();

            List<HBNode> SonosSourceEntries = sonosSource.SubNodes;

            // Favorites are keyed by their id; every other list is keyed by Title. Both keys go
            // through MakeCompatibleFilename before they are compared with node names.
            if (type.Equals("Favorites", StringComparison.CurrentCultureIgnoreCase))
            {
                //delete entries
                if (SonosSourceEntries.Any())
                {
                    // Deletes every stored entry whose name matches no id in the new list.
                    foreach (HBNode sourceEntry in SonosSourceEntries.Where(o => !audio.Content
                            .Any(audioContent => HBNode.MakeCompatibleFilename(audioContent.id).Equals(o.EntryName, StringComparison.CurrentCultureIgnoreCase))))
                    {
                        sourceEntry.Delete();
                    }
                }

                //add new ones
                foreach (Content content in audio.Content)
                {
                    // Only missing entries are created; existing ones keep their old Description,
                    // SubTitle and Id. Example: stored A and B, new list B and C; A is deleted, C
                    // is created, and B is left as it was.
                    if (sonosSource.HasSubNode(HBNode.MakeCompatibleFilename(content.id)) == false)
                    {
                        HBNode sonosSourceEntry = sonosSource.CreateSubNode(content.id);
                        sonosSourceEntry.WriteText("Description", content.Title);
                        sonosSourceEntry.WriteText("SubTitle", content.Subtitle);
                        sonosSourceEntry.WriteText("Id", content.id);
                    }
                }
            }
            else
            {
                //delete entries
                if (SonosSourceEntries.Any())
                {
                    // Same sync as above, keyed by Title: a stored entry whose name matches no
                    // title in the new list is deleted.
                    foreach (HBNode sourceEntry in SonosSourceEntries.Where(o => !audio.Content
                            .Any(audioContent => HBNode.MakeCompatibleFilename(audioContent.Title).Equals(o.EntryName, StringComparison.CurrentCultureIgnoreCase))))
                    {
                        sourceEntry.Delete();
                    }
                }

                //add new ones
                foreach (Content content in audio.Content)
                {
                    if (sonosSource.HasSubNode(HBNode.MakeCompatibleFilename(content.Title)) == false)
                    {
                        HBNode sonosSourceEntry = sonosSource.CreateSubNode(content.Title);
                        sonosSourceEntry.WriteText("Description", content.Title);
                        sonosSourceEntry.WriteText("SubTitle", content.Subtitle);
                        sonosSourceEntry.WriteText("Id", content.id);
                    }
                }
            }
        }

        /// <param name="json">The JSON to check</param>
        private void SetFavorites(string json)
        {
            string hash = Encryption.Sha256(json);

            if (this.ActFavoritesHash.Equals(hash))
                return;

            this.GetSubNode("Audio").WriteText("Favorites", json);

            WriteIntoNewFormat("Favorites", json);

            this.ActFavoritesHash = hash;
        }

        /// <param name="json">The JSON to check</param>
        private void SetPlaylists(string json)
        {
            // Same order as SetFavorites: compare the hash, write the raw JSON, mirror the
            // entries, then store the hash.
            string hash = Encryption.Sha256(json);

            if (this.ActRadioPlaylistsHash.Equals(hash))
                return;

            this.GetSubNode("Audio").WriteText("Playlists", json);

            WriteIntoNewFormat("Playlists", json);

            this.ActRadioPlaylistsHash = hash;
        }

        /// <param name="json">The JSON to check</param>
        private void SetRadio(string json)
        {
            // The raw JSON is stored under "Radio", but the mirror node uses the type
            // "RadioChannels", which is the name GetRadioChannelsContent reads.
            string hash = Encryption.Sha256(json);

            if (this.ActPlaylistsHash.Equals(hash))
                return;

            this.GetSubNode("Audio").WriteText("Radio", json);

            WriteIntoNewFormat("RadioChannels", json);

            this.ActPlaylistsHash = hash;
        }

        /// <param name="json">The JSON to check</param>
        private void SetSources(string json)
        {
            string hash = Encryption.Sha256(json);

            if (this.ActSourcesHash.Equals(hash))
                return;

            this.GetSubNode("Audio").WriteText("Sources", json);

            WriteIntoNewFormat("Sources", json);

            this.ActSourcesHash = hash;
        }

        /// <summary>
        /// Uses Newtonsoft.Json here, while the list getters use JavaScriptSerializer. Any
        /// exception, including one for null input, is caught and returns null.
        /// </summary>
        public Audio ParseAudio(string jsonInput)
        {
            Audio audio = null;

            try
            {
                audio = JsonConvert.DeserializeObject<Audio>(jsonInput);
            }
            catch (Exception ex)
            {
                string str = "[err] " + ex.Message;
            }

            return audio;
        }

        /// <summary>
        /// Will check if the set are not empty and the the SetFavorites method.
        /// </summary>
        /// <param name="jsonInput">The JSON to check</param>
        public void CheckAndSetFavorites(string jsonInput)
        {
            Audio audio = this.ParseAudio(jsonInput);
            if (audio != null && audio.Content != null && audio.Content.Any<Content>())
            {
                this.SetFavorites(jsonInput);
            }
        }

        /// <summary>
        /// Will check if the set are not empty and the the SetPlaylists method.
        /// </summary>
        /// <param name="jsonInput">The JSON to check</param>
        public void CheckAndSetPlaylists(string jsonInput)
        {
            Audio audio = this.ParseAudio(jsonInput);
            if (audio != null && audio.Content != null && audio.Content.Any<Content>())
            {
                this.SetPlaylists(jsonInput);
            }
        }

        /// <summary>
        /// Will check if the set are not empty and the the SetRadio method.
        /// </summary>
        /// <param name="jsonInput">The JSON to check</param>
        public void CheckAndSetRadioLists(string jsonInput)
        {
            Audio audio = this.ParseAudio(jsonInput);
            if (audio != null && audio.Content != null && audio.Content.Any<Content>())
            {
                this.SetRadio(jsonInput);
            }
        }

        /// <summary>
        /// Will check if the set are not empty and the the SetSources method.
        /// </summary>
        /// <param name="jsonInput">The JSON to check</param>
        public void CheckAndSetSources(string jsonInput)
        {
            Audio audio = this.ParseAudio(jsonInput);
            if (audio != null && audio.Content != null && audio.Content.Any<Content>())
            {
                this.SetSources(jsonInput);
            }
        }

        /// <summary>
        /// Returns null on any deserialization error; the message is discarded.
        /// </summary>
        public Playing ParsePlaying(string jsonInput)
        {
            JavaScriptSerializer javaScriptSerializer = new JavaScriptSerializer();
            Playing playing = (Playing)null;
            try
            {
                playing = javaScriptSerializer.Deserialize<Playing>(jsonInput);
            }
            catch (Exception ex)
            {
                string str = "[err] " + ex.Message;
            }
            return playing;
        }

        /// <summary>
        /// The hash attributes read as empty when missing.
        /// </summary>
        private string ActPlayingImageHash
        {
            get => this.ReadText("ActPlayingImageHash", "");
            set => this.WriteText("ActPlayingImageHash", value);
        }

        private string ActFavoritesHash
        {
            get => this.ReadText("ActFavoritesHash", "");
            set => this.WriteText("ActFavoritesHash", value);
        }

        private string ActRadioPlaylistsHash
        {
            get => this.ReadText("ActRadioPlaylistsHash", "");
            set => this.WriteText("ActRadioPlaylistsHash", value);
        }

        private string ActPlaylistsHash
        {
            get => this.ReadText("ActPlaylistsHash", "");
            set => this.WriteText("ActPlaylistsHash", value);
        }

        private string ActSourcesHash
        {
            get => this.ReadText("ActSourcesHash", "");
            set => this.WriteText("ActSourcesHash", value);
        }

        /// <summary>
        /// Fields missing from the JSON arrive as null. With both image fields null, SetNowPlaying
        /// clears the current artwork.
        /// </summary>
        public void SetNowPlayingFromJson(string jsonInput)
        {
            Playing playing = this.ParsePlaying(jsonInput);
            this.SetNowPlaying(playing.Title, playing.Subtitle, playing.Image, playing.image_uri);
        }

        /// <summary>
        /// Decodes the base64 text, hashes the bytes, and returns early when the hash matches the
        /// stored one. The hash is updated before the file is written. FileMode.Create replaces any
        /// existing content, and FileChangedManually is called on the same path after the flush.
        /// </summary>
        public void SaveImageFromString(string image)
        {
            byte[] numArray = Convert.FromBase64String(image);
            string hash = Encryption.Sha256(numArray);

            string actPlayingImageHash = this.ActPlayingImageHash;
            if (!string.IsNullOrEmpty(actPlayingImageHash)
                && actPlayingImageHash.Equals(hash))
                return;

            this.ActPlayingImageHash = hash;

            using (FileStream fileStream = new FileStream(this.ActPlayingImagePath, FileMode.Create))
            {
                fileStream.Write(numArray, 0, numArray.Length);
                fileStream.Flush();
                IOAccess.FileChangedManually(this.ActPlayingImagePath);
            }
        }

        /// <summary>
        /// Truncates the artwork file to zero bytes instead of deleting it, and clears the hash so
        /// the next image is always written.
        /// </summary>
        public void ClearActPlayingImage()
        {
            this.ActPlayingImageHash = string.Empty;
            string actPlayingImagePath = this.ActPlayingImagePath;
            File.CreateText(actPlayingImagePath).Close();
            IOAccess.FileChangedManually(actPlayingImagePath);
        }

        /// <summary>
        /// Downloads the image, returns early if its byte hash matches the stored one, and
        /// re-encodes it with System.Drawing as JPEG or PNG according to the file extension. Any
        /// exception, from the download or the decode, is swallowed and leaves the existing file as
        /// it was.
        /// </summary>
        public void SaveImageFromFromUrl(string url)
        {
            try
            {
                using (WebClient webClient = new WebClient())
                {
                    byte[] buffer = webClient.DownloadData(url);
                    string hash = Encryption.Sha256(buffer);

                    if (!string.IsNullOrEmpty(this.ActPlayingImageHash)
                            && this.ActPlayingImageHash.Equals(hash))
                        return;

                    this.ActPlayingImageHash = hash;

                    using (Image image = Image.FromStream(new MemoryStream(buffer)))
                    {
                        image.Save(this.ActPlayingImagePath, (this.ActPlayingImagePath
                            .EndsWith(".jpg", StringComparison.CurrentCultureIgnoreCase) ?
                            ImageFormat.Jpeg : ImageFormat.Png));
                        IOAccess.FileChangedManually(this.ActPlayingImagePath);
                    }
                }
            }
            catch (Exception ex)
            {
                string message = ex.Message;
            }
        }

        /// <summary>
        /// Returns the image as base64 encoded string, and as a second Base64 hash string.
        /// Also takes an image URL or file path as parameter.
        /// </summary>
        /// <param name="image">base64 encoded image, or image Url, or file path</param>
        /// <returns>KeyValypu(Base64, Base64Hash</returns>
        public KeyValuePair<string, string> GetImageBase64(string image)
        {
            // A null, empty or whitespace argument returns an empty pair, which SetNowPlaying
            // treats as "delete the artwork".
            if (string.IsNullOrWhiteSpace(image))
                return new KeyValuePair<string, string>();

            string actPlayingImageHash = this.ActPlayingImageHash;

            // For a URI the string is replaced by the downloaded image re-encoded in its own raw
            // format as base64. If the download or decode fails, an empty pair is returned, as
            // for a blank image.
            if (TypeChecker.IsUri(image))
            {
                try
                {
                    using (WebClient webClient = new WebClient())
                    {
                        byte[] buffer = webClient.DownloadData(image);
                        image = new ASCIIEncoding().GetString(buffer);
                        using (Image source = Image.FromStream(new MemoryStream(buffer)))
                        {
                            using (MemoryStream memoryStream = new MemoryStream())
                            {
                                source.Save(memoryStream, source.RawFormat);
                                byte[] imageBytes = memoryStream.ToArray();
                                image = Convert.ToBase64String(imageBytes);
                            }
                        }
                    }
                }
                catch (Exception ex)
                {
                    string message = ex.Message;
                    return new KeyValuePair<string, string>();
                }
            }

            // Strings that are not a URI are hashed exactly as given, on the assumption that they
            // already hold base64 image data.
            string hash = Encryption.Sha256(image);

            // "KEEP" replaces the data when its hash equals the stored image hash, so the caller
            // can skip saving. The hash is returned in both cases.
            string imageKey = actPlayingImageHash != hash ? image : "KEEP";
            return new KeyValuePair<string, string>(imageKey, hash);
        }

        /// <summary>
        /// Inserts a space before each uppercase letter that does not already follow a space; the
        /// first character is copied unchanged. Example: "LivingRoomTV" becomes "Living Room T V".
        /// Blank input returns "".
        /// </summary>
        public static string AddSpacesToSentence(string text)
        {
            if (string.IsNullOrWhiteSpace(text))
                return "";
            StringBuilder stringBuilder = new StringBuilder(text.Length * 2);
            stringBuilder.Append(text[0]);
            for (int index = 1; index < text.Length; ++index)
            {
                if (char.IsUpper(text[index]) && text[index - 1] != ' ')
                    stringBuilder.Append(' ');
                stringBuilder.Append(text[index]);
            }

            return stringBuilder.ToString();
        }

        public string SoundsUrl
        {
            get => this.ReadText("SoundsUrl", string.Empty);
            set => this.WriteText("SoundsUrl", value);
        }

        #region class: AudioList

        /// <summary>
        /// Data shapes for the audio-list and now-playing JSON. The lower-case names id and
        /// image_uri match the JSON keys by property name.
        /// </summary>
        public class AudioJson
        {
            public class Content
            {
                public string id { get; set; }

                public string Title { get; set; }

                public string Subtitle { get; set; }

                public string Info { get; set; }

                public string Image { get; set; }

                public string image_uri { get; set; }
            }
            public class Audio
            {
                public string Name { get; set; }

                public string Type { get; set; }

                public List<Content> Content { get; set; }
            }
            public class Playing
            {
                public string Title { get; set; }
                public string Subtitle { get; set; }
                public string Image { get; set; }
                public string image_uri { get; set; }
            }
        }

        #endregion

        #region class: MemoryMediaTube

        /// <summary>
        /// An in-memory snapshot of one tube's playback settings, with one read-and-clear flag per
        /// setting that Update raises whenever the stored value differs from the snapshot. The
        /// constructor runs Update straight away, so any stored value that differs from the field
        /// default raises its flag. Example: a stored volume of 100 raises the volume flag at
        /// construction, while a stored 0 does not.
        /// </summary>
        public class MemoryMediaTube
        {
            private bool _hasMuteChanged;
            private bool _hasRepeatChanged;
            private bool _hasShuffleChanged;
            private bool _hasVolumeChanged;

            public MemoryMediaTube(HBMediaTube tube, int maximumVolume = 255)
            {
                this.Tube = tube;
                this.EntryName = this.Tube.EntryName;
                this.MaximumVolume = maximumVolume;
                this.Update();
            }

            public string EntryName { get; set; }

            public HBMediaTube Tube { get; set; }

            public string PlayCommand { get; set; }

            /// <summary>
            /// True only when the node exists and is not disabled.
            /// </summary>
            public bool ExistsAndEnabled => this.Tube.Exists() && !this.Tube.Disabled;

            /// <summary>
            /// Converted Value of the MediaTube from HouseBase, so
            /// all devices can receive the same value - regardless of the maximum number.
            /// The REAL value that has to be set is calculated based on the maximum volume of the
            /// device
            /// </summary>
            public int Volume { get; set; }

            public bool Shuffle { get; set; }

            public bool Repeat { get; set; }

            public bool Mute { get; set; }

            public int MaximumVolume { get; set; }

            /// <summary>
            /// Read-and-clear: the first call after a change returns true and resets the flag, and
            /// later calls return false until Update sees another change.
            /// </summary>
            public bool HasParameterChanged(Parameters parameter)
            {
                switch (parameter)
                {
                    case Parameters.Volume:
                        if (this._hasVolumeChanged)
                        {
                            this._hasVolumeChanged = false;
                            return true;
                        }
                        break;
                    case Parameters.Mute:
                        if (this._hasMuteChanged)
                        {
                            this._hasMuteChanged = false;
                            return true;
                        }
                        break;
                    case Parameters.Shuffle:
                        if (this._hasShuffleChanged)
                        {
                            this._hasShuffleChanged = false;
                            return true;
                        }
                        break;
                    case Parameters.Repeat:
                        if (this._hasRepeatChanged)
                        {
                            this._hasRepeatChanged = false;
                            return true;
                        }
                        break;
                }

                return false;
            }

            /// <summary>
            /// Checks if the files had been changed, and updates if changed.
            /// </summary>
            public void UpdateMemory()
            {
                // The || stops at the first file that reports a change. Update then calls
                // HasFileChanged again on all five files.
                if (this.Tube.HasFileChanged("ParVolume", ".txt") ||
                    this.Tube.HasFileChanged("PlayRandom", ".txt") ||
                    this.Tube.HasFileChanged("PlayLoop", ".txt") ||
                    this.Tube.HasFileChanged("ParMute", ".txt") ||
                    this.Tube.HasFileChanged("PlayCommand", ".txt"))
                {
                    this.Update();
                }

                // Volume has a public setter, so setting it to -1 forces a reload on the next call
                // even when no file has changed.
                if (this.Volume == -1)
                {
                    this.Update();
                }
            }

            private void Update()
            {
                // The results are discarded. These calls make sure all five files are checked on
                // every Update, even when the || in UpdateMemory stopped early.
                this.Tube.HasFileChanged("ParVolume", ".txt");
                this.Tube.HasFileChanged("PlayRandom", ".txt");
                this.Tube.HasFileChanged("PlayLoop", ".txt");
                this.Tube.HasFileChanged("ParMute", ".txt");
                this.Tube.HasFileChanged("PlayCommand", ".txt");

                int tubeVolume = this.Tube.ParVolume;
                if (this.Volume != tubeVolume)
                {
                    this.Volume = tubeVolume;
                    this._hasVolumeChanged = true;
                }

                bool tubeMuted = this.Tube.IsMuted;
                if (this.Mute != tubeMuted)
                {
                    this.Mute = tubeMuted;
                    this._hasMuteChanged = true;
                }

                bool tubeShuffle = this.Tube.Shuffle;
                if (tubeShuffle != this.Shuffle)
                {
                    this.Shuffle = tubeShuffle;
                    this._hasShuffleChanged = true;
                }

                bool tubeRepeat = this.Tube.Repeat;
                if (tubeRepeat != this.Repeat)
                {
                    this.Repeat = tubeRepeat;
                    this._hasRepeatChanged = true;
                }

                // PlayCommand is copied on every Update and has no change flag.
                this.PlayCommand = this.Tube.PlayCommand;
            }

            /// <summary>
            /// Factor from device scale to store scale. A device maximum of 100 gives 255 / 100 =
            /// 2.55, and a maximum of 255 gives exactly 1.
            /// </summary>
            private float MaxVolumeMultiplier => this.MaximumVolume == (int)byte.MaxValue ? 1f :
                (float)byte.MaxValue / (float)this.MaximumVolume;

            /// <summary>
            /// Example with MaximumVolume 100: device volume 40 × 2.55 rounds to 102, which is
            /// stored. Volume is set before ParVolume is written. When that file change later
            /// triggers Update, Volume already equals the stored value, so no volume flag is raised
            /// for a value that came from the device.
            /// </summary>
            public void VolumeFromExtToHouseBase(int volume)
            {
                this.Volume = (int)Math.Round((double)(volume * this.MaxVolumeMultiplier), 0,
                    MidpointRounding.AwayFromZero);
                this.Tube.ParVolume = this.Volume;
            }

            public int VolumeFromHouseBaseToExt => this.ConvertVolumeDown(this.Volume);

            /// <summary>
            /// The inverse scaling: with MaximumVolume 100, 102 / 2.55 rounds back to 40. Halves
            /// round away from zero.
            /// </summary>
            public int ConvertVolumeDown(int volume) =>
              (int)Math.Round((double)(volume / this.MaxVolumeMultiplier), 0, MidpointRounding.AwayFromZero);

            #region Enumerator: Parameters

            public enum Parameters
            {
                Volume,
                Mute,
                Shuffle,
                Repeat,
            }

            #endregion
        }

        #endregion

        #region Enumerator: AudioType

        public enum AudioType
        {
            Favorites,
            Playlists,
            Radio,
            Sources,
            Books,
        }

        #endregion
    }
}
