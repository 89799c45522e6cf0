using System;
using System.Collections;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using InterfacesAndClasses;

/// <summary>
/// What a search asks for: the first part of its text form names it; Filter narrows a listing
/// (e.g. the artists of one year).
/// </summary>
public enum SearchByEnum
{
    Pattern,
    Text,
    Title,
    AllTitles,
    Random,
    History,
    MusicArtist,
    MusicAlbum,
    MusicPlaylist,
    Year,
    Genre,
    Subgenre,
    Country,
    RadioName,
    RadioFavorites,
    NextPrevious
}

/// <summary>
/// A search in the media library, carried between the pages as text:
/// "searchby|letter|keyword", followed by "|" and the filter's own three parts when there is one.
/// </summary>
public partial class SearchPattern
{
    private readonly string _letter;

    public SearchPattern(string pattern)
    {
        string[] parts = (pattern ?? string.Empty).Split('|');
        SearchByEnum searchBy;
        if (Enum.TryParse(parts[0], true, out searchBy) || Aliases.TryGetValue(parts[0], out searchBy))
            SearchBy = searchBy;
        _letter = parts.Length > 1 ? parts[1] : string.Empty;
        SearchKeyword = parts.Length > 2 ? parts[2] : string.Empty;
        if (parts.Length > 3)
            Filter = new SearchPattern(string.Join("|", parts, 3, parts.Length - 3));
    }

    public SearchPattern(SearchByEnum searchBy, string letter, string keyword)
    {
        SearchBy = searchBy;
        _letter = letter ?? string.Empty;
        SearchKeyword = keyword ?? string.Empty;
    }

    public SearchByEnum SearchBy { get; private set; }

    public string SearchKeyword { get; set; }

    public SearchPattern Filter { get; set; }

    /// <summary>
    /// The entry's value this kind of search looks for (its album for an album search).
    /// </summary>
    public string GetKeyword(MusicEntry musicEntry)
    {
        switch (SearchBy)
        {
            case SearchByEnum.MusicAlbum:
                return musicEntry.Album;
            case SearchByEnum.MusicArtist:
                return musicEntry.Artist;
            case SearchByEnum.Year:
                return musicEntry.Year;
            case SearchByEnum.Genre:
                return musicEntry.Genre;
            default:
                return musicEntry.Title;
        }
    }

    /// <summary>
    /// Whether a title answers this search and its filter.
    /// </summary>
    public bool Matches(MusicEntry musicEntry)
    {
        bool matches = string.IsNullOrEmpty(SearchKeyword) ||
            (SearchBy == SearchByEnum.MusicAlbum || SearchBy == SearchByEnum.MusicArtist || SearchBy == SearchByEnum.Year || SearchBy == SearchByEnum.Genre
                ? string.Equals(GetKeyword(musicEntry), SearchKeyword, StringComparison.OrdinalIgnoreCase)
                : GetKeyword(musicEntry).IndexOf(SearchKeyword, StringComparison.OrdinalIgnoreCase) >= 0);
        return matches && (Filter == null || Filter.Matches(musicEntry));
    }

    public override string ToString()
    {
        return SearchBy.ToString().ToLowerInvariant() + "|" + _letter + "|" + SearchKeyword + (Filter != null ? "|" + Filter : string.Empty);
    }
}

/// <summary>
/// A title of the music library: a file below the main media store's Music\Files folder, named by
/// its folders: Files\artist\album\title.mp3.
/// </summary>
public class MusicEntry
{
    public MusicEntry(string filesPath, string filename)
    {
        Filename = filename;
        Title = Path.GetFileNameWithoutExtension(filename);
        string[] folders = filename.Substring(filesPath.Length).Split(new[] { '\\', '/' }, StringSplitOptions.RemoveEmptyEntries);
        Artist = folders.Length > 1 ? folders[0] : string.Empty;
        Album = folders.Length > 2 ? folders[1] : string.Empty;
        Year = string.Empty;
        Genre = string.Empty;
    }

    public string Filename { get; private set; }

    public string Title { get; private set; }

    public string Artist { get; private set; }

