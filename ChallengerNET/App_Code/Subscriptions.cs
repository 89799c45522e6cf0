/// <summary>
/// The subscriptions a house can buy, as <see cref="SecurityHelper.HasSubscription(string)"/>
/// takes them.
/// </summary>
public static partial class HBSubscription
{
    /// <summary>
    /// Programs of one's own (the start program on the System page).
    /// </summary>
    public const string HB_HASOPENPRG = "HB_HASOPENPRG";
}

/// <summary>
/// The levels of a subscription code.
/// </summary>
public enum IXCodeExpireLevel
{
    None,
    Full
}
