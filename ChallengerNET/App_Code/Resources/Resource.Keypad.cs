namespace Resources
{
    /// <summary>
    /// Texts of the global resources that the keypad (~/UserControls/Keypad.ascx) reads and that
    /// none of the resource files declares.
    /// </summary>
    public partial class Resource
    {
        public static string MSG_ERROR_KEYPAD_NOT_FOUND
        {
            get { return ResourceManager.GetString("MSG_ERROR_KEYPAD_NOT_FOUND", resourceCulture); }
        }
    }
}
