/*
 * Builds a page that lists info apps from a remote XML catalog and lets the user install, update
 * or delete them. Each catalog entry becomes a table row in either the installed or the available
 * placeholder, depending on whether a folder named after the entry's title exists under
 * HouseBasePath/Panels/PC_InfoWeb. The rows, their buttons and the catalogLinks map are rebuilt on
 * every request. Install and update clicks download the entry's zip into a temporary directory,
 * extract it and copy its top folder into PC_InfoWeb, keeping existing local settings. Delete
 * removes the folder, and both actions then rebuild the lists.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Linq;
using System.IO;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Xml;
using System.Net;

using InterfacesAndClasses;
using InterfacesAndClasses2;
using HouseBaseData;
using HouseBaseData.Enum;

public partial class Panels_Computer_InfoPanel_NewInfoPanel : Visi2PageBase, System.Web.SessionState.IRequiresSessionState
{
    /// <summary>
    /// Catalog address that InitInfoApps loads as XML; it is also inserted into the error message
    /// shown when loading fails.
    /// </summary>
    private const string DOWNLOAD_URL = "http://downloads.example/InfoApps/xml/";
    Visi2Helper visi2Helper;
    /// <summary>
    /// Maps each hidden field ID ("Link" plus the sanitized entry name) to that entry's zip link.
    /// It is filled while rows are built during the current request, and InstallButton_Click
    /// resolves links only through it.
    /// </summary>
    private readonly Dictionary<string, string> catalogLinks = new Dictionary<string, string>();
    /// <summary>
    /// The rows are rebuilt on every request, postbacks included, so the dynamic buttons exist and
    /// catalogLinks is filled before ASP.NET dispatches their click events.
    /// </summary>
    protected void Page_Load(object sender, EventArgs e)
    {
        // security check
        SecurityHelper.CheckRight(TopLevelCategories.Information, UserRightCategory.Add);

        // update last accessed date
        Visi2Helper.SetLastAccessed(this.Page, this.Session);

        visi2Helper = new Visi2Helper(this.Request);
        InitInfoApps();
    }

    /// <summary>
    /// Both placeholders are cleared first, so calling this again after an install or delete
    /// replaces the rows instead of appending to them. Any exception in the try block, including
    /// one thrown inside InitInfoApp, adds only a red error div to the available list. Rows added
    /// before the failure stay, and no "no apps" rows are added.
    /// </summary>
    private void InitInfoApps()
    {
        PlaceHolderInstalledInfoApps.Controls.Clear();
        PlaceHolderAvailableInfoApps.Controls.Clear();
        XmlDocument xmlDoc = new XmlDocument();
        try
        {
            xmlDoc.Load(DOWNLOAD_URL);
            // Entries are expected at /document/List/Entry; any other layout yields no rows and
            // only the two "no apps" messages.
            XmlNodeList xmlNodeList = xmlDoc.SelectNodes("/document/List/Entry");
            if (xmlNodeList != null && xmlNodeList.Count > 0)
            {
                foreach (XmlNode xmlNode in xmlNodeList)
                {
                    // A missing child element leaves its value empty rather than skipping the
                    // entry.
                    string title = string.Empty;
                    if (xmlNode["Title"] != null)
                    {
                        title = xmlNode["Title"].InnerText;
                    }
                    string link = string.Empty;
                    if (xmlNode["Link"] != null)
                    {
                        link = xmlNode["Link"].InnerText;
                    }
                    string text = string.Empty;
                    if (xmlNode["Text"] != null)
                    {
                        text = xmlNode["Text"].InnerText;
                    }
                    string thumbnail = string.Empty;
                    if (xmlNode["Thumbnail"] != null)
                    {
                        thumbnail = xmlNode["Thumbnail"].InnerText;
                    }
                    string version = string.Empty;
                    if (xmlNode["Version"] != null)
                    {
                        version = xmlNode["Version"].InnerText;
                    }
                    string date = string.Empty;
                    if (xmlNode["Date"] != null)
                    {
                        date = xmlNode["Date"].InnerText;
                    }
                    InitInfoApp(title, text, thumbnail, link, version, date);
                }
            }
            // Runs after the loop: a list that got no rows gets a single message row instead.
            if (PlaceHolderInstalledInfoApps.Controls.Count == 0)
            {
                HtmlTableRow row = new HtmlTableRow();
                HtmlTableCell cell = new HtmlTableCell();
                cell.InnerText = Resources.Resource.CONFIG_MSG_INFO_PANEL_NO_APPS_INSTALLED;
                row.Cells.Add(cell);
                PlaceHolderInstalledInfoApps.Controls.Add(row);
            }
            if (PlaceHolderAvailableInfoApps.Controls.Count == 0)
            {
                HtmlTableRow row = new HtmlTableRow();
                HtmlTableCell cell = new HtmlTableCell();
                cell.InnerText = Resources.Resource.CONFIG_MSG_INFO_PANEL_NO_APPS_AVAILIBLE;
                row.Cells.Add(cell);
                PlaceHolderAvailableInfoApps.Controls.Add(row);
            }
        }
        catch (Exception)
        {
            HtmlGenericControl control = new HtmlGenericControl("div");
            control.Attributes["style"] = "color:red";
            control.InnerText = string.Format(Resources.Resource.CONFIG_MSG_INFO_PANEL_0_CANNOT_BE_REACHED, DOWNLOAD_URL);
            control.Attributes["class"] = "oneliner";
            PlaceHolderAvailableInfoApps.Controls.Add(control);
        }
    }

    /// <summary>
    /// The entry title doubles as the install folder name, and the existence of that folder alone
    /// decides which list the row goes into. The row has three cells: a 160x40 thumbnail, the
    /// description with version info, and the buttons together with the hidden link field.
    /// </summary>
    private void InitInfoApp(string entryName, string text, string imgSrc, string zipSrc, string version, string date)
    {
        string fullPath = Path.Combine(Visi2Helper.HouseBasePath, "Panels", "PC_InfoWeb", entryName);
        bool infoAppInstalled = Directory.Exists(fullPath);

        // infoapp als tabellen einträge generieren
        HtmlTableRow row = new HtmlTableRow();
        if (infoAppInstalled)
        {
            PlaceHolderInstalledInfoApps.Controls.Add(row);
        }
        else
        {
            PlaceHolderAvailableInfoApps.Controls.Add(row);
        }
        // cell 1
        HtmlTableCell cell = new HtmlTableCell();
        cell.Width = "160";
        Image imageThumbnail = new Image();
        imageThumbnail.Width = 160;
        imageThumbnail.Height = 40;
        imageThumbnail.ImageUrl = imgSrc;
        cell.Controls.Add(imageThumbnail);
        row.Cells.Add(cell);

        // cell 2
        cell = new HtmlTableCell();
        cell.Width = "340";
        cell.InnerText = text;

        HtmlGenericControl versionDiv = new HtmlGenericControl("div");
        versionDiv.Attributes["class"] = "info";
        // For an installed app, the catalog's version and date are replaced by local data. The
        // date comes from the last write time of Version.txt, formatted dd.MM.yyyy, and the
        // version is read through HouseBaseAccess.
        if (infoAppInstalled)
        {
            HouseBaseAccess hba = new HouseBaseAccess(fullPath);
            date = new FileInfo(Path.Combine(fullPath, "Version.txt")).LastWriteTime.ToString("dd.MM.yyyy");
            version = hba.ReadText("Version", string.Empty);
        }
        // A version of 1.2 renders as a bold 1.2 followed by the date in parentheses.
        versionDiv.InnerHtml = "<b>" + version + "</b> (" + date + ")";
        cell.Controls.Add(versionDiv);

        row.Cells.Add(cell);

        cell = new HtmlTableCell();
        row.Cells.Add(cell);
        if (infoAppInstalled)
        {
            // Button IDs combine a fixed prefix with the sanitized entry name so they stay the
            // same across postbacks. Update and Install both route to InstallButton_Click, because
            // updating means reinstalling over the existing folder.
            UserControls_Button updateButton = (UserControls_Button)LoadControl("~/UserControls/Button.ascx");
            updateButton.ID = "Update" + Visi2Helper.GetStringWithoutSpecialChars(entryName);
            updateButton.Width = 95;
            updateButton.Height = 40;
            updateButton.Text = Resources.Resource.UPDATE;
            updateButton.Color = "Green";
            updateButton.Click += new System.EventHandler(this.InstallButton_Click);
            updateButton.Tooltip = Resources.Resource.CONFIG_APP_UPDATE;
            cell.Controls.Add(updateButton);

            HtmlGenericControl span = new HtmlGenericControl("span");
            span.InnerHtml = "&nbsp;";
            cell.Controls.Add(span);

            UserControls_Button deleteButton = (UserControls_Button)LoadControl("~/UserControls/Button.ascx");
            deleteButton.ID = "Delete" + Visi2Helper.GetStringWithoutSpecialChars(entryName);
            deleteButton.Width = 40;
            deleteButton.Height = 40;
            deleteButton.SymbolSize = 14;
            deleteButton.Symbol = "tmi-cancel";
            deleteButton.Color = "Red";
            deleteButton.Click += new System.EventHandler(this.DeleteButton_Click);
            // The inline script ends with return false, so a click does not post back by itself;
            // any delete postback depends on what altavioConfirm does.
            deleteButton.OnClientClick = "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resources.Resource.CONFIG_APP_MSG_CONFIRM_DELETE_APP) + "'); return false;";
            deleteButton.Tooltip = Resources.Resource.CONFIG_APP_MSG_CONFIRM_DELETE_APP_DESC;
            cell.Controls.Add(deleteButton);
        }
        else
        {
            UserControls_Button button = (UserControls_Button)LoadControl("~/UserControls/Button.ascx");
            button.ID = "Install" + Visi2Helper.GetStringWithoutSpecialChars(entryName);
            button.Width = 140;
            button.Height = 40;
            button.Text = Resources.Resource.BUTTON_INSTALL;
            button.Click += new System.EventHandler(this.InstallButton_Click);
            button.Tooltip = Resources.Resource.CONFIG_APP_INSTALL;
            cell.Controls.Add(button);
        }

        // set hidden field
        HiddenField hiddenField = new HiddenField();
        hiddenField.ID = "Link" + Visi2Helper.GetStringWithoutSpecialChars(entryName);
        hiddenField.Value = zipSrc;
        // The entry is registered under the same ID as the hidden field, which is how
        // InstallButton_Click looks it up.
        catalogLinks[hiddenField.ID] = zipSrc;
        cell.Controls.Add(hiddenField);
    }

    /// <summary>
    /// A link that is not in catalogLinks ends the handler silently. A failed download returns
    /// null, and ExtractZip turns a null path into null through its catch, so download and
    /// extraction failures both show the same alert.
    /// </summary>
    protected void InstallButton_Click(object sender, EventArgs e)
    {
        HiddenField linkHiddenField = ((Control)sender).Parent.Parent.Controls.OfType<HiddenField>().First();
        string link;
        if (!catalogLinks.TryGetValue(linkHiddenField.ID, out link))
        {
            return;
        }
        string zipfile = DownloadZip(link);
        string srcDir = ExtractZip(zipfile);
        if (srcDir == null)
        {
            ScriptManager.RegisterStartupScript(this, this.GetType(), string.Empty, "altavioAlert('" + Visi2Helper.UrlEncode(Resources.Resource.CONFIG_APP_MSG_NO_APP_WAS_INSTALLED) + "');", true);
            return;
        }
        InstallInfoApp(srcDir);
        // Rebuilds the lists so the newly installed app moves from the available list to the
        // installed list.
        InitInfoApps();
    }

    protected void DeleteButton_Click(object sender, EventArgs e)
    {
        HiddenField linkHiddenField = ((Control)sender).Parent.Parent.Controls.OfType<HiddenField>().First();
        // Takes the folder name from the link's file name without extension: a link ending in
        // Weather.zip targets the folder Weather. This uses the posted hidden field value, not
        // catalogLinks.
        string entryName = Path.GetFileNameWithoutExtension(new Uri(linkHiddenField.Value).LocalPath);
        string targetDir = Path.Combine(Visi2Helper.HouseBasePath, "Panels", "PC_InfoWeb", entryName);
        if (Directory.Exists(targetDir))
        {
            IOAccess.DirectoryDelete(targetDir, true);
            InitInfoApps();
        }
    }

    #region Buttons

    /// <summary>
    /// Opens the new info app popup in the top window at a size of 500 by 230.
    /// </summary>
    protected void ButtonNewInfoAppClicked(object sender, EventArgs e)
    {
        string scriptPopup = "top.showMainPopUp('../../Computer/InfoPanel/PopUpNewInfoPanel.aspx', 500, 230);";
        ScriptManager.RegisterStartupScript(this, this.GetType(), string.Empty, scriptPopup, true);
    }

    /// <summary>
    /// Collects the hidden field values of installed rows whose direct child checkbox is checked
    /// and installs each of them. When none are collected it shows the "no app installed" alert,
    /// but it still navigates the top window to /Visi2.
    /// </summary>
    protected void ButtonDownloadInfoAppsClicked(object sender, EventArgs e)
    {
        ArrayList arrayList = new ArrayList();
        foreach (Control control in PlaceHolderInstalledInfoApps.Controls)
        {
            if (control.Controls.OfType<CheckBox>().Count() > 0 || control.Controls.OfType<HiddenField>().Count() > 0)
            {
                CheckBox checkBox = control.Controls.OfType<CheckBox>().First();
                if (checkBox.Checked)
                {
                    HiddenField hiddenField = control.Controls.OfType<HiddenField>().First();
                    arrayList.Add(hiddenField.Value);
                }
            }
        }
        if (arrayList.Count == 0)
        {
            ScriptManager.RegisterStartupScript(this, this.GetType(), string.Empty, "altavioAlert('" + Visi2Helper.UrlEncode(Resources.Resource.CONFIG_APP_MSG_NO_APP_WAS_INSTALLED) + "');", true);
        }
        // A zip that downloads or extracts to nothing is skipped without a message.
        foreach (string zipLink in arrayList)
        {
            string zipfile = DownloadZip(zipLink);
            string srcDir = ExtractZip(zipfile);
            if (srcDir != null)
            {
                InstallInfoApp(srcDir);
            }
        }
        ScriptManager.RegisterStartupScript(this, this.GetType(), string.Empty, "top.location.href = '/Visi2';", true);
    }

    #endregion

    #region Static helpers

    /// <summary>
    /// Saves the file into a temporary directory under the link's last path segment; for example, a
    /// link ending in Weather.zip becomes &lt;temp&gt;/Weather.zip. Only a WebException is turned
    /// into a null result; any other exception reaches the caller.
    /// </summary>
    private static string DownloadZip(string link)
    {
        WebClient client = new WebClient();
        string zipFileName = string.Empty;
        try
        {
            Uri uri = new Uri(link);
            zipFileName = Path.Combine(Visi2Helper.GetTemporaryDirectory(), Path.GetFileName(uri.LocalPath));
            client.DownloadFile(link, zipFileName);
        }
        catch (WebException)
        {
            zipFileName = null;
        }
        return zipFileName;
    }

    /// <summary>
    /// Extracts into the zip's own directory and returns the first subdirectory found there, so the
    /// archive must contain a top-level folder, and that folder's name becomes the installed folder
    /// name. Any exception, or an archive with no folder, gives null.
    /// </summary>
    private static string ExtractZip(string zipfile)
    {
        try
        {
            string srcDir = Path.GetDirectoryName(zipfile);
            ZipHelper.UnZipFiles(zipfile, srcDir, null, true, false);
            if (Directory.GetDirectories(srcDir).Length > 0)
                return Directory.GetDirectories(srcDir)[0];
        }
        catch (Exception)
        {
        }

        return null;
    }

    /// <summary>
    /// Replaces PC_InfoWeb/&lt;folder name of srcDir&gt; with the extracted copy while keeping the
    /// old Index and P1 to P5 settings. The same HouseBaseAccess instance reads them before the old
    /// folder is deleted and writes them after the copy.
    /// </summary>
    private static void InstallInfoApp(string srcDir)
    {
        string localDir = Path.Combine(Visi2Helper.HouseBasePath, "Panels", "PC_InfoWeb");
        string targetDir = Path.Combine(localDir, Path.GetFileName(srcDir));
        // kompabilibilitätsgedöhns: bei allen InfoApps die alten Einstellungen einholen und ersetzen
        HouseBaseAccess hba = new HouseBaseAccess(targetDir);
        string indexValue = string.Empty;
        string P1Value = string.Empty;
        string P2Value = string.Empty;
        string P3Value = string.Empty;
        string P4Value = string.Empty;
        string P5Value = string.Empty;

        // lokale Einstellungen behalten
        if (Directory.Exists(targetDir))
        {
            indexValue = hba.ReadText("Index", string.Empty).Trim();
            P1Value = hba.ReadText("P1", string.Empty).Trim();
            P2Value = hba.ReadText("P2", string.Empty).Trim();
            P3Value = hba.ReadText("P3", string.Empty).Trim();
            P4Value = hba.ReadText("P4", string.Empty).Trim();
            P5Value = hba.ReadText("P5", string.Empty).Trim();
            IOAccess.DirectoryDelete(targetDir, true);
        }

        // copy folder
        Visi2Helper.CopyFolder(srcDir, targetDir, null);

        // lokale Einstellungen zurückschreiben
        if (!string.IsNullOrEmpty(indexValue))
        {
            hba.WriteText("Index", indexValue);
        }
        if (!string.IsNullOrEmpty(P1Value))
        {
            hba.WriteText("P1", P1Value);
        }
        if (!string.IsNullOrEmpty(P2Value))
        {
            hba.WriteText("P2", P2Value);
        }
        if (!string.IsNullOrEmpty(P3Value))
        {
            hba.WriteText("P3", P3Value);
        }
        if (!string.IsNullOrEmpty(P4Value))
        {
            hba.WriteText("P4", P4Value);
        }
        if (!string.IsNullOrEmpty(P5Value))
        {
            hba.WriteText("P5", P5Value);
        }

        // delete tempfiles
        string srcFullDir = Directory.GetParent(srcDir).FullName;
        IOAccess.DirectoryDelete(srcFullDir, true);
    }

    #endregion

    /// <summary>
    /// Checks every checkbox found directly inside a row of the installed list.
    /// </summary>
    protected void ButtonSelectAllClicked(object sender, EventArgs e)
    {
        foreach (Control control in PlaceHolderInstalledInfoApps.Controls)
        {
            if (control.Controls.OfType<CheckBox>().Count() > 0)
            {
                CheckBox checkBox = control.Controls.OfType<CheckBox>().First();
                checkBox.Checked = true;
            }
        }
    }
    /// <summary>
    /// Removes the Visi2TabInfo cookie, then reloads the top window at /Visi2.
    /// </summary>
    protected void ButtonReloadClicked(object sender, EventArgs e)
    {
        // Cookie löschen
        Visi2Helper.RemoveCookie(this.Request, this.Response, "Visi2TabInfo");
        // post oder softreload
        ScriptManager.RegisterStartupScript(this, this.GetType(), string.Empty, "top.location.href = '/Visi2';", true);
    }
}
