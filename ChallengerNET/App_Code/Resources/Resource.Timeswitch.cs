namespace Resources
{
    public partial class Resource
    {
        // Keys the time-switch assistant (064) and configuration (056) use that the pieces in
        // 001_Resources do not declare (hidden, as the rest), and the wake-up tab (172).
        public static string ASSISTANT_CATEGORY_RELAIS
        {
            get { return ResourceManager.GetString("ASSISTANT_CATEGORY_RELAIS", resourceCulture); }
        }

        public static string ASSISTANT_CATEGORY_SHUTTER
        {
            get { return ResourceManager.GetString("ASSISTANT_CATEGORY_SHUTTER", resourceCulture); }
        }

        public static string BUTTON_EDIT
        {
            get { return ResourceManager.GetString("BUTTON_EDIT", resourceCulture); }
        }

        public static string COMPLETELY_CLOSED
        {
            get { return ResourceManager.GetString("COMPLETELY_CLOSED", resourceCulture); }
        }

        public static string COMPLETELY_OPEN
        {
            get { return ResourceManager.GetString("COMPLETELY_OPEN", resourceCulture); }
        }

        public static string FILE
        {
            get { return ResourceManager.GetString("FILE", resourceCulture); }
        }

        public static string PLAYLIST
        {
            get { return ResourceManager.GetString("PLAYLIST", resourceCulture); }
        }

        public static string CONFIG_ALARM_CLOCK_CONFIRM_DELETE
        {
            get { return ResourceManager.GetString("CONFIG_ALARM_CLOCK_CONFIRM_DELETE", resourceCulture); }
        }

        public static string FAVORITES
        {
            get { return ResourceManager.GetString("FAVORITES", resourceCulture); }
        }
    }
}
