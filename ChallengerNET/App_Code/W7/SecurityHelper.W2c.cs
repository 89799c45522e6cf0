using System;

/// <summary>
/// CheckRight(string) and CheckRight(string, string) as W2c's kit writes them in SecurityHelper.cs
/// (not yet on this branch); at the merge W2c's copy is kept and this file goes.
/// </summary>
public static partial class SecurityHelper
{
    /// <summary>
    /// Stops the request when the terminal may not use the right, e.g. "Identity_Show".
    /// </summary>
    public static void CheckRight(string right)
    {
        if (!HasRight(right))
        {
            throw new UnauthorizedAccessException(right);
        }
    }

    /// <summary>
    /// The same for a right about one element; none given checks the right alone.
    /// </summary>
    public static void CheckRight(string right, string element)
    {
        CheckRight(right + element);
    }
}
