namespace Resources
{
    public partial class Resource
    {
        // Keys the processor page (VisuProcessor) uses that the pieces in 001_Resources do not declare.
        public static string OFF
        {
            get { return ResourceManager.GetString("OFF", resourceCulture); }
        }

        public static string MSG_PROGRAM_RUN_SUCCESS
        {
            get { return ResourceManager.GetString("MSG_PROGRAM_RUN_SUCCESS", resourceCulture); }
        }
    }
}