    public string Album { get; private set; }

    public string Year { get; private set; }

    public string Genre { get; private set; }
}

/// <summary>
/// A radio station: the node Controls\MediaServices\RadioChannels\&lt;id&gt;, its name in Description.
/// A station brought in by an import keeps the imported values in its subnode Import.
/// </summary>
public class RadioEntry
{
    private readonly HouseBaseAccess _node;

    public RadioEntry(string path)
    {
        _node = new HouseBaseAccess(path);
    }

    public HouseBaseAccess Node
    {
        get { return _node; }
    }

    public string Id
    {
        get { return _node.EntryName; }
    }

    public string Title
    {
        get { return _node.ReadText("Description", Id); }
    }

    public string Genre
    {
        get { return _node.ReadText("Genre", string.Empty); }
    }

    public string Subgenre
    {
        get { return _node.ReadText("Subgenre", string.Empty); }
    }

    public string Country
    {
        get { return _node.ReadText("Country", string.Empty); }
    }

    public string StreamUrl
    {
        get { return _node.ReadText("StreamUrl", string.Empty); }
    }

    /// <summary>
    /// A station can be played once it has a stream address.
    /// </summary>
    public bool IsLoaded
    {
        get { return !string.IsNullOrEmpty(StreamUrl); }
    }

    /// <summary>
    /// The station as imported, or null for a station not brought in by an import.
    /// </summary>
    public RadioEntry ImportEntry
    {
        get
        {
            string import = Path.Combine(_node.HauseBasePath, "Import");
            return Directory.Exists(import) ? new RadioEntry(import) : null;
        }
    }
}

/// <summary>
/// One tile of a search result.
/// </summary>
public partial class SearchEntry
{
    public string Title { get; set; }

    public string Subtitle1 { get; set; }

    public string Subtitle2 { get; set; }

    public SearchPattern SearchPattern { get; set; }

    public SearchByEnum SearchBy
    {
        get { return SearchPattern.SearchBy; }
    }

    public string SymbolPath { get; set; }

    public string SymbolText { get; set; }

    public string CoverAlbum { get; set; }

    public string CoverArtist { get; set; }

    public bool IsLetter { get; set; }

    public int Count { get; set; }

    public bool ThisPatternWillReturnNoValues
    {
        get { return Count == 0; }
    }

    public bool IsMusicAlbum
    {
        get { return SearchBy == SearchByEnum.MusicAlbum && !string.IsNullOrEmpty(SearchPattern.SearchKeyword); }
    }

    public bool IsMusicArtist
    {
        get { return SearchBy == SearchByEnum.MusicArtist && !string.IsNullOrEmpty(SearchPattern.SearchKeyword); }
    }
}

/// <summary>
/// The titles of one album.
/// </summary>
public class AlbumEntry
{
    private readonly List<MusicEntry> _songs;

    public AlbumEntry(List<MusicEntry> songs)
    {
        _songs = songs;
    }

    public List<string> Artists
    {
        get { return _songs.Select(o => o.Artist).Distinct().ToList(); }
    }

    public int NumberOfSongs
    {
        get { return _songs.Count; }
    }

    public int GetNumberOfSongsByPattern(SearchPattern searchPattern)
    {
        return _songs.Count(searchPattern.Matches);
    }
}

/// <summary>
/// The titles of one artist.
/// </summary>
public class ArtistEntry
{
    private readonly List<MusicEntry> _songs;

    public ArtistEntry(List<MusicEntry> songs)
    {
        _songs = songs;
    }

    public int GetNumberOfAlbumsByPattern(SearchPattern searchPattern)
    {
        return _songs.Where(searchPattern.Matches).Select(o => o.Album).Distinct().Count();
    }

    public int GetNumberOfSongsByPattern(SearchPattern searchPattern)
    {
        return _songs.Count(searchPattern.Matches);
    }
}

