namespace Resources
{
    /// <summary>
    /// Resource keys the music pop-up and the media tile use that the pieces in 001_Resources do not declare.
    /// </summary>
    public partial class Resource
    {
        public static string POPUP_MUSIC_SELECT
        {
            get { return ResourceManager.GetString("POPUP_MUSIC_SELECT", resourceCulture); }
        }

        public static string POPUP_MUSIC_CHOICE_NEW_PLAYLIST
        {
            get { return ResourceManager.GetString("POPUP_MUSIC_CHOICE_NEW_PLAYLIST", resourceCulture); }
        }

        public static string POPUP_MUSIC_MSG_ERROR_PLAYLIST_ENTRY_REMOVE
        {
            get { return ResourceManager.GetString("POPUP_MUSIC_MSG_ERROR_PLAYLIST_ENTRY_REMOVE", resourceCulture); }
        }

        public static string POPUP_MUSIC_MSG_ERROR_PLAYLIST_CREATE
        {
            get { return ResourceManager.GetString("POPUP_MUSIC_MSG_ERROR_PLAYLIST_CREATE", resourceCulture); }
        }

        public static string MUTED
        {
            get { return ResourceManager.GetString("MUTED", resourceCulture); }
        }
    }
}
