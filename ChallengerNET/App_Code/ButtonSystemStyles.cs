/// <summary>
/// Colours of ~/UserControls/Button.ascx (its Color property) for the system pages (104).
/// </summary>
public static class ColorButtonSystemEnum
{
    public const string grey = "Grey";
}

/// <summary>
/// Text sizes of ~/UserControls/Button.ascx (its TextSize property) for the system pages (104),
/// the size the neighbouring pages give their small buttons.
/// </summary>
public static class TextSizeButtonSystemEnum
{
    public const string normal = "13";
}
