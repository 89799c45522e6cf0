/// <summary>
/// The string test the insert-element cards (008's CelloCard.PositionAndBackAds) call on their query values.
/// </summary>
public static class StringExtensions
{
    /// <summary>
    /// Whether the text is null, empty or only white space once trimmed.
    /// </summary>
    public static bool IsNullOrTrimEmpty(this string value)
    {
        return value == null || value.Trim().Length == 0;
    }
}
