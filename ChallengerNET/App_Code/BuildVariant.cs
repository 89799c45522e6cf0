/// <summary>
/// The product variants a house's subscription can enable, as
/// <see cref="SecurityHelper.HasSubscription(string)"/> takes them.
/// </summary>
public static class BuildVariant
{
    /// <summary>
    /// The script assistant's overlay on the custom program rows.
    /// </summary>
    public const string AllowBrilevo = "AllowBrilevo";
}
