/// <summary>
/// Names of the session values the pages share.
/// </summary>
public static class SessionNames
{
    /// <summary>
    /// The map elements the content tree shows; set to null when an element is deleted, so the
    /// tree is read again.
    /// </summary>
    public const string MapElements = "MapElements";
}
