namespace Resources
{
    /// <summary>
    /// Texts of the global resources that the mobile energy page (~/mobile/Energy.aspx) reads and that none of the
    /// resource files declares.
    /// </summary>
    public partial class Resource
    {
        public static string OVERVIEW
        {
            get { return ResourceManager.GetString("OVERVIEW", resourceCulture); }
        }

        public static string DIAGRAMS
        {
            get { return ResourceManager.GetString("DIAGRAMS", resourceCulture); }
        }
    }
}