/// <summary>
/// The media library (Application["MediaStoreList"]) over the data root's media services:
/// the music of the main media store (Controls\MediaServices\MediaStores\_Main, FilePath): its
/// titles below Music\Files, its playlists Music\Playlists\&lt;name&gt;.m3u, one file a line; the
/// radio stations Controls\MediaServices\RadioChannels\&lt;id&gt; and their favourites lists
/// RadioChannels\_Favorites\&lt;name&gt;.txt, one station id a line.
/// </summary>
public partial class MediaAccess
{
    private static string MediaServicesPath
    {
        get { return Path.Combine(GlobalParameters.HousBaseRoot, "Controls", "MediaServices"); }
    }

    private static string MusicPath
    {
        get
        {
            string store = new HouseBaseAccess(Path.Combine(MediaServicesPath, "MediaStores", "_Main")).ReadText("FilePath", string.Empty);
            return Path.Combine(store, "Music");
        }
    }

    private static string PlaylistsPath
    {
        get { return Path.Combine(MusicPath, "Playlists"); }
    }

    private static string RadioChannelsPath
    {
        get { return Path.Combine(MediaServicesPath, "RadioChannels"); }
    }

    private static string RadioFavoritesPath
    {
        get { return Path.Combine(RadioChannelsPath, "_Favorites"); }
    }

    #region Music

    private static List<MusicEntry> GetMusicEntries()
    {
        string files = Path.Combine(MusicPath, "Files");
        if (!Directory.Exists(files))
            return new List<MusicEntry>();
        return Directory.GetFiles(files, "*", SearchOption.AllDirectories).OrderBy(o => o).Select(o => new MusicEntry(files, o)).ToList();
    }

    public MusicEntry GetMusicEntryByFilename(string filename)
    {
        return GetMusicEntries().FirstOrDefault(o => o.Filename == filename);
    }

    public SearchEntry GetSingleSearchEntry(SearchPattern searchPattern)
    {
        return new SearchEntry
        {
            Title = searchPattern.SearchKeyword,
            SearchPattern = searchPattern,
            Count = GetMusicEntries().Count(searchPattern.Matches)
        };
    }

    public AlbumEntry GetAlbum(SearchPattern searchPattern)
    {
        List<MusicEntry> songs = GetMusicEntries().Where(o => o.Album == searchPattern.SearchKeyword).ToList();
        return songs.Count > 0 ? new AlbumEntry(songs) : null;
    }

    public ArtistEntry GetArtist(SearchPattern searchPattern)
    {
        List<MusicEntry> songs = GetMusicEntries().Where(o => o.Artist == searchPattern.SearchKeyword).ToList();
        return songs.Count > 0 ? new ArtistEntry(songs) : null;
    }

    public int GetNumberOfMusicArtists(SearchPattern searchPattern)
    {
        return GetMusicEntries().Where(searchPattern.Matches).Select(o => o.Artist).Distinct().Count();
    }

    public int GetNumberOfMusicAlbums(SearchPattern searchPattern)
    {
        return GetMusicEntries().Where(searchPattern.Matches).Select(o => o.Album).Distinct().Count();
    }

    /// <summary>
    /// The library keeps no album covers: empty, and the tile shows its own picture.
    /// </summary>
    public string GetAlbumCoverFullPath(string artist, string album)
    {
        return string.Empty;
    }

    public string GetAlbumCoverFullPath(MusicEntry musicEntry)
    {
        return GetAlbumCoverFullPath(musicEntry.Artist, musicEntry.Album);
    }

    public static IList GetMusicPlaylistsList()
    {
        ArrayList playlists = new ArrayList();
        if (Directory.Exists(PlaylistsPath))
            playlists.AddRange(Directory.GetFiles(PlaylistsPath, "*.m3u").Select(Path.GetFileNameWithoutExtension).OrderBy(o => o).ToArray());
        return playlists;
    }

    public bool IsPlaylistExisting(string playlistName)
    {
        return File.Exists(Path.Combine(PlaylistsPath, playlistName + ".m3u"));
    }

    public string CreateNewPlaylist(string playlistName)
    {
        Directory.CreateDirectory(PlaylistsPath);
        File.WriteAllText(Path.Combine(PlaylistsPath, playlistName + ".m3u"), string.Empty);
        return playlistName;
    }

