using System.Globalization;
using System.Resources;

namespace Resources
{
    /// <summary>
    /// The header of the site's global resources (App_GlobalResources/Resource.resx, which is not
    /// in the tree): the lookup its 3,000 properties in 001_Resources call. The strings are hidden,
    /// so every lookup gives an empty string.
    /// </summary>
    public partial class Resource
    {
        private static ResourceManager resourceMan;

        private static CultureInfo resourceCulture;

        public static ResourceManager ResourceManager
        {
            get
            {
                if (object.ReferenceEquals(resourceMan, null))
                {
                    resourceMan = new HiddenStrings();
                }
                return resourceMan;
            }
        }

        public static CultureInfo Culture
        {
            get { return resourceCulture; }
            set { resourceCulture = value; }
        }

        // Keys the pages use that the pieces in 001_Resources do not declare.
        public static string AUDIO
        {
            get { return ResourceManager.GetString("AUDIO", resourceCulture); }
        }

        public static string BROWSER_VERSION
        {
            get { return ResourceManager.GetString("BROWSER_VERSION", resourceCulture); }
        }

        public static string BUTTON_LOGOUT
        {
            get { return ResourceManager.GetString("BUTTON_LOGOUT", resourceCulture); }
        }

        public static string DELETE
        {
            get { return ResourceManager.GetString("DELETE", resourceCulture); }
        }

        public static string MSG_ERROR_0
        {
            get { return ResourceManager.GetString("MSG_ERROR_0", resourceCulture); }
        }

        public static string MSG_SECURITYLEVEL_0_1
        {
            get { return ResourceManager.GetString("MSG_SECURITYLEVEL_0_1", resourceCulture); }
        }

        public static string NET_FRAMEWORK
        {
            get { return ResourceManager.GetString("NET_FRAMEWORK", resourceCulture); }
        }

        public static string OK
        {
            get { return ResourceManager.GetString("OK", resourceCulture); }
        }

        public static string OWNER
        {
            get { return ResourceManager.GetString("OWNER", resourceCulture); }
        }

        public static string PANELS
        {
            get { return ResourceManager.GetString("PANELS", resourceCulture); }
        }

        public static string DELETE_PROGRAM
        {
            get { return ResourceManager.GetString("DELETE_PROGRAM", resourceCulture); }
        }

        public static string MSG_INFO_SCRIPT_OK
        {
            get { return ResourceManager.GetString("MSG_INFO_SCRIPT_OK", resourceCulture); }
        }

        public static string POPUP_MSG_CONTINUE_STILL
        {
            get { return ResourceManager.GetString("POPUP_MSG_CONTINUE_STILL", resourceCulture); }
        }

        public static string CHANGE
        {
            get { return ResourceManager.GetString("CHANGE", resourceCulture); }
        }

        public static string CHOICE_NONE
        {
            get { return ResourceManager.GetString("CHOICE_NONE", resourceCulture); }
        }

        public static string CONFIG_ADDESS_CHANGE_ADDESS
        {
            get { return ResourceManager.GetString("CONFIG_ADDESS_CHANGE_ADDESS", resourceCulture); }
        }

        public static string CONFIG_ADDRESS
        {
            get { return ResourceManager.GetString("CONFIG_ADDRESS", resourceCulture); }
        }

        public static string DUPLICATE
        {
            get { return ResourceManager.GetString("DUPLICATE", resourceCulture); }
        }

        public static string MSG_ERROR_PLEASE_CHOOSE_FILE
        {
            get { return ResourceManager.GetString("MSG_ERROR_PLEASE_CHOOSE_FILE", resourceCulture); }
        }

        public static string MSG_PASSWORD_NOT_SET
        {
            get { return ResourceManager.GetString("MSG_PASSWORD_NOT_SET", resourceCulture); }
        }

        public static string MSG_PASSWORD_SET
        {
            get { return ResourceManager.GetString("MSG_PASSWORD_SET", resourceCulture); }
        }

        public static string MSG_SUCCESS_FILE_UPLOADED
        {
            get { return ResourceManager.GetString("MSG_SUCCESS_FILE_UPLOADED", resourceCulture); }
        }

        public static string POPUP_ICON_MSG_ERROR_ICON_EXISTS_ALREADY
        {
            get { return ResourceManager.GetString("POPUP_ICON_MSG_ERROR_ICON_EXISTS_ALREADY", resourceCulture); }
        }

        public static string POPUP_MSG_ERROR_QUERY_MISSING_CONTROL_ID
        {
            get { return ResourceManager.GetString("POPUP_MSG_ERROR_QUERY_MISSING_CONTROL_ID", resourceCulture); }
        }

        public static string POPUP_MSG_ERROR_QUERY_MISSING_FILENAME
        {
            get { return ResourceManager.GetString("POPUP_MSG_ERROR_QUERY_MISSING_FILENAME", resourceCulture); }
        }

        /// <summary>
        /// Answers every key with an empty string.
        /// </summary>
        private sealed class HiddenStrings : ResourceManager
        {
            public override string GetString(string name, CultureInfo culture)
            {
                return string.Empty;
            }

            public override string GetString(string name)
            {
                return string.Empty;
            }

            public override object GetObject(string name, CultureInfo culture)
            {
                return string.Empty;
            }
        }
    }
}
