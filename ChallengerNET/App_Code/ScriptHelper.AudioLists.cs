using System;
using System.IO;
using System.Linq;
using System.Web.UI.WebControls;
using HouseBaseData;

/// <summary>
/// The choice lists the time-switch assistant (064) and the wake-up tab (172) fill their
/// audio drop-downs from, read from the data root.
/// </summary>
public static partial class ScriptHelper
{
    /// <summary>
    /// The radio favourites (Controls/MediaServices/RadioChannels/_Favorites/*.txt), by name.
    /// The favourites are kept once for the house; the player is not asked.
    /// </summary>
    public static ListItem[] GetRadioFavorites(string houseBaseRoot, string device)
    {
        var node = new HBNode(Path.Combine(houseBaseRoot, "Controls", "MediaServices", "RadioChannels", "_Favorites"));
        return node.FindAttributes("*.txt", true).Select(name => new ListItem(name, name)).ToArray();
    }

    /// <summary>
    /// The play lists (*.m3u) in the Playlists folder of the music store the "_Main" media store
    /// names (its FilePath), without "adhoc"; none without a store.
    /// </summary>
    public static ListItem[] GetAudioPlaylists(string houseBaseRoot, string device)
    {
        var main = new HBNode(Path.Combine(houseBaseRoot, "Controls", "MediaServices", "MediaStores", "_Main"));
        string filePath = main.ReadText("FilePath");
        if (string.IsNullOrEmpty(filePath)) return new ListItem[0];
        var playlists = new HBNode(Path.Combine(filePath, "Music", "Playlists"));
        return playlists.FindAttributes("*.m3u", true)
            .Where(name => !name.Equals("adhoc", StringComparison.CurrentCultureIgnoreCase))
            .Select(name => new ListItem(name, name)).ToArray();
    }

    /// <summary>
    /// The radio channels of the house (the nodes below Controls/MediaServices/RadioChannels), by
    /// description; the value is the channel's name.
    /// </summary>
    public static ListItem[] GetRadioChannels(string houseBaseRoot, string device)
    {
        var channels = new HBNode(Path.Combine(houseBaseRoot, "Controls", "MediaServices", "RadioChannels"));
        if (!channels.Exists()) return new ListItem[0];
        return channels.SubNodes
            .Where(channel => !channel.EntryName.StartsWith("_"))
            .Select(channel => new ListItem(channel.ReadText("Description", channel.EntryName, true), channel.EntryName))
            .ToArray();
    }

    /// <summary>
    /// The favourites the player <paramref name="device"/> keeps (its Audio/Favorites list), by
    /// title; the value is the favourite's id. None if the player keeps none.
    /// </summary>
    public static ListItem[] GetAudioFavorites(string houseBaseRoot, string device)
    {
        if (string.IsNullOrEmpty(device)) return new ListItem[0];
        var favorites = HouseBaseData.Actors.HBMediaTube.FindByName(device, houseBaseRoot).Favorites;
        if (favorites == null || favorites.Content == null) return new ListItem[0];
        return favorites.Content.Select(content => new ListItem(content.Title, content.id)).ToArray();
    }

    /// <summary>
    /// The files in <paramref name="path"/> matching <paramref name="pattern"/> (the script
    /// assistant's list, InterfacesAndClasses2).
    /// </summary>
    public static ListItem[] GetFilesFromLocation(string path, string pattern, bool withoutExtension)
    {
        return InterfacesAndClasses2.ScriptRunner.ScriptHelper.GetFilesFromLocation(path, pattern, withoutExtension);
    }
}
