/*
 * Builds an XML PanelControl description for the MMI named in the Panel query string and writes it
 * as text/xml. It emits one MainPanel element with fixed FullScreen, TopMost, ScrollBars, Type and
 * URL properties, then adds extra properties from .txt files in that MMI's
 * Client\PanelControl\MainPanel folder. IsInsideFolder checks the folder path built from the query
 * value, and AddProperty appends each property in call order.
 */
using System;
using System.Web;
using System.IO;
using System.Xml;

public class PanelConfig : Visi2PageBase, System.Web.SessionState.IRequiresSessionState
{
    protected System.Web.Profile.DefaultProfile Profile
    {
        get { return (System.Web.Profile.DefaultProfile)this.Context.Profile; }
    }

    protected ASP.global_asax ApplicationInstance
    {
        get { return (ASP.global_asax)this.Context.ApplicationInstance; }
    }

    protected void Page_Load(object sender, EventArgs e)
    {
        // Used when the Panel parameter is missing or empty.
        string Name = "_default";
        if (!string.IsNullOrEmpty(Request.QueryString["Panel"]))
        {
            Name = Request.QueryString["Panel"];
        }
        // Prepare XML Document
        XmlDocument xmlDoc = new XmlDocument();
        XmlElement panelControl = xmlDoc.CreateElement("PanelControl");
        panelControl.SetAttribute("Panel", Name);
        xmlDoc.AppendChild(panelControl);
        XmlElement panel = xmlDoc.CreateElement("Panel");
        panel.SetAttribute("Name", "MainPanel");
        panelControl.AppendChild(panel);
        AddProperty(panel, "FullScreen", "True");
        AddProperty(panel, "TopMost", "True");
        AddProperty(panel, "ScrollBars", "False");
        AddProperty(panel, "Type", "Panelix.WebPanel.R1");
        // The host comes from the request's Host header, so the client is sent back to the same
        // host name it used.
        AddProperty(panel, "URL", "http://" + Request.ServerVariables["HTTP_HOST"] + "/Visi2/Default.aspx?MMIName=" + Name);
        // Read values of MainPanel
        string MMIsFolder = Visi2Helper.HouseBasePath + "\\Sensors\\MMIs\\";
        string MainPanelFolder = MMIsFolder + Name + "\\Client\\PanelControl\\MainPanel\\";
        // Name comes straight from the query string, so a value such as ..\Other would resolve
        // outside MMIs; such paths are rejected before any file is read.
        if (IsInsideFolder(MMIsFolder, MainPanelFolder) && Directory.Exists(MainPanelFolder))
        {
            foreach (string file in Directory.GetFiles(MainPanelFolder, "*.txt"))
            {
                string name = Path.GetFileNameWithoutExtension(file);
                // The file name becomes the property name and the whole file text, including any
                // trailing newline, becomes the value. For example, Opacity.txt holding 80 gives
                // Name="Opacity" Value="80". Names matching the fixed properties or the geometry
                // keys are skipped case-insensitively, so they cannot override them.
                if (!string.IsNullOrEmpty(name) &&
                    name.ToLower() != "fullscreen" &&
                    name.ToLower() != "topmost" &&
                    name.ToLower() != "scrollbars" &&
                    name.ToLower() != "type" &&
                    name.ToLower() != "url" &&
                    name.ToLower() != "left" &&
                    name.ToLower() != "height" &&
                    name.ToLower() != "top" &&
                    name.ToLower() != "width")
                {
                    AddProperty(panel, name, File.ReadAllText(file));
                }
            }
        }
        // Generate response
        using (StringWriter stringWriter = new StringWriter())
        {
            using (XmlTextWriter xmlWriter = new XmlTextWriter(stringWriter))
            {
                xmlDoc.WriteTo(xmlWriter);
                Response.Clear();
                Response.ContentType = "text/xml";
                Response.Write(stringWriter.ToString());
                // Ends the page here so nothing else is written after the XML.
                Response.End();
            }
        }
    }

    /// <summary>
    /// Re-adding exactly one separator keeps a sibling such as MMIs2 from matching the prefix MMIs.
    /// For example, base C:\H\MMIs\ and path C:\H\MMIs\..\X resolve to C:\H\X, giving false. Paths
    /// that make GetFullPath throw also return false.
    /// </summary>
    private static bool IsInsideFolder(string baseFolder, string path)
    {
        try
        {
            string fullBase = Path.GetFullPath(baseFolder).TrimEnd(Path.DirectorySeparatorChar) + Path.DirectorySeparatorChar;
            string fullPath = Path.GetFullPath(path);
            return fullPath.StartsWith(fullBase, StringComparison.OrdinalIgnoreCase);
        }
        catch (Exception)
        {
            return false;
        }
    }

    /// <summary>
    /// Does nothing when the node has no owner document; otherwise appends a Property element with
    /// Name and Value attributes.
    /// </summary>
    private static void AddProperty(XmlNode node, string name, string value)
    {
        if (node == null || node.OwnerDocument == null)
            return;
        XmlElement property = node.OwnerDocument.CreateElement("Property");
        property.SetAttribute("Name", name);
        property.SetAttribute("Value", value);
        node.AppendChild(property);
    }
}
