namespace Resources
{
    /// <summary>
    /// Keys the step sequence pages use that the pieces in 001_Resources do not declare (hidden, as the rest).
    /// </summary>
    public partial class Resource
    {
        public static string BACK_TO
        {
            get { return ResourceManager.GetString("BACK_TO", resourceCulture); }
        }

        public static string NONE
        {
            get { return ResourceManager.GetString("NONE", resourceCulture); }
        }
    }
}
