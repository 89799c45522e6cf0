namespace Resources
{
    /// <summary>
    /// The culture ids the camera window compares the page's culture with (zh-CN and zh-TW), and the resource keys of the new media tube pop-up, which the
    /// pieces in 001_Resources do not declare.
    /// </summary>
    public partial class Resource
    {
        public const int LCID_SIMPLIFIED_CHINESE = 2052;

        public const int LCID_TRADITIONAL_CHINESE = 1028;

        public static string MSG_ERROR_DESCRIPTION_CANNOT_BE_EMPTY
        {
            get { return ResourceManager.GetString("MSG_ERROR_DESCRIPTION_CANNOT_BE_EMPTY", resourceCulture); }
        }
    }
}
