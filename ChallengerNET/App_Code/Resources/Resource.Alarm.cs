namespace Resources
{
    /// <summary>
    /// Texts of the global resources that the alarm pages read and that none of the resource files
    /// declares.
    /// </summary>
    public partial class Resource
    {
        public static string CONFIG_ALARM
        {
            get { return ResourceManager.GetString("CONFIG_ALARM", resourceCulture); }
        }

        public static string CONFIG_ALARM_ALARM_ZONE
        {
            get { return ResourceManager.GetString("CONFIG_ALARM_ALARM_ZONE", resourceCulture); }
        }

        public static string CONFIG_ALARM_BUILDING_SECTION_NO_LIMITATION
        {
            get { return ResourceManager.GetString("CONFIG_ALARM_BUILDING_SECTION_NO_LIMITATION", resourceCulture); }
        }
    }
}
