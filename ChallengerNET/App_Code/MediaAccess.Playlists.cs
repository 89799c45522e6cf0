using System.IO;

/// <summary>
/// The playlist pop-up's list handling (rename, copy, empty, delete a playlist or a favourites list).
/// </summary>
public partial class MediaAccess
{
    public string GetMusicPlaylistFilename(string playlistName)
    {
        return Path.Combine(PlaylistsPath, playlistName + ".m3u");
    }

    public void RenameMusicPlaylist(string playlistName, string newName)
    {
        File.Move(GetMusicPlaylistFilename(playlistName), GetMusicPlaylistFilename(newName));
    }

    public void CopyMusicPlaylist(string playlistName, string newName)
    {
        File.Copy(GetMusicPlaylistFilename(playlistName), GetMusicPlaylistFilename(newName));
    }

    public void DeleteMusicPlaylist(string playlistName)
    {
        File.Delete(GetMusicPlaylistFilename(playlistName));
    }

    public void RenameRadioFavorite(string listName, string newName)
    {
        File.Move(GetRadioFavoriteFilename(listName), GetRadioFavoriteFilename(newName));
    }

    public void CopyRadioFavorite(string listName, string newName)
    {
        File.Copy(GetRadioFavoriteFilename(listName), GetRadioFavoriteFilename(newName));
    }

    public void EmptyRadioFavorite(string listName)
    {
        CreateNewRadioFavorite(listName);
    }

    public void DeleteRadioFavorite(string listName)
    {
        File.Delete(GetRadioFavoriteFilename(listName));
    }
}
