namespace Resources
{
    /// <summary>
    /// Resource keys the playlist pop-up uses that the pieces in 001_Resources do not declare.
    /// </summary>
    public partial class Resource
    {
        public static string MSG_ERROR_PLAYLIST_ALREADY_EXISTS
        {
            get { return ResourceManager.GetString("MSG_ERROR_PLAYLIST_ALREADY_EXISTS", resourceCulture); }
        }

        public static string MSG_INFO_PLEASE_INSERT_NEW_NAME
        {
            get { return ResourceManager.GetString("MSG_INFO_PLEASE_INSERT_NEW_NAME", resourceCulture); }
        }

        public static string MSG_ERROR_FAVIROTES_ALREADY_EXISTS
        {
            get { return ResourceManager.GetString("MSG_ERROR_FAVIROTES_ALREADY_EXISTS", resourceCulture); }
        }
    }
}
