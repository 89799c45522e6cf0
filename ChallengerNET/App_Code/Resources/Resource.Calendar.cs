namespace Resources
{
    public partial class Resource
    {
        // Keys the calendar tab (117) uses that the pieces in 001_Resources do not declare.
        public static string MSG_ERROR_INSERT_FILE_PATH
        {
            get { return ResourceManager.GetString("MSG_ERROR_INSERT_FILE_PATH", resourceCulture); }
        }
    }
}
