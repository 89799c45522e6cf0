namespace StringDecryption
{
    /// <summary>
    /// The part's hidden-string helper, which is not in the tree. Only the called shape: the
    /// hidden strings are not decoded, every id gives an empty string.
    /// </summary>
    internal static class StringDecryptor
    {
        internal static string Decrypt(int id)
        {
            return string.Empty;
        }
    }
}
