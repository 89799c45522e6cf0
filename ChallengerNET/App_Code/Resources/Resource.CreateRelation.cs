namespace Resources
{
    /// <summary>
    /// Texts of the global resources that the relation pop-up (~/Panels/Computer/Map/PopUpCreateRelation.aspx)
    /// reads and that none of the resource files declares.
    /// </summary>
    public partial class Resource
    {
        public static string POPUP_CREATE_RELATION_MSG_ERROR_NO_RELATION_COULD_BE_CREATED
        {
            get { return ResourceManager.GetString("POPUP_CREATE_RELATION_MSG_ERROR_NO_RELATION_COULD_BE_CREATED", resourceCulture); }
        }

        public static string POPUP_CREATE_RELATION_MSG_SWITCH_ALREADY_CONTAINS_PROGRAM
        {
            get { return ResourceManager.GetString("POPUP_CREATE_RELATION_MSG_SWITCH_ALREADY_CONTAINS_PROGRAM", resourceCulture); }
        }

        public static string POPUP_CREATE_RELATION_ACTION_OVERWRITE
        {
            get { return ResourceManager.GetString("POPUP_CREATE_RELATION_ACTION_OVERWRITE", resourceCulture); }
        }

        public static string POPUP_CREATE_RELATION_ACTION_ADD
        {
            get { return ResourceManager.GetString("POPUP_CREATE_RELATION_ACTION_ADD", resourceCulture); }
        }

        public static string POPUP_CREATE_RELATION_ACTION_COMMENT
        {
            get { return ResourceManager.GetString("POPUP_CREATE_RELATION_ACTION_COMMENT", resourceCulture); }
        }

        public static string POPUP_CREATE_RELATION_ACTION_NONE
        {
            get { return ResourceManager.GetString("POPUP_CREATE_RELATION_ACTION_NONE", resourceCulture); }
        }

        public static string CONFIG_ALARM_2_ON
        {
            get { return ResourceManager.GetString("CONFIG_ALARM_2_ON", resourceCulture); }
        }

        public static string CONFIG_ALARM_2_OFF
        {
            get { return ResourceManager.GetString("CONFIG_ALARM_2_OFF", resourceCulture); }
        }

        public static string CONFIG_ALARM_BATTERY_ON
        {
            get { return ResourceManager.GetString("CONFIG_ALARM_BATTERY_ON", resourceCulture); }
        }

        public static string POPUP_CREATE_RELATION_MSG_ERROR_ON_CREATE
        {
            get { return ResourceManager.GetString("POPUP_CREATE_RELATION_MSG_ERROR_ON_CREATE", resourceCulture); }
        }

        public static string MSG_SUCCESS_RELATION_CREATED
        {
            get { return ResourceManager.GetString("MSG_SUCCESS_RELATION_CREATED", resourceCulture); }
        }
    }
}
