namespace StringResources
{
    /// <summary>
    /// Declaration of the hidden-string table that Res_Pics calls; the hidden strings are not part of
    /// this build, so every lookup gives an empty string.
    /// </summary>
    internal static class StringTable
    {
        internal static string GetString(int id)
        {
            return "";
        }
    }
}
