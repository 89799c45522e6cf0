namespace Resources
{
    /// <summary>
    /// Texts of the global resources that the map page (~/Panels/Computer/Map/ShowMap.aspx) reads
    /// and that none of the resource files declares.
    /// </summary>
    public partial class Resource
    {
        public static string BUTTON_MOVE_MODE_TOOLTIP
        {
            get { return ResourceManager.GetString("BUTTON_MOVE_MODE_TOOLTIP", resourceCulture); }
        }

        public static string BUTTON_PROGRAM_MODE_TOOLTIP
        {
            get { return ResourceManager.GetString("BUTTON_PROGRAM_MODE_TOOLTIP", resourceCulture); }
        }

        public static string BUTTON_CHAIN_MODE_TOOLTIP
        {
            get { return ResourceManager.GetString("BUTTON_CHAIN_MODE_TOOLTIP", resourceCulture); }
        }
    }
}
