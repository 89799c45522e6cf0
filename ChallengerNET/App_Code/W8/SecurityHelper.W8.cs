using System;

/// <summary>
/// The rights checks the W8 pages call (messages, memos, status).
/// </summary>
public static partial class SecurityHelper
{
    // CheckRight(string) and CheckRight(string, string) as W2's kit writes them (the copy kept at
    // the merge is W2's).

    /// <summary>
    /// Stops the request when the terminal may not use the right.
    /// </summary>
    public static void CheckRight(string right)
    {
        if (!HasRight(right))
        {
            throw new UnauthorizedAccessException(right);
        }
    }

    /// <summary>
    /// The same for a right about one element (the right's name followed by the element's);
    /// none given checks the right alone.
    /// </summary>
    public static void CheckRight(string right, string element)
    {
        CheckRight(right + element);
    }

    /// <summary>
    /// Whether the terminal may use a right about one element (the right's name followed by the
    /// element's); none given asks for the right alone.
    /// </summary>
    public static bool HasRight(string right, string element)
    {
        return HasRight(right + element);
    }
}
