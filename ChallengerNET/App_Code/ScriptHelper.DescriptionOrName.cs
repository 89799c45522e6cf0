using System.Web.UI.WebControls;

public static partial class ScriptHelper
{
    /// <summary>
    /// The list entry of a node given by its name (the panel element editor's camera list): shown and
    /// chosen by its name, as no node path comes with it to read a description from.
    /// </summary>
    public static ListItem GetDescriptionOrName(string name)
    {
        return new ListItem(name, name);
    }
}
