namespace Resources
{
    /// <summary>
    /// Resource keys the media page uses that the pieces in 001_Resources do not declare.
    /// </summary>
    public partial class Resource
    {
        public static string HOME
        {
            get { return ResourceManager.GetString("HOME", resourceCulture); }
        }
    }
}
