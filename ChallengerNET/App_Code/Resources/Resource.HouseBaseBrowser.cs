namespace Resources
{
    public partial class Resource
    {
        // Keys the HouseBase browser and the remote-access pages use that the pieces in
        // 001_Resources do not declare.
        public static string BUTTON_BACK
        {
            get { return ResourceManager.GetString("BUTTON_BACK", resourceCulture); }
        }

        public static string HOUSEBASE_ADD_NODE
        {
            get { return ResourceManager.GetString("HOUSEBASE_ADD_NODE", resourceCulture); }
        }

        public static string HOUSEBASE_DESC_ACTDIRECTION
        {
            get { return ResourceManager.GetString("HOUSEBASE_DESC_ACTDIRECTION", resourceCulture); }
        }

        public static string HOUSEBASE_DESC_ACTHEIGHT
        {
            get { return ResourceManager.GetString("HOUSEBASE_DESC_ACTHEIGHT", resourceCulture); }
        }

        public static string HOUSEBASE_DESC_ACTTIME
        {
            get { return ResourceManager.GetString("HOUSEBASE_DESC_ACTTIME", resourceCulture); }
        }

        public static string HOUSEBASE_DESC_ACTVALUE
        {
            get { return ResourceManager.GetString("HOUSEBASE_DESC_ACTVALUE", resourceCulture); }
        }

        public static string HOUSEBASE_DESC_ADDRESS
        {
            get { return ResourceManager.GetString("HOUSEBASE_DESC_ADDRESS", resourceCulture); }
        }

        public static string HOUSEBASE_DESC_ADJUSTEDRULE
        {
            get { return ResourceManager.GetString("HOUSEBASE_DESC_ADJUSTEDRULE", resourceCulture); }
        }

        public static string HOUSEBASE_DESC_ATTENDSIM
        {
            get { return ResourceManager.GetString("HOUSEBASE_DESC_ATTENDSIM", resourceCulture); }
        }

        public static string HOUSEBASE_DESC_DESCRIPTION
        {
            get { return ResourceManager.GetString("HOUSEBASE_DESC_DESCRIPTION", resourceCulture); }
        }

        public static string HOUSEBASE_DESC_DISABLED
        {
            get { return ResourceManager.GetString("HOUSEBASE_DESC_DISABLED", resourceCulture); }
        }

        public static string HOUSEBASE_DESC_DISABLED_SUB
        {
            get { return ResourceManager.GetString("HOUSEBASE_DESC_DISABLED_SUB", resourceCulture); }
        }

        public static string HOUSEBASE_DESC_EMGOFF
        {
            get { return ResourceManager.GetString("HOUSEBASE_DESC_EMGOFF", resourceCulture); }
        }

        public static string HOUSEBASE_DESC_HEIGHT_PROC
        {
            get { return ResourceManager.GetString("HOUSEBASE_DESC_HEIGHT_PROC", resourceCulture); }
        }

        public static string HOUSEBASE_DESC_INGROUPS
        {
            get { return ResourceManager.GetString("HOUSEBASE_DESC_INGROUPS", resourceCulture); }
        }

        public static string HOUSEBASE_DESC_INTERFACE
        {
            get { return ResourceManager.GetString("HOUSEBASE_DESC_INTERFACE", resourceCulture); }
        }

        public static string HOUSEBASE_DESC_LAMPOS_ACT
        {
            get { return ResourceManager.GetString("HOUSEBASE_DESC_LAMPOS_ACT", resourceCulture); }
        }

        public static string HOUSEBASE_DESC_LAMPOS_PROC
        {
            get { return ResourceManager.GetString("HOUSEBASE_DESC_LAMPOS_PROC", resourceCulture); }
        }

        public static string HOUSEBASE_DESC_LASTUPDATE
        {
            get { return ResourceManager.GetString("HOUSEBASE_DESC_LASTUPDATE", resourceCulture); }
        }

        public static string HOUSEBASE_DESC_PICTUREDOWN
        {
            get { return ResourceManager.GetString("HOUSEBASE_DESC_PICTUREDOWN", resourceCulture); }
        }

        public static string HOUSEBASE_DESC_PICTUREOFF
        {
            get { return ResourceManager.GetString("HOUSEBASE_DESC_PICTUREOFF", resourceCulture); }
        }

        public static string HOUSEBASE_DESC_PICTUREON
        {
            get { return ResourceManager.GetString("HOUSEBASE_DESC_PICTUREON", resourceCulture); }
        }

        public static string HOUSEBASE_DESC_PICTUREUP
        {
            get { return ResourceManager.GetString("HOUSEBASE_DESC_PICTUREUP", resourceCulture); }
        }

        public static string HOUSEBASE_DESC_POSP
        {
            get { return ResourceManager.GetString("HOUSEBASE_DESC_POSP", resourceCulture); }
        }

        public static string HOUSEBASE_DESC_POSX
        {
            get { return ResourceManager.GetString("HOUSEBASE_DESC_POSX", resourceCulture); }
        }

        public static string HOUSEBASE_DESC_POSY
        {
            get { return ResourceManager.GetString("HOUSEBASE_DESC_POSY", resourceCulture); }
        }

        public static string HOUSEBASE_DESC_PROCVALUE
        {
            get { return ResourceManager.GetString("HOUSEBASE_DESC_PROCVALUE", resourceCulture); }
        }

        public static string HOUSEBASE_DESC_SMARTICONTYPE
        {
            get { return ResourceManager.GetString("HOUSEBASE_DESC_SMARTICONTYPE", resourceCulture); }
        }

        public static string HOUSEBASE_DESC_TYPE
        {
            get { return ResourceManager.GetString("HOUSEBASE_DESC_TYPE", resourceCulture); }
        }

        public static string HOUSEBASE_NEW_NODE
        {
            get { return ResourceManager.GetString("HOUSEBASE_NEW_NODE", resourceCulture); }
        }

        public static string HOUSEBASE_NODE_CHOICE_EMPTY
        {
            get { return ResourceManager.GetString("HOUSEBASE_NODE_CHOICE_EMPTY", resourceCulture); }
        }

        public static string HOUSEBASE_TEMPLATE_NODE
        {
            get { return ResourceManager.GetString("HOUSEBASE_TEMPLATE_NODE", resourceCulture); }
        }

        public static string MSG_INFO_PLEASE_WAIT
        {
            get { return ResourceManager.GetString("MSG_INFO_PLEASE_WAIT", resourceCulture); }
        }
    }
}
