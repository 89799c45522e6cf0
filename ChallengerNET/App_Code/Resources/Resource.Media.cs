namespace Resources
{
    /// <summary>
    /// Resource keys the media pages use that the pieces in 001_Resources do not declare.
    /// </summary>
    public partial class Resource
    {
        public static string MSG_SUCCESS_FILE_UPLOADED_AND_RENAMED
        {
            get { return ResourceManager.GetString("MSG_SUCCESS_FILE_UPLOADED_AND_RENAMED", resourceCulture); }
        }
    }
}
