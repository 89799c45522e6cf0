namespace Resources
{
    public partial class Resource
    {
        // Keys the W3k pages (the panel data) use that the pieces in 001_Resources do not declare.
        public static string CHOICE_NORMAL
        {
            get { return ResourceManager.GetString("CHOICE_NORMAL", resourceCulture); }
        }
    }
}
