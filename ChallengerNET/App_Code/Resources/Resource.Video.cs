namespace Resources
{
    /// <summary>
    /// The resource keys of the video pages that the pieces in 001_Resources do not declare.
    /// </summary>
    public partial class Resource
    {
        public static string MSG_SOURCE_0_EXISTS_ALREADY
        {
            get { return ResourceManager.GetString("MSG_SOURCE_0_EXISTS_ALREADY", resourceCulture); }
        }
    }
}
