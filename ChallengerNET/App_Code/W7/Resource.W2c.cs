namespace Resources
{
    /// <summary>
    /// CHANGE, MSG_PASSWORD_SET and MSG_PASSWORD_NOT_SET as W2c's kit declares it in App_Code/Resources/Resource.cs (not yet on
    /// this branch); at the merge W2c's copy is kept and this file goes.
    /// </summary>
    public partial class Resource
    {
        public static string CHANGE
        {
            get { return ResourceManager.GetString("CHANGE", resourceCulture); }
        }

        public static string MSG_PASSWORD_SET
        {
            get { return ResourceManager.GetString("MSG_PASSWORD_SET", resourceCulture); }
        }

        public static string MSG_PASSWORD_NOT_SET
        {
            get { return ResourceManager.GetString("MSG_PASSWORD_NOT_SET", resourceCulture); }
        }
    }
}