    public void AddMusicEntryToPlaylist(MusicEntry musicEntry, string playlistName)
    {
        AddLines(Path.Combine(PlaylistsPath, playlistName + ".m3u"), new[] { musicEntry.Filename });
    }

    public void AddMusicEntriesToPlaylist(SearchPattern searchPattern, string playlistName)
    {
        AddLines(Path.Combine(PlaylistsPath, playlistName + ".m3u"), GetMusicEntries().Where(searchPattern.Matches).Select(o => o.Filename));
    }

    public void RemoveMusicEntryFromPlaylist(MusicEntry musicEntry, string playlistName)
    {
        RemoveLine(Path.Combine(PlaylistsPath, playlistName + ".m3u"), musicEntry.Filename);
    }

    #endregion

    #region Radio

    public RadioEntry GetRadioEntryById(string id)
    {
        string path = Path.Combine(RadioChannelsPath, id);
        return id != "_Favorites" && Directory.Exists(path) ? new RadioEntry(path) : null;
    }

    /// <summary>
    /// The library keeps no station logos: empty, and the tile shows its own picture.
    /// </summary>
    public string GetRadioCoverFullPath(RadioEntry radioEntry)
    {
        return string.Empty;
    }

    public IList GetRadioFavoritesLists()
    {
        ArrayList lists = new ArrayList();
        if (Directory.Exists(RadioFavoritesPath))
            lists.AddRange(Directory.GetFiles(RadioFavoritesPath, "*.txt").Select(Path.GetFileNameWithoutExtension).OrderBy(o => o).ToArray());
        return lists;
    }

    public bool IsRadioFavoriteListExisting(string listName)
    {
        return File.Exists(Path.Combine(RadioFavoritesPath, listName + ".txt"));
    }

    public string CreateNewRadioFavorite(string listName)
    {
        Directory.CreateDirectory(RadioFavoritesPath);
        File.WriteAllText(Path.Combine(RadioFavoritesPath, listName + ".txt"), string.Empty);
        return listName;
    }

    public void AddRadioEntryToList(RadioEntry radioEntry, string listName)
    {
        AddLines(Path.Combine(RadioFavoritesPath, listName + ".txt"), new[] { radioEntry.Id });
    }

    public void RemoveRadioEntryFromList(RadioEntry radioEntry, string listName)
    {
        RemoveLine(Path.Combine(RadioFavoritesPath, listName + ".txt"), radioEntry.Id);
    }

    public void ChangeRadioStreamURL(RadioEntry radioEntry, string streamUrl)
    {
        radioEntry.Node.WriteText("StreamUrl", streamUrl);
    }

    /// <summary>
    /// Takes the imported values back (name, genres, country, stream address).
    /// </summary>
    public void ReImportRadioEntry(RadioEntry radioEntry)
    {
        RadioEntry import = radioEntry.ImportEntry;
        foreach (string name in new[] { "Description", "Genre", "Subgenre", "Country", "StreamUrl" })
            radioEntry.Node.WriteText(name, import.Node.ReadText(name, string.Empty));
    }

    /// <summary>
    /// Resets the station: its own values go, the imported ones stay.
    /// </summary>
    public void DeleteRadioEntry(RadioEntry radioEntry)
    {
        foreach (string file in Directory.GetFiles(radioEntry.Node.HauseBasePath, "*.txt"))
            File.Delete(file);
        ReImportRadioEntry(radioEntry);
    }

    #endregion

    private static void AddLines(string listFile, IEnumerable<string> lines)
    {
        List<string> list = File.Exists(listFile) ? File.ReadAllLines(listFile).ToList() : new List<string>();
        list.AddRange(lines.Where(o => !list.Contains(o)).ToList());
        Directory.CreateDirectory(Path.GetDirectoryName(listFile));
        File.WriteAllLines(listFile, list);
    }

    private static void RemoveLine(string listFile, string line)
    {
        if (File.Exists(listFile))
            File.WriteAllLines(listFile, File.ReadAllLines(listFile).Where(o => o != line).ToArray());
    }
}
