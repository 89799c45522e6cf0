namespace Resources
{
    /// <summary>
    /// Keys the device configuration pages and kit rows use that the pieces in 001_Resources do not declare (hidden, as the rest).
    /// </summary>
    public partial class Resource
    {
        public static string DOWNLOAD_FILE
        {
            get { return ResourceManager.GetString("DOWNLOAD_FILE", resourceCulture); }
        }

        public static string HOUSEBASE_TYPE_RELAIS_SHORT
        {
            get { return ResourceManager.GetString("HOUSEBASE_TYPE_RELAIS_SHORT", resourceCulture); }
        }

        public static string HOUSEBASE_TYPE_SHUTTER_SHORT
        {
            get { return ResourceManager.GetString("HOUSEBASE_TYPE_SHUTTER_SHORT", resourceCulture); }
        }

        public static string HOUSEBASE_TYPE_ALARM_SHORT
        {
            get { return ResourceManager.GetString("HOUSEBASE_TYPE_ALARM_SHORT", resourceCulture); }
        }

        public static string MSG_HOUSEBASE_MANAGER_WILL_REBOOT_SHORTLY
        {
            get { return ResourceManager.GetString("MSG_HOUSEBASE_MANAGER_WILL_REBOOT_SHORTLY", resourceCulture); }
        }

        public static string MSG_MEDIA_SERVER_WILL_REBOOT_SHORTLY
        {
            get { return ResourceManager.GetString("MSG_MEDIA_SERVER_WILL_REBOOT_SHORTLY", resourceCulture); }
        }

        public static string POPUP_NEW_MSG_ERROR_DISPLAY_ALREADY_EXISTS
        {
            get { return ResourceManager.GetString("POPUP_NEW_MSG_ERROR_DISPLAY_ALREADY_EXISTS", resourceCulture); }
        }

        public static string POPUP_NEW_CREATE
        {
            get { return ResourceManager.GetString("POPUP_NEW_CREATE", resourceCulture); }
        }
    }
}
