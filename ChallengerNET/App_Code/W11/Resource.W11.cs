namespace Resources
{
    public partial class Resource
    {
        // Keys the W11 pages (interfaces, devices, system) use that the pieces in 001_Resources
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
    }
}
