/*
 * Locates media content: HBMusic resolves the music folder of the main media store and lists its
 * playlists, and HBRadioChannel lists the radio favourites below
 * Controls/MediaServices/RadioChannels.
 */
using System;
using System.Collections.Generic;
using System.IO;

namespace HouseBaseData.Controls.MediaServices
{
    class HBMusic : HBNode
    {
        static string HBMusicPath = Path.Combine(HouseBaseRoot, "Controls", "MediaServices", "MediaStores");

        public HBMusic() : base(HBMusicPath)
        {
            // Starts at the MediaStores folder only to read the FilePath of _Main, then repoints
            // itself to <FilePath>/Music. GetMusicNode uses the string constructor so this lookup
            // does not recurse.
            UpdateHouseBasePath(GetMusicNode().HouseBasePath);
        }

        public HBMusic GetMusicNode()
        {
            string filePath = GetSubNode("_Main").ReadText("FilePath");
            return new HBMusic(Path.Combine(filePath, "Music"));
        }

        public HBMusic(string houseBasePath) : base(houseBasePath)
        {
        }

        public List<string> GetAudioPlayLists()
        {
            List<string> playlist = GetSubNode("Playlists").FindAttributes("*.m3u", true);
            // additional check
            playlist.RemoveAll(new Predicate<string>(o => o.Equals("adhoc", StringComparison.CurrentCultureIgnoreCase)));
            return playlist;
        }
    }

    class HBRadioChannel : HBNode
    {
        static string HBRadioPath = Path.Combine(HouseBaseRoot, "Controls", "MediaServices", "RadioChannels");

        public HBRadioChannel() : base(HBRadioPath)
        {
        }

        public List<string> GetRadioFavorites()
        {
            return GetSubNode("_Favorites").FindAttributes("*.txt", true);
        }
    }
}
