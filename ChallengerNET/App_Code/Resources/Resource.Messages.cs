namespace Resources
{
    /// <summary>
    /// Keys the message and status pages use that the pieces in 001_Resources do not declare (hidden, as the rest).
    /// </summary>
    public partial class Resource
    {
        public static string BUTTON_ALERT
        {
            get { return ResourceManager.GetString("BUTTON_ALERT", resourceCulture); }
        }

        public static string BUTTON_ALL
        {
            get { return ResourceManager.GetString("BUTTON_ALL", resourceCulture); }
        }

        public static string EDIT_ITEM
        {
            get { return ResourceManager.GetString("EDIT_ITEM", resourceCulture); }
        }

        public static string MSG_ERROR_ATTACHMENT_NO_LONGER_EXISTS
        {
            get { return ResourceManager.GetString("MSG_ERROR_ATTACHMENT_NO_LONGER_EXISTS", resourceCulture); }
        }
    }
}
