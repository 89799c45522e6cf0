using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using HouseBaseData.Actors;
using InterfacesAndClasses;

public partial class SearchPattern
{
    /// <summary>
    /// The names the pages give a listing in the text form, taken for the library's kind of the same meaning.
    /// </summary>
    private static readonly Dictionary<string, SearchByEnum> Aliases = new Dictionary<string, SearchByEnum>(StringComparer.OrdinalIgnoreCase)
    {
        { "radio", SearchByEnum.RadioName },
        { "musicplaylists", SearchByEnum.MusicPlaylist }
    };

    public string ToStringDecoded()
    {
        return ToString();
    }
}

public partial class SearchEntry
{
    /// <summary>
    /// The tile stands above the listing (the list being shown) rather than in it.
    /// </summary>
    public bool IsParent { get; set; }
}

/// <summary>
/// What a listing gives: tiles leading to further listings, music titles and radio stations.
/// </summary>
public class SearchResult
{
    public SearchResult()
    {
        SearchEntries = new List<SearchEntry>();
        MusicEntries = new List<MusicEntry>();
        RadioEntries = new List<RadioEntry>();
    }

    public List<SearchEntry> SearchEntries { get; private set; }

    public List<MusicEntry> MusicEntries { get; private set; }

    public List<RadioEntry> RadioEntries { get; private set; }
}

/// <summary>
/// The listings of the media page and what it plays: a play writes the command to the media tube
/// (HouseBaseAccessMediaTube), whose player takes it from there.
/// </summary>
public partial class MediaAccess
{
    private List<MusicEntry> _musicList;
    private List<RadioEntry> _radioList;

    /// <summary>
    /// The media tube the page plays on.
    /// </summary>
    public HouseBaseAccess HouseBaseAccessMediaTube { get; set; }

    public string RadioStationsPath { get; set; }

    /// <summary>
    /// The most entries one listing gives.
    /// </summary>
    public int PanelMaxEntries { get; set; }

    /// <summary>
    /// Reads the music titles the listings give.
    /// </summary>
    public void InitMusicList()
    {
        _musicList = GetMusicEntries();
    }

    /// <summary>
    /// Reads the radio stations the listings give, by name.
    /// </summary>
    public void InitRadioList()
    {
        _radioList = Directory.Exists(RadioChannelsPath)
            ? Directory.GetDirectories(RadioChannelsPath).Select(Path.GetFileName).Select(GetRadioEntryById).Where(o => o != null).OrderBy(o => o.Title).ToList()
            : new List<RadioEntry>();
    }

    /// <summary>
    /// The times the music files and playlists last changed, to tell when the music list is to be read again.
    /// </summary>
    public string GetModificationDatesOfMusicLists()
    {
        return GetModificationDates(MusicPath);
    }

    public string GetModificationDatesOfRadioLists()
    {
        return GetModificationDates(RadioChannelsPath);
    }

    private static string GetModificationDates(string path)
    {
        if (!Directory.Exists(path))
            return string.Empty;
        return string.Join("|", Directory.GetFileSystemEntries(path, "*", SearchOption.AllDirectories).OrderBy(o => o)
            .Select(o => o + "=" + File.GetLastWriteTimeUtc(o).Ticks));
    }

    public string GetRadioFavoriteFilename(string listName)
    {
        return Path.Combine(RadioFavoritesPath, listName + ".txt");
    }

