namespace Resources
{
    public partial class Resource
    {
        // Keys the KNX connection and bus address row controls use that the pieces in
        // 001_Resources do not declare.
        public static string MSG_NOT_CONNECTED
        {
            get { return ResourceManager.GetString("MSG_NOT_CONNECTED", resourceCulture); }
        }

        public static string ACTOR
        {
            get { return ResourceManager.GetString("ACTOR", resourceCulture); }
        }
    }
}
