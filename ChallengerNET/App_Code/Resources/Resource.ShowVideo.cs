namespace Resources
{
    /// <summary>
    /// The resource keys of the video panel (099's ShowVideo) that the pieces in 001_Resources do not declare.
    /// </summary>
    public partial class Resource
    {
        public static string MSG_FOLDER_NOT_FOUND
        {
            get { return ResourceManager.GetString("MSG_FOLDER_NOT_FOUND", resourceCulture); }
        }

        public static string COLLAPSE
        {
            get { return ResourceManager.GetString("COLLAPSE", resourceCulture); }
        }

        public static string EXPAND
        {
            get { return ResourceManager.GetString("EXPAND", resourceCulture); }
        }
    }
}
