namespace Resources
{
    /// <summary>
    /// Keys the statistics configuration (134) uses that the pieces in 001_Resources do not declare (hidden, as the rest).
    /// </summary>
    public partial class Resource
    {
        public static string EXAMPLES
        {
            get { return ResourceManager.GetString("EXAMPLES", resourceCulture); }
        }
    }
}
