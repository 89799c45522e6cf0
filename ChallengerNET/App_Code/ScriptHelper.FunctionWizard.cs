using System.Collections.Generic;
using System.IO;
using System.Web.UI.WebControls;

public static partial class ScriptHelper
{
    /// <summary>
    /// The sub folders (nodes) of <paramref name="path"/> matching <paramref name="pattern"/>
    /// (the script assistant's list, InterfacesAndClasses2).
    /// </summary>
    public static ListItem[] GetDirsFromLocation(string path, string pattern)
    {
        return InterfacesAndClasses2.ScriptRunner.ScriptHelper.GetDirsFromLocation(path, pattern);
    }

    /// <summary>
    /// The entries of a list property such as InGroups (the script assistant's list,
    /// InterfacesAndClasses2).
    /// </summary>
    public static ListItem[] GetValuesFromFile(string path, string fileName)
    {
        return InterfacesAndClasses2.ScriptRunner.ScriptHelper.GetValuesFromFile(path, fileName);
    }

    /// <summary>
    /// The choices of a help window (HlpWindowChoice): the nodes at <paramref name="location"/> in
    /// the data root (the site's one when <paramref name="houseBasePath"/> is empty), below the
    /// values of the inputs it is linked to, when given.
    /// </summary>
    public static ListItem[] GetHlpWindowChoice(string location, string varName, string houseBasePath, string linkedValue, string secondLinkedValue)
    {
        string path = Path.Combine(string.IsNullOrEmpty(houseBasePath) ? Visi2Helper.HouseBasePath : houseBasePath, location.Replace('\\', '/'));
        foreach (string linked in new[] { linkedValue, secondLinkedValue })
        {
            if (!string.IsNullOrEmpty(linked))
            {
                path = Path.Combine(path, linked.Replace("\"", string.Empty).Replace("\\", string.Empty));
            }
        }
        return GetDirsFromLocation(path, "*");
    }

    /// <summary>
    /// A function's caption with each of its parameter names replaced by what the user chose for
    /// it (the shown text where there is one); names without a choice stay.
    /// </summary>
    public static string CreateCaption(string caption, List<string> parameterNames, List<string> userInput, List<string> displayedInput)
    {
        if (string.IsNullOrEmpty(caption) || parameterNames == null)
        {
            return caption;
        }
        for (int i = 0; i < parameterNames.Count; i++)
        {
            string shown = i < displayedInput.Count && displayedInput[i] != null ? displayedInput[i] : i < userInput.Count ? userInput[i] : null;
            if (!string.IsNullOrEmpty(parameterNames[i]) && shown != null)
            {
                caption = caption.Replace(parameterNames[i], shown);
            }
        }
        return caption;
    }
}
