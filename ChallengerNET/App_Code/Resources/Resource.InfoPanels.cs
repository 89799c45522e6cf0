namespace Resources
{
    /// <summary>
    /// Keys the info panel pages use that the pieces in 001_Resources do not declare (hidden, as the rest).
    /// </summary>
    public partial class Resource
    {
        public static string BUTTON_INSTALL
        {
            get { return ResourceManager.GetString("BUTTON_INSTALL", resourceCulture); }
        }

        public static string MSG_ERR_THE_URL_IS_INVALID
        {
            get { return ResourceManager.GetString("MSG_ERR_THE_URL_IS_INVALID", resourceCulture); }
        }

        public static string MSG_ERROR
        {
            get { return ResourceManager.GetString("MSG_ERROR", resourceCulture); }
        }
    }
}
