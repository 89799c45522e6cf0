namespace Resources
{
    /// <summary>
    /// Texts of the global resources that the alarm section pop-up reads and that none of the
    /// resource files declares.
    /// </summary>
    public partial class Resource
    {
        public static string EDIT
        {
            get { return ResourceManager.GetString("EDIT", resourceCulture); }
        }
    }
}
