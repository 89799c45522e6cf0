namespace Resources
{
    /// <summary>
    /// Texts of the global resources that the map pages (~/Panels/Computer/Map/*.aspx) read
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

        public static string MSG_ERROR_QUERY_MISSING_ELEM_1
        {
            get { return ResourceManager.GetString("MSG_ERROR_QUERY_MISSING_ELEM_1", resourceCulture); }
        }

        public static string MSG_ERROR_QUERY_MISSING_ELEM_2
        {
            get { return ResourceManager.GetString("MSG_ERROR_QUERY_MISSING_ELEM_2", resourceCulture); }
        }

        public static string ORIGINAL_SIZE
        {
            get { return ResourceManager.GetString("ORIGINAL_SIZE", resourceCulture); }
        }

        public static string POPUP_MSG_ERROR_MAP_CREATE
        {
            get { return ResourceManager.GetString("POPUP_MSG_ERROR_MAP_CREATE", resourceCulture); }
        }
    }
}
