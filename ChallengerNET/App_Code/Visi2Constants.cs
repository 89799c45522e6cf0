/// <summary>
/// Virtual paths the pages load controls from.
/// </summary>
public static partial class Visi2Constants
{
    /// <summary>The button control.</summary>
    public const string button = "~/UserControls/Button.ascx";
}
