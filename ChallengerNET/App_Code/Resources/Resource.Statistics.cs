namespace Resources
{
    /// <summary>
    /// Keys the statistics configuration (134) and the ecology page (007) use that the pieces in 001_Resources do not declare (hidden, as the rest).
    /// </summary>
    public partial class Resource
    {
        public static string EXAMPLES
        {
            get { return ResourceManager.GetString("EXAMPLES", resourceCulture); }
        }

        public static string HEATING_TYPE_OIL
        {
            get { return ResourceManager.GetString("HEATING_TYPE_OIL", resourceCulture); }
        }

        public static string HEATING_TYPE_GAS
        {
            get { return ResourceManager.GetString("HEATING_TYPE_GAS", resourceCulture); }
        }

        public static string HEATING_TYPE_HEAT_PUMP
        {
            get { return ResourceManager.GetString("HEATING_TYPE_HEAT_PUMP", resourceCulture); }
        }

        public static string HEATING_TYPE_WOOD
        {
            get { return ResourceManager.GetString("HEATING_TYPE_WOOD", resourceCulture); }
        }
    }
}
