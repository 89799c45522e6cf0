namespace Resources
{
    public partial class Resource
    {
        // Keys the panel data pages use that the pieces in 001_Resources do not declare.
        public static string CHOICE_NORMAL
        {
            get { return ResourceManager.GetString("CHOICE_NORMAL", resourceCulture); }
        }
    }
}
