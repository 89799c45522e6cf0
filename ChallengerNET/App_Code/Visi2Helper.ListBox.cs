/// <summary>
/// The members of the site helper that the media zone's configuration (164's ConfigMediaTube) calls.
/// </summary>
public partial class Visi2Helper
{
    /// <summary>
    /// Selects (or adds) the list's item for a stored number (ConfigMediaTube's sound device and speaker).
    /// </summary>
    public static void ListBoxSelectOrInsertValue(System.Web.UI.WebControls.ListControl listBox, int value)
    {
        ListBoxSelectOrInsertValue(listBox, value.ToString());
    }
}
