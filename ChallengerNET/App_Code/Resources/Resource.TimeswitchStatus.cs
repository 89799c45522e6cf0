namespace Resources
{
    /// <summary>
    /// Texts of the global resources that the time-switch status (~/mobile/UserControls/
    /// TimeswitchStatus.ascx) reads and that none of the resource files declares.
    /// </summary>
    public partial class Resource
    {
        public static string BUTTON_TODAY
        {
            get { return ResourceManager.GetString("BUTTON_TODAY", resourceCulture); }
        }

        public static string BUTTON_ON
        {
            get { return ResourceManager.GetString("BUTTON_ON", resourceCulture); }
        }

        public static string BUTTON_OFF
        {
            get { return ResourceManager.GetString("BUTTON_OFF", resourceCulture); }
        }

        public static string CONFIG_ACTIVE
        {
            get { return ResourceManager.GetString("CONFIG_ACTIVE", resourceCulture); }
        }

        public static string DAY_SHORT_WEDNESDAY
        {
            get { return ResourceManager.GetString("DAY_SHORT_WEDNESDAY", resourceCulture); }
        }
    }
}
