/// <summary>
/// The query suffix ConfigIdentity.aspx (135) appends to its style sheet addresses, so that a new
/// release is not served from the browser cache; the other pages write the same revision
/// ("?rev16382") into their markup.
/// </summary>
public static class CacheControl
{
    public const string CSS = "?rev16382";
}
