namespace StringProtection
{
    /// <summary>
    /// Declaration of the hidden-string helper that AssemblyLoading.EmbeddedAssemblyResolver calls;
    /// the hidden strings are not part of this build, so every lookup gives an empty string.
    /// </summary>
    internal static class StringDecryptor
    {
        internal static string GetString(int id)
        {
            return "";
        }
    }
}
