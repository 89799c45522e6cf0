namespace Resources
{
    /// <summary>
    /// Keys the metering pages (037, 066, 101) use that the pieces in 001_Resources do not declare (hidden, as the rest).
    /// </summary>
    public partial class Resource
    {
        public static string NEW_VALUE
        {
            get { return ResourceManager.GetString("NEW_VALUE", resourceCulture); }
        }
    }
}
