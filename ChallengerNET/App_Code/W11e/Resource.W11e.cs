namespace Resources
{
    public partial class Resource
    {
        // Keys the W11e controls (KNX connection) use that the pieces in 001_Resources do not declare.
        public static string MSG_NOT_CONNECTED
        {
            get { return ResourceManager.GetString("MSG_NOT_CONNECTED", resourceCulture); }
        }
    }
}
