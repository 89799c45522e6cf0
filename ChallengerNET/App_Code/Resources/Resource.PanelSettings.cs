namespace Resources
{
    public partial class Resource
    {
        // Keys the panel settings pages use that the pieces in 001_Resources do not declare.
        public static string MSG_INFO_BACKGROUND_DELETED
        {
            get { return ResourceManager.GetString("MSG_INFO_BACKGROUND_DELETED", resourceCulture); }
        }
    }
}
