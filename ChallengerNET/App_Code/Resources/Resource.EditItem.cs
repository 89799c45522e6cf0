namespace Resources
{
    public partial class Resource
    {
        // Keys the panel element editor (061 EditItem) uses that the pieces in 001_Resources do not declare.
        public static string ON
        {
            get { return ResourceManager.GetString("ON", resourceCulture); }
        }

        public static string ON_COMPLETE
        {
            get { return ResourceManager.GetString("ON_COMPLETE", resourceCulture); }
        }

        public static string DOWN
        {
            get { return ResourceManager.GetString("DOWN", resourceCulture); }
        }

        public static string BLINDS_CLOSE
        {
            get { return ResourceManager.GetString("BLINDS_CLOSE", resourceCulture); }
        }

        public static string BLINDS_OPEN
        {
            get { return ResourceManager.GetString("BLINDS_OPEN", resourceCulture); }
        }
    }
}
