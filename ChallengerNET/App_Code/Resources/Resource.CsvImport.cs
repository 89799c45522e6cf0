namespace Resources
{
    public partial class Resource
    {
        // Keys the CSV import uses that the pieces in 001_Resources do not declare.
        public static string MSG_INFO_PLEASE_SELECT_A_FILE
        {
            get { return ResourceManager.GetString("MSG_INFO_PLEASE_SELECT_A_FILE", resourceCulture); }
        }

        public static string ACTORS
        {
            get { return ResourceManager.GetString("ACTORS", resourceCulture); }
        }

        public static string COLUMN
        {
            get { return ResourceManager.GetString("COLUMN", resourceCulture); }
        }

        public static string HEADER
        {
            get { return ResourceManager.GetString("HEADER", resourceCulture); }
        }

        public static string MSG_SUCCESS_IMPORTED_INTO_HOUSEBASE
        {
            get { return ResourceManager.GetString("MSG_SUCCESS_IMPORTED_INTO_HOUSEBASE", resourceCulture); }
        }

        public static string MSG_ERROR_ON_IMPORT
        {
            get { return ResourceManager.GetString("MSG_ERROR_ON_IMPORT", resourceCulture); }
        }
    }
}
