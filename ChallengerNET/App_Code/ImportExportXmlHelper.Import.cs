using System;
using System.Collections;
using System.Collections.Generic;
using System.Xml;

/// <summary>
/// The import side: the XML file that keeps the settings of a CSV import (CSVImport.aspx, query
/// "template"; downloaded from its last step), so that the next import can be started with them.
/// </summary>
public static partial class ImportExportXmlHelper
{
    private const string ImportRoot = "import";

    /// <summary>
    /// The settings of a CSV import as the page's steps choose them.
    /// </summary>
    public class ImportSettings
    {
        /// <summary>
        /// A CSV column (Node) written to a node attribute (Attribute) for node names ending in Suffix.
        /// </summary>
        public class Assignment
        {
            public string Node { get; set; }
            public string Attribute { get; set; }
            public string Suffix { get; set; }
        }

        public string NodeName { get; private set; }
        public string CreateIfNotExist { get; private set; }
        public string OverwriteWithTemplate { get; private set; }
        public DictionaryEntry Filter { get; private set; }
        public string StandardTemplate { get; private set; }
        public string ConditionalTemplate { get; private set; }
        public ArrayList Conditions { get; private set; }
        public List<Assignment> Assignments { get; private set; }
        public DictionaryEntry DeleteNode { get; private set; }
        public string IgnoreEmptyValues { get; private set; }

        public ImportSettings(string nodeName, string createIfNotExist, string overwriteWithTemplate, DictionaryEntry filter,
            string standardTemplate, string conditionalTemplate, ArrayList conditions, List<Assignment> assignments,
            DictionaryEntry deleteNode, string ignoreEmptyValues)
        {
            NodeName = nodeName;
            CreateIfNotExist = createIfNotExist;
            OverwriteWithTemplate = overwriteWithTemplate;
            Filter = filter;
            StandardTemplate = standardTemplate;
            ConditionalTemplate = conditionalTemplate;
            Conditions = conditions;
            Assignments = assignments;
            DeleteNode = deleteNode;
            IgnoreEmptyValues = ignoreEmptyValues;
        }
    }

    /// <summary>
    /// Whether the (URL-encoded) path names an import XML file.
    /// </summary>
    public static bool IsImportXml(string path)
    {
        try
        {
            XmlDocument document = new XmlDocument();
            document.Load(Visi2Helper.UrlDecode(path));
            return document.DocumentElement != null && document.DocumentElement.Name == ImportRoot;
        }
        catch (Exception)
        {
            return false;
        }
    }

    public static ImportSettings LoadImportXml(string path)
    {
        XmlDocument document = new XmlDocument();
        document.Load(path);
        XmlElement root = document.DocumentElement;
        ArrayList conditions = new ArrayList();
        foreach (XmlElement condition in root.SelectNodes("conditions/condition"))
        {
            conditions.Add(new DictionaryEntry(condition.GetAttribute("value"), condition.GetAttribute("template")));
        }
        List<ImportSettings.Assignment> assignments = new List<ImportSettings.Assignment>();
        foreach (XmlElement element in root.SelectNodes("assignments/assignment"))
        {
            ImportSettings.Assignment assignment = new ImportSettings.Assignment();
            assignment.Node = element.GetAttribute("column");
            assignment.Attribute = element.GetAttribute("attribute");
            assignment.Suffix = element.GetAttribute("suffix");
            assignments.Add(assignment);
        }
        return new ImportSettings(Text(root, "nodename"), Text(root, "createifnotexist"), Text(root, "overwritewithtemplate"),
            Entry(root, "filter"), Text(root, "standardtemplate"), Text(root, "conditionaltemplate"), conditions, assignments,
            Entry(root, "deletenode"), Text(root, "ignoreemptyvalues"));
    }

    public static XmlDocument CreateImportXml(ImportSettings settings)
    {
        XmlDocument document = new XmlDocument();
        document.AppendChild(document.CreateXmlDeclaration("1.0", "utf-8", null));
        XmlElement root = document.CreateElement(ImportRoot);
        document.AppendChild(root);
        AddText(root, "nodename", settings.NodeName);
        AddText(root, "createifnotexist", settings.CreateIfNotExist);
        AddText(root, "overwritewithtemplate", settings.OverwriteWithTemplate);
        AddEntry(root, "filter", settings.Filter);
        AddText(root, "standardtemplate", settings.StandardTemplate);
        AddText(root, "conditionaltemplate", settings.ConditionalTemplate);
        XmlElement conditions = AddText(root, "conditions", null);
        foreach (DictionaryEntry entry in settings.Conditions)
        {
            XmlElement condition = AddText(conditions, "condition", null);
            condition.SetAttribute("value", (string)entry.Key);
            condition.SetAttribute("template", (string)entry.Value);
        }
        XmlElement assignments = AddText(root, "assignments", null);
        foreach (ImportSettings.Assignment assignment in settings.Assignments)
        {
            XmlElement element = AddText(assignments, "assignment", null);
            element.SetAttribute("column", assignment.Node);
            element.SetAttribute("attribute", assignment.Attribute);
            element.SetAttribute("suffix", assignment.Suffix);
        }
        AddEntry(root, "deletenode", settings.DeleteNode);
        AddText(root, "ignoreemptyvalues", settings.IgnoreEmptyValues);
        return document;
    }

    private static string Text(XmlElement parent, string name)
    {
        XmlNode node = parent.SelectSingleNode(name);
        return node != null ? node.InnerText : string.Empty;
    }

    private static DictionaryEntry Entry(XmlElement parent, string name)
    {
        XmlElement element = parent.SelectSingleNode(name) as XmlElement;
        return element != null ? new DictionaryEntry(element.GetAttribute("column"), element.GetAttribute("value")) : new DictionaryEntry();
    }

    private static XmlElement AddText(XmlElement parent, string name, string text)
    {
        XmlElement element = parent.OwnerDocument.CreateElement(name);
        if (text != null)
        {
            element.InnerText = text;
        }
        parent.AppendChild(element);
        return element;
    }

    private static void AddEntry(XmlElement parent, string name, DictionaryEntry entry)
    {
        XmlElement element = AddText(parent, name, null);
        element.SetAttribute("column", (string)entry.Key ?? string.Empty);
        element.SetAttribute("value", (string)entry.Value ?? string.Empty);
    }
}
