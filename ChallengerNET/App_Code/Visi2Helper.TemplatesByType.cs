using System;
using System.Collections.Generic;
using System.IO;
using System.Web.UI.WebControls;

public partial class Visi2Helper
{
    /// <summary>
    /// The templates whose folder names start with the prefix (e.g. "Sensors.IADisplays.%.Inputs.") for a device of
    /// the type: each as an item showing the rest of the name, valued by the folder name. A template whose
    /// TemplateType text is set serves only devices of that type; with no type given, every template of the prefix serves.
    /// </summary>
    public static List<ListItem> GetTemplatesByTemplateType(string prefix, string templateType)
    {
        List<ListItem> templates = new List<ListItem>();
        if (!Directory.Exists(TemplatePath))
        {
            return templates;
        }
        List<string> folders = new List<string>(Directory.GetDirectories(TemplatePath));
        folders.Sort(StringComparer.OrdinalIgnoreCase);
        foreach (string folder in folders)
        {
            string name = Path.GetFileName(folder);
            string type = templateType == null ? string.Empty : new InterfacesAndClasses.HouseBaseAccess(folder).ReadText("TemplateType", string.Empty).Trim();
            if (name.Length > prefix.Length && name.StartsWith(prefix, StringComparison.OrdinalIgnoreCase)
                && (type.Length == 0 || string.Equals(type, templateType.Trim(), StringComparison.OrdinalIgnoreCase)))
            {
                templates.Add(new ListItem(name.Substring(prefix.Length), name));
            }
        }
        return templates;
    }
}
