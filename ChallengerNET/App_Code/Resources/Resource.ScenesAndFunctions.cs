namespace Resources
{
    public partial class Resource
    {
        // Keys the scene and function pages use that the pieces in 001_Resources do not declare.
        public static string MSG_ERROR_NOT_ENOUGH_RIGHTS
        {
            get { return ResourceManager.GetString("MSG_ERROR_NOT_ENOUGH_RIGHTS", resourceCulture); }
        }

        public static string FUNCTION
        {
            get { return ResourceManager.GetString("FUNCTION", resourceCulture); }
        }

        public static string BUTTON_RUN
        {
            get { return ResourceManager.GetString("BUTTON_RUN", resourceCulture); }
        }
    }
}