    /// <summary>
    /// The listing a search asks for: without a keyword, the lists, artists, albums, years or genres to choose
    /// from; else the stations or titles that answer it (the music titles for any other search).
    /// </summary>
    public SearchResult GetEntries(string searchPattern)
    {
        SearchPattern pattern = new SearchPattern(searchPattern);
        SearchResult result = new SearchResult();
        List<MusicEntry> music = _musicList ?? GetMusicEntries();
        if (_radioList == null)
            InitRadioList();
        switch (pattern.SearchBy)
        {
            case SearchByEnum.RadioName:
                result.RadioEntries.AddRange(_radioList.Where(o => o.Title.IndexOf(pattern.SearchKeyword, StringComparison.OrdinalIgnoreCase) >= 0));
                break;
            case SearchByEnum.RadioFavorites:
                if (string.IsNullOrEmpty(pattern.SearchKeyword))
                    AddListEntries(result, pattern.SearchBy, GetRadioFavoritesLists().Cast<string>());
                else if (File.Exists(GetRadioFavoriteFilename(pattern.SearchKeyword)))
                    result.RadioEntries.AddRange(File.ReadAllLines(GetRadioFavoriteFilename(pattern.SearchKeyword)).Select(GetRadioEntryById).Where(o => o != null));
                break;
            case SearchByEnum.MusicPlaylist:
                string playlist = Path.Combine(PlaylistsPath, pattern.SearchKeyword + ".m3u");
                if (string.IsNullOrEmpty(pattern.SearchKeyword))
                    AddListEntries(result, pattern.SearchBy, GetMusicPlaylistsList().Cast<string>());
                else if (File.Exists(playlist))
                    result.MusicEntries.AddRange(File.ReadAllLines(playlist).Select(o => music.FirstOrDefault(m => m.Filename == o)).Where(o => o != null));
                break;
            case SearchByEnum.MusicArtist:
            case SearchByEnum.MusicAlbum:
            case SearchByEnum.Year:
            case SearchByEnum.Genre:
                if (string.IsNullOrEmpty(pattern.SearchKeyword))
                    AddListEntries(result, pattern.SearchBy, music.Where(o => pattern.Filter == null || pattern.Filter.Matches(o)).Select(pattern.GetKeyword).Where(o => o != string.Empty).Distinct().OrderBy(o => o));
                else
                    result.MusicEntries.AddRange(music.Where(pattern.Matches));
                break;
            default:
                result.MusicEntries.AddRange(music.Where(pattern.Matches));
                break;
        }
        int max = PanelMaxEntries > 0 ? PanelMaxEntries : int.MaxValue;
        result.RadioEntries.RemoveRange(Math.Min(max, result.RadioEntries.Count), Math.Max(0, result.RadioEntries.Count - max));
        result.MusicEntries.RemoveRange(Math.Min(max, result.MusicEntries.Count), Math.Max(0, result.MusicEntries.Count - max));
        return result;
    }

    private void AddListEntries(SearchResult result, SearchByEnum searchBy, IEnumerable<string> names)
    {
        foreach (string name in names)
            result.SearchEntries.Add(GetSingleSearchEntry(new SearchPattern(searchBy, string.Empty, name)));
    }

    public void PlayCommand(string command)
    {
        HouseBaseAccessMediaTube.WriteText("PlayCommand", command);
    }

    public void PlaylistPrev()
    {
        PlayCommand("PlaylistPrev");
    }

    public void PlaylistNext()
    {
        PlayCommand("PlaylistNext");
    }

    public void PlayRadioStation(RadioEntry radioEntry)
    {
        HBMediaTube.Get(HouseBaseAccessMediaTube.EntryName).PlayRadio(radioEntry.Id);
    }

    public void PlayPlaylist(string playlistName)
    {
        HBMediaTube.Get(HouseBaseAccessMediaTube.EntryName).PlayPlaylist(playlistName);
    }

    /// <summary>
    /// Plays the list after what is playing now.
    /// </summary>
    public void PlayPlusPlaylist(string playlistName)
    {
        PlayCommand("PlayPlusPlaylist|" + playlistName);
    }

    public void PlayMusicEntry(MusicEntry musicEntry)
    {
        PlayCommand("PlayMusic|" + musicEntry.Filename);
    }

    public void EmptyMusicPlaylist(string playlistName)
    {
        Directory.CreateDirectory(PlaylistsPath);
        File.WriteAllText(Path.Combine(PlaylistsPath, playlistName + ".m3u"), string.Empty);
    }
}
