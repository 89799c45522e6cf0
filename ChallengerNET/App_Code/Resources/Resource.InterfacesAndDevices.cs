namespace Resources
{
    public partial class Resource
    {
        // Keys the interface, device and system pages use that the pieces in 001_Resources
        // do not declare.
        public static string BUTTON_SHOW
        {
            get { return ResourceManager.GetString("BUTTON_SHOW", resourceCulture); }
        }

        public static string BUTTON_SHOW_LOG_TOOLTIP
        {
            get { return ResourceManager.GetString("BUTTON_SHOW_LOG_TOOLTIP", resourceCulture); }
        }

        public static string DEACTIVATED
        {
            get { return ResourceManager.GetString("DEACTIVATED", resourceCulture); }
        }

        public static string MSG_ERROR_INSERT_NAME_FOR_BUILDING_SECTION
        {
            get { return ResourceManager.GetString("MSG_ERROR_INSERT_NAME_FOR_BUILDING_SECTION", resourceCulture); }
        }

        public static string MSG_ERROR_BUILDING_SECTION_0_EXISTS
        {
            get { return ResourceManager.GetString("MSG_ERROR_BUILDING_SECTION_0_EXISTS", resourceCulture); }
        }
    }
}
