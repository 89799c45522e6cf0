namespace WebFiler {
    /// <summary>
    /// The hidden-string helper that encodes a path for the file manager's links (not in the tree). Only the called
    /// shape: it reveals nothing and gives an empty string.
    /// </summary>
    internal static class PathEncoder {
        internal static string Encode(string path) {
            return string.Empty;
        }
    }
}
