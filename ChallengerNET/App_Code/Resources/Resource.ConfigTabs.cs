namespace Resources
{
    /// <summary>
    /// Keys the configuration tabs (178) use that the pieces in 001_Resources do not declare (hidden, as the rest).
    /// </summary>
    public partial class Resource
    {
        public static string DESCRIPTION
        {
            get { return ResourceManager.GetString("DESCRIPTION", resourceCulture); }
        }

        public static string DEVICE
        {
            get { return ResourceManager.GetString("DEVICE", resourceCulture); }
        }

        public static string HOUSEBASE_TYPE_CAMERA_LONG
        {
            get { return ResourceManager.GetString("HOUSEBASE_TYPE_CAMERA_LONG", resourceCulture); }
        }

        public static string HOUSEBASE_TYPE_RCU_SENDER_LONG
        {
            get { return ResourceManager.GetString("HOUSEBASE_TYPE_RCU_SENDER_LONG", resourceCulture); }
        }
    }
}
