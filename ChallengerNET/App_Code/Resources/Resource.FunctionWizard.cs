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
            public static string ASSISTANT_CONTROL_IF_SYMBOL_TOOLTIP
        {
            get { return ResourceManager.GetString("ASSISTANT_CONTROL_IF_SYMBOL_TOOLTIP", resourceCulture); }
        }

        public static string ASSISTANT_CONTROL_IF_SYMBOL_TRUE_TOOLTIP
        {
            get { return ResourceManager.GetString("ASSISTANT_CONTROL_IF_SYMBOL_TRUE_TOOLTIP", resourceCulture); }
        }

        public static string ASSISTANT_CONTROL_IF_SYMBOL_FALSE_TOOLTIP
        {
            get { return ResourceManager.GetString("ASSISTANT_CONTROL_IF_SYMBOL_FALSE_TOOLTIP", resourceCulture); }
        }

        public static string ASSISTANT_BUTTON_SHOW_ALL_FUNCTIONS
        {
            get { return ResourceManager.GetString("ASSISTANT_BUTTON_SHOW_ALL_FUNCTIONS", resourceCulture); }
        }

        public static string ASSISTANT_BUTTON_SHOW_ALL_FUNCTIONS_TOOLTIP
        {
            get { return ResourceManager.GetString("ASSISTANT_BUTTON_SHOW_ALL_FUNCTIONS_TOOLTIP", resourceCulture); }
        }

        public static string ASSISTANT_CONTROL_FUNCTION_NOT_ALTAVIO_FUNCTION
        {
            get { return ResourceManager.GetString("ASSISTANT_CONTROL_FUNCTION_NOT_ALTAVIO_FUNCTION", resourceCulture); }
        }

        public static string ASSISTANT_MSG_FUNCTION_CREATED_IN_PROFESSIONAL_MODE
        {
            get { return ResourceManager.GetString("ASSISTANT_MSG_FUNCTION_CREATED_IN_PROFESSIONAL_MODE", resourceCulture); }
        }

        public static string MSG_ERROR_NOT_FOUND
        {
            get { return ResourceManager.GetString("MSG_ERROR_NOT_FOUND", resourceCulture); }
        }

        public static string ASSISTANT_TITLE
        {
            get { return ResourceManager.GetString("ASSISTANT_TITLE", resourceCulture); }
        }

        public static string DIRECT_SCRIPT_TITLE
        {
            get { return ResourceManager.GetString("DIRECT_SCRIPT_TITLE", resourceCulture); }
        }

        public static string ASSISTANT_MSG_SUCCESS_PARSE
        {
            get { return ResourceManager.GetString("ASSISTANT_MSG_SUCCESS_PARSE", resourceCulture); }
        }

        public static string ASSISTANT_MSG_PRG_NEEDS_PRO_MODE
        {
            get { return ResourceManager.GetString("ASSISTANT_MSG_PRG_NEEDS_PRO_MODE", resourceCulture); }
        }

        public static string ASSISTANT_MSG_SWITCH_TO_PRO_MODE_TO_EDIT
        {
            get { return ResourceManager.GetString("ASSISTANT_MSG_SWITCH_TO_PRO_MODE_TO_EDIT", resourceCulture); }
        }

        public static string ASSISTANT_MSG_CONFIRM_QUIT
        {
            get { return ResourceManager.GetString("ASSISTANT_MSG_CONFIRM_QUIT", resourceCulture); }
        }

        public static string ASSISTANT_MSG_EVAL_ERROR_PROGRAM_CANNOT_BE_EVALUATED
        {
            get { return ResourceManager.GetString("ASSISTANT_MSG_EVAL_ERROR_PROGRAM_CANNOT_BE_EVALUATED", resourceCulture); }
        }

        public static string ASSISTANT_MSG_EVAL_SUCCESS
        {
            get { return ResourceManager.GetString("ASSISTANT_MSG_EVAL_SUCCESS", resourceCulture); }
        }
    }
}
