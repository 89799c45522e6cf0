namespace HouseBaseData
{
    /// <summary>
    /// Section and key of an Internet shortcut file (.url), which holds its address as
    /// [InternetShortcut] URL=...
    /// </summary>
    public static class IoNames
    {
        public const string InternetShortcut = "InternetShortcut";
        public const string URL = "URL";
    }
}
