namespace Resources
{
    /// <summary>
    /// The resource keys of the media hardware pages that the pieces in 001_Resources do not declare.
    /// </summary>
    public partial class Resource
    {
        public static string FILE_PATH
        {
            get { return ResourceManager.GetString("FILE_PATH", resourceCulture); }
        }

        public static string FILES
        {
            get { return ResourceManager.GetString("FILES", resourceCulture); }
        }

        public static string MSG_ERROR_CREATING_MIXER
        {
            get { return ResourceManager.GetString("MSG_ERROR_CREATING_MIXER", resourceCulture); }
        }
    }
}
