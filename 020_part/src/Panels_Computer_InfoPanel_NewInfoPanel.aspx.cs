/*
 * Lists the InfoApps offered by a remote XML catalog and lets the user install, update or delete
 * them in the local InfoApps folder. Page_Load rebuilds two tables on every request.
 * Add_TitleInformation puts each catalog entry among the installed rows when a folder with its
 * name exists, and among the available rows otherwise, and records its zip location in
 * _zipLocations under the ID of a hidden field. The click handlers find that hidden field near the
 * clicked button and look the location up through GetCatalogZipLocation. They then run the three
 * install steps in order: download into a temporary directory, extract, and copy over the
 * installed folder while keeping some of its settings.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Drawing;
using System.Web;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Xml;
using System.Linq;
using System.Net;       // needed to download Files
using System.IO;        // needed to create, delete, move, rename Files and Folders
using InterfacesAndClasses;
using InterfacesAndClasses2;

/// <summary>
/// IRequiresSessionState gives the page session state, which Page_Load passes on to
/// Visi2Helper.SetLastAccessed.
/// </summary>
public class Panels_Computer_InfoPanel_NewInfoPanel : Visi2PageBase, System.Web.SessionState.IRequiresSessionState
{
    // page controls
    protected ScriptManager MainScriptManager;
    /// <summary>
    /// Holds one table row per catalog entry whose folder already exists under the InfoApps folder;
    /// the next placeholder holds the rest, and Add_TitleInformation chooses between them.
    /// </summary>
    protected PlaceHolder PlaceHolderInstalledInfoApps;
    protected PlaceHolder PlaceHolderAvailableInfoApps;
    protected ASP.usercontrols_button_ascx ButtonNew;
    protected ASP.usercontrols_button_ascx ButtonReload;
    protected UpdatePanel UpdatePanel;
    protected HtmlForm form;

    // local fiels
    private Visi2Helper _helper;

    // zip locations of the catalog entries, keyed by the ID of their HiddenField
    private readonly Dictionary<string, string> _zipLocations = new Dictionary<string, string>();

    /// <summary>
    /// Returns null for a missing field, a field without ID or an ID not added during this
    /// request's LoadDownloads. The location therefore comes from the freshly read catalog, not
    /// from the value posted back in the hidden field.
    /// </summary>
    private string GetCatalogZipLocation(HiddenField field)
    {
        string location;
        if (field == null || field.ID == null || !_zipLocations.TryGetValue(field.ID, out location))
            return null;
        return location;
    }

    #region page events
    /// <summary>
    /// The rights check runs before anything is built. LoadDownloads runs on postbacks too, because
    /// the dynamically created buttons must exist again, with the same IDs, before ASP.NET raises
    /// their Click events after Load.
    /// </summary>
    protected void Page_Load(object sender, EventArgs e)
    {
        SecurityHelper.CheckRight(Rights.PanelDesigner, null);
        Visi2Helper.SetLastAccessed(this.Page, Session);

        _helper = new Visi2Helper(this.Request);

        LoadDownloads();
    }

    /// <summary>
    /// All three collections are cleared so that a second call in the same request, after an
    /// install or delete, rebuilds the tables instead of appending duplicates.
    /// </summary>
    private void LoadDownloads()
    {
        PlaceHolderInstalledInfoApps.Controls.Clear();
        PlaceHolderAvailableInfoApps.Controls.Clear();
        _zipLocations.Clear();

        try
        {
            // get xml to read available Downloads
            var xmlDoc = new XmlDocument();
            // With no resolver, DTDs or entities referenced by the downloaded catalog are not
            // fetched.
            xmlDoc.XmlResolver = null;
            xmlDoc.Load("http://downloads.example/index.xml");

            // Read all "Title" Nodes with attribute "Name"
            XmlNodeList xmlTitleNodes = xmlDoc.SelectNodes("Downloads/Package/Title[@Name]");
            // Iterate thru all founded "Title" elements
            if (xmlTitleNodes != null && xmlTitleNodes.Count > 0)
            {
                // The XPath keeps only Title elements that carry a Name attribute, but the values
                // below are read from child elements of that Title; a missing child leaves its
                // value empty.
                foreach (XmlNode nodTitle in xmlTitleNodes)
                {
                    string strName = string.Empty;
                    if (nodTitle["Name"] != null)
                        strName = nodTitle["Name"].InnerText;

                    string strLanguage = string.Empty;
                    if (nodTitle["Language"] != null)
                        strLanguage = nodTitle["Language"].InnerText;

                    string strType = string.Empty;
                    if (nodTitle["Type"] != null)
                        strType = nodTitle["Type"].InnerText;

                    string strIcon = string.Empty;
                    if (nodTitle["Icon"] != null)
                        strIcon = nodTitle["Icon"].InnerText;

                    string strZipLocation = string.Empty;
                    if (nodTitle["ZipLocation"] != null)
                        strZipLocation = nodTitle["ZipLocation"].InnerText;

                    string strVersion = string.Empty;
                    if (nodTitle["Version"] != null)
                        strVersion = nodTitle["Version"].InnerText;

                    // Add Title-Information to Panel
                    Add_TitleInformation(strName, strType, strIcon, strZipLocation, strVersion, string.Empty);
                }
            }

            // show info if there are no entry in the list
            if (PlaceHolderInstalledInfoApps.Controls.Count == 0)
            {
                // zero available Downloads
                HtmlTableRow nextRow = new HtmlTableRow();
                // The installed table lists only catalog entries, so an installed app missing from
                // the catalog is not shown; an empty catalog produces both messages.
                HtmlTableCell nextCell = new HtmlTableCell();
                nextCell.InnerText = "Derzeit sind keine Dateien im MediaFolder enthalten";
                nextRow.Cells.Add(nextCell);
                PlaceHolderInstalledInfoApps.Controls.Add(nextRow);
            }

            // show info if there are no entry in the list
            if (PlaceHolderAvailableInfoApps.Controls.Count == 0)
            {
                // zero available Downloads
                HtmlTableRow nextRow = new HtmlTableRow();
                HtmlTableCell nextCell = new HtmlTableCell();
                nextCell.InnerText = "Derzeit sind leider keine InfoApps verfügbar, bitte prüfen Sie Ihre Netzwerk-Verbindung. Sie brauchen eine aktive Verbindung zum Internet um die Informations-Applikationen herunterzuladen.";
                nextRow.Cells.Add(nextCell);
                PlaceHolderAvailableInfoApps.Controls.Add(nextRow);
            }
        }
        catch (Exception)
        {
            // no internet connection
            HtmlGenericControl noInternetConnectionError = new HtmlGenericControl("div");
            // Any exception lands here, including file system or control loading errors thrown
            // while rows are built, so rows added before the failure stay on the page next to this
            // message.
            noInternetConnectionError.Attributes["align"] = "center";
            noInternetConnectionError.InnerText = "Sie haben zurzeit leider keine aktive Internetverbindung.\nBitte stellen Sie sicher dass Ihr Gerät Zugang zum Internet hat.\n" +
                                                  "Sie brauchen eine aktive Verbindung zum Internet um die Informations-Applikationen herunterzuladen.";
            noInternetConnectionError.Attributes["style"] = @"font-weight:bold; text-align:left; font-size:15px; font-family:Arial; color:RED;";
            PlaceHolderAvailableInfoApps.Controls.Add(noInternetConnectionError);
        }
    }

    /// <summary>
    /// The caller passes the catalog's Type value as strTitle, and it becomes the visible title
    /// text. The entry counts as installed only when a folder named exactly strName exists, so the
    /// catalog Name has to match the folder name that InstallButtonClickedStep3 creates.
    /// </summary>
    private void Add_TitleInformation(string strName, string strTitle, string strIcon, string pstrMediaZipLocation, string strVersion, string strLastModify)
    {
        // name of the destination folder is the name of the media without extension
        string strLoadedProjectPath = System.IO.Path.Combine(Visi2Helper.HouseBasePath, Cons.UserMediasFolderName, Cons.InfoApps, strName);

        // true if the file already exists
        bool bAlreadyLoaded = Directory.Exists(strLoadedProjectPath);

        // define Tablerow
        HtmlTableRow nextRow = new HtmlTableRow();

        // distinct loaded and not loaded case
        if (bAlreadyLoaded)
        {
            // Add Row to installed HW Projects
            PlaceHolderInstalledInfoApps.Controls.Add(nextRow);
        }
        else
        {
            // Add Row to not installed HW Projects
            PlaceHolderAvailableInfoApps.Controls.Add(nextRow);
        }

        // first cell will have the image
        HtmlTableCell nextCell = new HtmlTableCell();
        nextCell.Width = "250px";
        System.Web.UI.WebControls.Image nextImage = new System.Web.UI.WebControls.Image();
        nextImage.Width = Unit.Pixel(160);
        nextImage.Height = Unit.Pixel(40);

        // The catalog's Icon text is used directly as the image URL.
        nextImage.ImageUrl = strIcon;

        // add image to cell
        nextCell.Controls.Add(nextImage);

        // add cell to the row
        nextRow.Cells.Add(nextCell);

        // second cell will have text information and buttons
        nextCell = new HtmlTableCell();
        nextCell.Width = "50%";

        // add first line: project title
        nextCell.InnerText = strTitle;

        // add second line: version and last change
        HtmlGenericControl detailLine = new HtmlGenericControl("div");
        detailLine.Attributes["class"] = "ItemDesciption";

        // if project loaded, show the installed version and the time of the last change
        if (bAlreadyLoaded)
        {
            // For installed entries the catalog version is replaced by the version stored in the
            // installed project's configuration.
            HouseBaseAccess HbA = new HouseBaseAccess(strLoadedProjectPath);
            // The last change is the write time of the configuration file at
            // <project>\<HouseBaseFolderName>\<CONFIG_FILE_NAME>, not of the folder itself.
            DateTime dtFileInfo = new System.IO.FileInfo(Path.Combine(strLoadedProjectPath, Cons.HouseBaseFolderName + @"\" + HouseBaseAccess.CONFIG_FILE_NAME)).LastWriteTime;
            // For example, a file last written at 14:05 on the 3rd of March 2021 is shown as
            // 03.03.2021 14:05.
            strLastModify = dtFileInfo.ToString("dd.MM.yyyy HH:mm");
            strVersion = HbA.ReadText(Cons.VersionIdentifier, String.Empty);
        }

        // Both values are HTML-encoded because InnerHtml is used. For entries not yet installed,
        // strLastModify is the empty string the caller passed.
        detailLine.InnerHtml = "Version: " + HttpUtility.HtmlEncode(strVersion) + @", Letzte Änderung : " + HttpUtility.HtmlEncode(strLastModify) + "<br>";

        // add the detail line to the cell
        nextCell.Controls.Add(detailLine);

        nextRow.Cells.Add(nextCell);

        // third cell will have command buttons
        nextCell = new HtmlTableCell();

        nextRow.Cells.Add(nextCell);

        // add button and command to the cell
        if (bAlreadyLoaded)
        {
            // IDs are derived from the entry name, so the same button receives the same ID on the
            // next request and its postback can be routed to the handler.
            var reinstallButton = (UserControls_Button)LoadControl(UserControlsBaseUrl + "button.ascx");
            reinstallButton.ID = "Reinstall_" + Visi2Helper.GetStringWithoutSpecialChars(strName);
            reinstallButton.Width = 95;
            reinstallButton.Height = 40;
            reinstallButton.Text = "Update";
            reinstallButton.Color = "#004793";
            // Update and Install share one handler; InstallButtonClickedStep3 tells a fresh
            // install from an update by whether the target folder exists.
            reinstallButton.Click += new EventHandler(InstallButton_Click);
            reinstallButton.Tooltip = "Aktualisieren Sie die InfoApp";
            nextCell.Controls.Add(reinstallButton);

            // monitor
            var splitter = new HtmlGenericControl("span");
            splitter.InnerHtml = "&nbsp";

            // add splitter to cell
            nextCell.Controls.Add(splitter);


            var deleteButton = (UserControls_Button)LoadControl(UserControlsBaseUrl + "button.ascx");
            deleteButton.ID = "Uninstall_" + Visi2Helper.GetStringWithoutSpecialChars(strName); ;
            deleteButton.Width = 40;
            deleteButton.Height = 40;
            deleteButton.Symbol = "B";
            deleteButton.Color = "#676767";
            deleteButton.Click += new EventHandler(DeleteButton_Click);
            // If the user cancels the browser confirm dialog, the function returns false and no
            // postback is sent.
            deleteButton.OnClientClick = "return confirm('Wollen Sie diese Anwendung wirklich löschen?')";
            deleteButton.Tooltip = "Löschen Sie die InfoApp aus dem lokalen Flash Speicher.";
            nextCell.Controls.Add(deleteButton);
        }
        else
        {
            var installButton = (UserControls_Button)LoadControl(UserControlsBaseUrl + "button.ascx");
            installButton.ID = "Install_" + Visi2Helper.GetStringWithoutSpecialChars(strName);
            installButton.Width = 140;
            installButton.Height = 40;
            installButton.Text = "Installieren";
            installButton.Click += new EventHandler(InstallButton_Click);
            installButton.Tooltip = "Installieren Sie die InfoApp";
            nextCell.Controls.Add(installButton);
        }


        // location of the zip file to download
        HiddenField mediaZipLocation = new HiddenField();
        // This hidden field sits in the same cell as the buttons, and its ID is the key the click
        // handlers use to find the zip location.
        mediaZipLocation.ID = "DownloadPath_" + Visi2Helper.GetStringWithoutSpecialChars(strName);
        mediaZipLocation.Value = pstrMediaZipLocation;
        // Entries whose names reduce to the same string after special characters are removed share
        // one key, and the later entry overwrites the earlier location.
        _zipLocations[mediaZipLocation.ID] = pstrMediaZipLocation;

        // add HiddenField to cell
        nextCell.Controls.Add(mediaZipLocation);
    }

    /// <summary>
    /// Runs after Page_Load has rebuilt the rows, so _zipLocations already holds the current
    /// catalog's locations. The handler takes the first HiddenField found two parent levels above
    /// the sender and installs from its location. Unknown fields install nothing, but the lists are
    /// still rebuilt.
    /// </summary>
    protected void InstallButton_Click(object sender, EventArgs e)
    {
        IEnumerable<HiddenField> FilesToDelete = ((Control)sender).Parent.Parent.Controls.OfType<HiddenField>();
        HiddenField button = FilesToDelete.First();

        string location = GetCatalogZipLocation(button);
        if (location != null)
        {
            string temporaryDirPath = InstallButtonClickedStep1(location);
            // Each step receives the previous step's result; a null or empty result makes step 3
            // return without changing anything.
            string installedDirPath = InstallButtonClickedStep2(temporaryDirPath);
            InstallButtonClickedStep3(installedDirPath);
        }

        // Rebuilding after the install moves the entry's row from the available table to the
        // installed one.
        LoadDownloads();
    }

    /// <summary>
    /// Deletes the installed folder of the entry whose hidden field is found two parent levels
    /// above the clicked button; nothing happens if the location or the folder is missing.
    /// </summary>
    protected void DeleteButton_Click(object sender, EventArgs e)
    {
        IEnumerable<HiddenField> FilesToDelete = ((Control)sender).Parent.Parent.Controls.OfType<HiddenField>();
        HiddenField button = FilesToDelete.First();

        string location = GetCatalogZipLocation(button);
        if (location == null)
            return;

        // The folder name is taken from the zip file name. For example, a location ending in
        // /apps/Weather.zip gives Weather, so this only matches when the zip name equals the
        // installed folder name.
        string name = Path.GetFileNameWithoutExtension(new Uri(location).LocalPath);
        string path = Path.Combine(Visi2Helper.HouseBasePath, Cons.UserMediasFolderName, Cons.InfoApps, name);

        if (Directory.Exists(path))
        {
            // Deletion is recursive, so the settings kept in the folder are lost as well, unlike
            // an update.
            Directory.Delete(path, true);   // deletes directory with all Files in it

            LoadDownloads();
        }
    }

    protected void ButtonNewInfoAppClicked(object sender, EventArgs e)
    {
        // Registers NewInfoAppIDE('') to run in the browser once the response has loaded.
        string strScript = "NewInfoAppIDE('')";
        ScriptManager.RegisterStartupScript(this, this.GetType(), string.Empty, strScript, true);
    }

    /// <summary>
    /// Collects the zip locations of the installed rows whose first CheckBox child is checked,
    /// installs each one through the same three steps, and then reloads the page in the parent
    /// frame.
    /// </summary>
    protected void ButtonDownloadInfoAppsClicked(object sender, EventArgs e)
    {
        // handle InstalledInfoApps download
        ArrayList lstDownloads = new ArrayList();

        foreach (Control c in PlaceHolderInstalledInfoApps.Controls)
        {
            if (c.Controls.OfType<CheckBox>().Count() > 0 || c.Controls.OfType<HiddenField>().Count() > 0)
            {
                var checkBox = c.Controls.OfType<CheckBox>().First();

                if (checkBox.Checked)
                {
                    var mediaZipLocation = c.Controls.OfType<HiddenField>().First();

                    string location = GetCatalogZipLocation(mediaZipLocation);
                    if (location != null)
                        lstDownloads.Add(location);
                }
            }
        }

        // All startup scripts here use the same type and the empty key. Once the alert is
        // registered, the later window.open registration counts as a duplicate and is not emitted,
        // so the page is not reloaded in that case.
        if (lstDownloads.Count == 0)
            ScriptManager.RegisterStartupScript(this, this.GetType(), string.Empty, @"alert(""Sie haben keine Projekte ausgewählt."");", true);

        foreach (string strMediaZipLocation in lstDownloads)
        {
            string temporaryDirPath = InstallButtonClickedStep1(strMediaZipLocation);
            string installedDirPath = InstallButtonClickedStep2(temporaryDirPath);
            InstallButtonClickedStep3(installedDirPath);
        }

        ScriptManager.RegisterStartupScript(this, this.GetType(), string.Empty, @"window.open(""NewInfoPanel.aspx"", ""_parent"");", true);
    }

    /// <summary>
    /// Downloads the zip into a temporary directory and returns the local file path. A failed
    /// download is swallowed, but the path is still returned, so the next step finds no file and
    /// returns null.
    /// </summary>
    static string InstallButtonClickedStep1(string mediaZipLocation)
    {
        WebClient wc = new WebClient();
        string uri = string.Empty;

        try
        {
            // An empty or malformed location throws from the Uri constructor here, and that
            // exception is not a WebException, so it leaves this method.
            Uri u = new Uri(mediaZipLocation);

            // Only the last segment of the URL path is kept; for example, a location ending in
            // /apps/Weather.zip is saved as Weather.zip in the temporary directory.
            uri = Path.Combine(Visi2Helper.GetTemporaryDirectory(), Path.GetFileName(u.LocalPath));

            wc.DownloadFile(mediaZipLocation, uri);
        }
        catch (WebException)
        {
            // download failed, e.g. no internet connection
        }

        return uri;
    }

    /// <summary>
    /// Extracts the zip next to itself and returns the first subdirectory found there. Any failure
    /// during extraction or listing, for example after a download that did not happen, ends in
    /// null.
    /// </summary>
    static string InstallButtonClickedStep2(string downloadedFile)
    {
        try
        {
            string temporaryDirPath = Path.GetDirectoryName(downloadedFile);
            ZipHelper.UnZipFiles(downloadedFile, temporaryDirPath, null, true);

            // Only the first folder listed is used, so the archive is expected to hold one
            // top-level folder, whose name becomes the installed folder name.
            if (Directory.GetDirectories(temporaryDirPath).Length > 0)
            {
                return Directory.GetDirectories(temporaryDirPath)[0];
            }
        }
        catch (Exception)
        {
            // do nothing
        }

        return null;
    }

    /// <summary>
    /// Replaces InfoApps\&lt;extracted folder name&gt; with the extracted folder. It first reads
    /// six settings from an existing installation and writes the non-empty ones back into the new
    /// copy, so an update keeps them while a fresh install keeps the packaged values.
    /// </summary>
    static void InstallButtonClickedStep3(string installedDirPath)
    {
        // nothing was downloaded or extracted
        if (string.IsNullOrEmpty(installedDirPath))
            return;

        // path to the InfoApps folder
        string mediaFolderPath = Path.Combine(Visi2Helper.HouseBasePath, Cons.UserMediasFolderName, Cons.InfoApps);

        // final path of the Projectfolder
        string hardwareProjectOnHouseBase = Path.Combine(mediaFolderPath, Path.GetFileName(installedDirPath));

        // Load HouseBase File
        HouseBaseAccess houseBaseFile = new HouseBaseAccess(hardwareProjectOnHouseBase);

        // settings of a previous installation
        string strGrenze = string.Empty;
        // These stay empty on a fresh install, so none of them is written back below.
        string strDef1 = string.Empty;
        string strSelectedDef = string.Empty;
        string strDef2 = string.Empty;
        string strDef3 = string.Empty;
        string strDef4 = string.Empty;
            
        // if not new Install get some information
        if (Directory.Exists(hardwareProjectOnHouseBase))
        {
            // Read  from old file

            strGrenze = houseBaseFile.ReadText("Grenze", String.Empty).Trim();
            strDef1 = houseBaseFile.ReadText("Def1", String.Empty).Trim();
            strSelectedDef = houseBaseFile.ReadText("SelectedDef", String.Empty).Trim();
            strDef2 = houseBaseFile.ReadText("Def2", String.Empty).Trim();
            strDef3 = houseBaseFile.ReadText("Def3", String.Empty).Trim();
            strDef4 = houseBaseFile.ReadText("Def4", String.Empty).Trim();

            // The old folder is deleted only after its settings have been read into the local
            // strings.
            Directory.Delete(hardwareProjectOnHouseBase, true);
        }

        // copy the extracted folder to its destination
        Visi2Helper.CopyFolder(installedDirPath, hardwareProjectOnHouseBase, null);
           

        //write old Config back to new file 
        if (!String.IsNullOrEmpty(strGrenze))
            houseBaseFile.WriteText("Grenze", strGrenze);
        if (!String.IsNullOrEmpty(strDef1))
            houseBaseFile.WriteText("Def1", strDef1);
        if (!String.IsNullOrEmpty(strSelectedDef))
            houseBaseFile.WriteText("SelectedDef", strSelectedDef);
        if (!String.IsNullOrEmpty(strDef2))
            houseBaseFile.WriteText("Def2", strDef2);
        if (!String.IsNullOrEmpty(strDef3))
            houseBaseFile.WriteText("Def3", strDef3);
        if (!String.IsNullOrEmpty(strDef4))
            houseBaseFile.WriteText("Def4", strDef4);

        // delete the temporary folder
        string mediaFilesFolder = Directory.GetParent(installedDirPath).FullName;
        // The parent of the extracted folder is the temporary directory from step 1, so this
        // removes the downloaded zip and all extracted files.
        Directory.Delete(mediaFilesFolder, true);
    }

    #endregion

    #region toolbar events for Computer InfoPanel
    /// <summary>
    /// Sets the first CheckBox child of every installed row; rows without one are skipped.
    /// </summary>
    protected void ButtonSelectAllClicked(object sender, EventArgs e)
    {
        foreach(Control c in PlaceHolderInstalledInfoApps.Controls)
        {
            if(c.Controls.OfType<CheckBox>().Count() > 0)
            {
                var checkBox = c.Controls.OfType<CheckBox>().First();
                checkBox.Checked = true;
            }
        }
    }

    /// <summary>
    /// Removes the AccessedHardwareProject cookie and then lets the browser reopen
    /// NewInfoPanel.aspx in the parent frame, which runs a fresh Page_Load.
    /// </summary>
    protected void ButtonReloadClicked(object sender, EventArgs e)
    {
        // remove the cookie and reload page (without clicking on it!)
        Visi2Helper.RemoveCookie(this.Request, this.Response, "AccessedHardwareProject");

        // script row on startup after loading the page
        ScriptManager.RegisterStartupScript(this, this.GetType(), string.Empty, @"window.open(""NewInfoPanel.aspx"", ""_parent"");", true);
    }
    #endregion
}
