namespace Resources
{
    public partial class Resource
    {
        // Keys the function wizard uses that the pieces in 001_Resources do not declare.
        public static string ASSISTANT_CONTROL_ANDORXOR_AND
        {
            get { return ResourceManager.GetString("ASSISTANT_CONTROL_ANDORXOR_AND", resourceCulture); }
        }

        public static string ASSISTANT_CONTROL_ANDORXOR_XOR
        {
            get { return ResourceManager.GetString("ASSISTANT_CONTROL_ANDORXOR_XOR", resourceCulture); }
        }

        public static string ASSISTANT_CONTROL_ANDORXOR_OR
        {
            get { return ResourceManager.GetString("ASSISTANT_CONTROL_ANDORXOR_OR", resourceCulture); }
        }

        public static string BUTTON_CANCEL
        {
            get { return ResourceManager.GetString("BUTTON_CANCEL", resourceCulture); }
        }

        public static string OPTIONS
        {
            get { return ResourceManager.GetString("OPTIONS", resourceCulture); }
        }

        public static string HELPER_WINDOW_POPUP_TITLE
        {
            get { return ResourceManager.GetString("HELPER_WINDOW_POPUP_TITLE", resourceCulture); }
        }
    }
}
