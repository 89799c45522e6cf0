namespace Resources
{
    /// <summary>
    /// Keys the W4e pages and kit controls use that the pieces in 001_Resources do not declare (hidden, as the rest).
    /// </summary>
    public partial class Resource
    {
        public static string DOWNLOAD_FILE
        {
            get { return ResourceManager.GetString("DOWNLOAD_FILE", resourceCulture); }
        }
    }
}
