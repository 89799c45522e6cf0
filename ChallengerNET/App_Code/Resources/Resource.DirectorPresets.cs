namespace Resources
{
    /// <summary>
    /// Keys the director's presets (158, 129) use that the pieces in 001_Resources do not declare (hidden, as the rest).
    /// </summary>
    public partial class Resource
    {
        public static string MSG_ERROR_0_ALREADY_EXISTS
        {
            get { return ResourceManager.GetString("MSG_ERROR_0_ALREADY_EXISTS", resourceCulture); }
        }

        public static string MSG_ERROR_OPERATION_LEVEL_CANNOT_BE_DELETED
        {
            get { return ResourceManager.GetString("MSG_ERROR_OPERATION_LEVEL_CANNOT_BE_DELETED", resourceCulture); }
        }
    }
}
