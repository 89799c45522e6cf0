namespace Resources
{
    /// <summary>
    /// Keys the device configuration pages (147) use that the pieces in 001_Resources do not declare (hidden, as the rest).
    /// </summary>
    public partial class Resource
    {
        public static string MSG_ERROR_QUERY_MISSING_PATH
        {
            get { return ResourceManager.GetString("MSG_ERROR_QUERY_MISSING_PATH", resourceCulture); }
        }
    }
}
