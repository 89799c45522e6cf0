namespace Resources
{
    public partial class Resource
    {
        // A key the processor rows use that the pieces in 001_Resources do not declare.
        public static string ACTIVE
        {
            get { return ResourceManager.GetString("ACTIVE", resourceCulture); }
        }
    }
}
