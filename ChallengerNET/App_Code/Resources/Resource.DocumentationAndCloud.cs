namespace Resources
{
    /// <summary>
    /// Resource keys the documentation, cloud and subscription pages use that the pieces in
    /// 001_Resources do not declare.
    /// </summary>
    public partial class Resource
    {
        public static string MSG_PLEASE_INSERT_NEW_NAME
        {
            get { return ResourceManager.GetString("MSG_PLEASE_INSERT_NEW_NAME", resourceCulture); }
        }

        public static string BUTTON_DELETE_DIRECTORY_TOOLTIP
        {
            get { return ResourceManager.GetString("BUTTON_DELETE_DIRECTORY_TOOLTIP", resourceCulture); }
        }

        public static string DELETE_FILE
        {
            get { return ResourceManager.GetString("DELETE_FILE", resourceCulture); }
        }

        public static string MSG_ERROR_FILE_ALREADY_EXISTS
        {
            get { return ResourceManager.GetString("MSG_ERROR_FILE_ALREADY_EXISTS", resourceCulture); }
        }

        public static string MSG_ERROR_DIRECTORY_ALREADY_EXISTS
        {
            get { return ResourceManager.GetString("MSG_ERROR_DIRECTORY_ALREADY_EXISTS", resourceCulture); }
        }

        public static string FUNCTIONS
        {
            get { return ResourceManager.GetString("FUNCTIONS", resourceCulture); }
        }
    }
}
