namespace Resources
{
    public partial class Resource
    {
        // Keys the found-device controls use that the pieces in 001_Resources do not declare.
        public static string FIRST_SEEN
        {
            get { return ResourceManager.GetString("FIRST_SEEN", resourceCulture); }
        }
    }
}
