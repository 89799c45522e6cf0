using System.Web.UI;

/// <summary>
/// Mono's Control.ID setter leaves the page's table of control names as it was built, so the source buttons
/// InitSources renames ("ButtonSource1" to "Button&lt;source&gt;") are not found under their new names: neither by the
/// click's post data nor by UpdateSourceButtons. .NET renews the table; here a name the table misses is looked up
/// among the page's controls.
/// </summary>
public partial class Panels_Computer_Video_ShowVideo
{
    protected override Control FindControl(string id, int pathOffset)
    {
        return base.FindControl(id, pathOffset) ?? FindRenamed(this, id.Substring(pathOffset));
    }

    private static Control FindRenamed(Control parent, string uniqueId)
    {
        foreach (Control child in parent.Controls)
        {
            if (child.UniqueID == uniqueId)
                return child;
            Control found = FindRenamed(child, uniqueId);
            if (found != null)
                return found;
        }
        return null;
    }
}
