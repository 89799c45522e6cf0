using System;
using System.Collections;
using System.IO;
using System.Xml;

/// <summary>
/// Reads and writes the XML file that keeps the attributes (columns) chosen for a CSV export, so
/// that the next export can be started with the same choice (CSVExport.aspx, query "template").
/// </summary>
public static partial class ImportExportXmlHelper
{
    private const string ExportRoot = "export";
    private const string AttributeElement = "attribute";

    /// <summary>
    /// The attributes of an export, in column order.
    /// </summary>
    public class ExportSettings
    {
        public ICollection Attributes { get; private set; }

        public ExportSettings(ICollection attributes)
        {
            Attributes = attributes;
        }
    }

    /// <summary>
    /// Whether the (URL-encoded) path names an export XML file.
    /// </summary>
    public static bool IsExportXml(string path)
    {
        try
        {
            XmlDocument document = new XmlDocument();
            document.Load(Visi2Helper.UrlDecode(path));
            return document.DocumentElement != null && document.DocumentElement.Name == ExportRoot;
        }
        catch (Exception)
        {
            return false;
        }
    }

    public static ExportSettings LoadExportXml(string path)
    {
        XmlDocument document = new XmlDocument();
        document.Load(path);
        ArrayList attributes = new ArrayList();
        foreach (XmlNode node in document.DocumentElement.SelectNodes(AttributeElement))
        {
            attributes.Add(node.InnerText);
        }
        return new ExportSettings(attributes);
    }

    public static XmlDocument CreateExportXml(ArrayList attributes)
    {
        XmlDocument document = new XmlDocument();
        document.AppendChild(document.CreateXmlDeclaration("1.0", "utf-8", null));
        XmlElement root = document.CreateElement(ExportRoot);
        document.AppendChild(root);
        foreach (string attribute in attributes)
        {
            XmlElement element = document.CreateElement(AttributeElement);
            element.InnerText = attribute;
            root.AppendChild(element);
        }
        return document;
    }
}
