namespace WebFiler {
    /// <summary>
    /// The hidden-string table of the file manager (not in the tree). Only the called shape: it reveals nothing and
    /// gives an empty string for every index.
    /// </summary>
    internal static class EncryptedStrings {
        internal static string Get(int index) {
            return string.Empty;
        }
    }
}
