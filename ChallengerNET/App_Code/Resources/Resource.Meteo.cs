namespace Resources
{
    /// <summary>
    /// Keys the weather configuration page (116) and its triggers (151, ConfigMeteoTrigger) use that the pieces in 001_Resources do not
    /// declare (hidden, as the rest).
    /// </summary>
    public partial class Resource
    {
        public static string ALL
        {
            get { return ResourceManager.GetString("ALL", resourceCulture); }
        }

        public static string AVERAGE
        {
            get { return ResourceManager.GetString("AVERAGE", resourceCulture); }
        }

        public static string Normal
        {
            get { return ResourceManager.GetString("Normal", resourceCulture); }
        }

        public static string ASSISTANT_MSG_SECTION_CREATED_IN_PROFESSIONAL_MODE
        {
            get { return ResourceManager.GetString("ASSISTANT_MSG_SECTION_CREATED_IN_PROFESSIONAL_MODE", resourceCulture); }
        }

        public static string CHOICE_SECOND_SHORT
        {
            get { return ResourceManager.GetString("CHOICE_SECOND_SHORT", resourceCulture); }
        }

        public static string CHOICE_MINUTE_SHORT
        {
            get { return ResourceManager.GetString("CHOICE_MINUTE_SHORT", resourceCulture); }
        }
    }
}
