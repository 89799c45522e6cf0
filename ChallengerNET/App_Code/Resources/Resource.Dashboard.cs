namespace Resources
{
    /// <summary>
    /// Texts of the global resources that the dashboard's widgets and its add-widget pop-up
    /// (~/Panels/Computer/Dashboard) read and that none of the resource files declares.
    /// </summary>
    public partial class Resource
    {
        public static string ALARM
        {
            get { return ResourceManager.GetString("ALARM", resourceCulture); }
        }

        public static string ASSISTANT_ATTEND_SIM_SHORT
        {
            get { return ResourceManager.GetString("ASSISTANT_ATTEND_SIM_SHORT", resourceCulture); }
        }

        public static string ASSISTANT_CATEGORY_MESSUREMENTS
        {
            get { return ResourceManager.GetString("ASSISTANT_CATEGORY_MESSUREMENTS", resourceCulture); }
        }

        public static string HOUSEBASE_TYPE_DIMMER_SHORT
        {
            get { return ResourceManager.GetString("HOUSEBASE_TYPE_DIMMER_SHORT", resourceCulture); }
        }

        public static string HOUSEBASE_TYPE_DIRECTOR_SHORT
        {
            get { return ResourceManager.GetString("HOUSEBASE_TYPE_DIRECTOR_SHORT", resourceCulture); }
        }
    }
}
