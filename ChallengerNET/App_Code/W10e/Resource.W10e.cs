namespace Resources
{
    /// <summary>
    /// W10e: the culture ids the camera window compares the page's culture with (zh-CN and zh-TW), which the
    /// pieces in 001_Resources do not declare.
    /// </summary>
    public partial class Resource
    {
        public const int LCID_SIMPLIFIED_CHINESE = 2052;

        public const int LCID_TRADITIONAL_CHINESE = 1028;
    }
}
