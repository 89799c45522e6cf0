/*
 * Manages a web panel with two ways of updating radio station lists, plus the folders of stations
 * gathered for the player. On each load it checks the access right, sets two folder paths, lists
 * downloaded packages, shows the crawler's status and counts the played station folders. The crawl
 * runs on a background thread and talks to the page only through values stored via HouseBaseAccess
 * in the RadioUpdateShaker folder: an active flag, counters and a German-only setting, which later
 * page loads read back. The download path fills a list box from an XML index on the first request,
 * then downloads, unzips and moves covers for the selected package on another background thread.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Threading;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Xml;
using App_Code;
using App_Code.Media.RadioUpdate;
using InterfacesAndClasses;
using Media.RadioUpdate;

public partial class Panels_Computer_Media_RadioUpdate : Visi2PageBase
{
    /// <summary>
    /// FillListBox downloads this index, and each radiostation entry's file value becomes a list
    /// box option.
    /// </summary>
    public const string AltaVioRadioUpdateXmlUrl = "http://downloads.example/radiostations/xml/";
    /// <summary>
    /// Upper bound on crawl iterations in UpdateRadioShaker. Being static, it is shared by every
    /// instance of the page.
    /// </summary>
    protected static int RadioshakerNbrIterations = 2000;
    /// <summary>
    /// Set in Page_Load; every other method builds its paths on it, so Page_Load must run first.
    /// </summary>
    private string _sRadioUpdatePath;
    /// <summary>
    /// GetPlayedRadioStations scans this folder.
    /// </summary>
    private string _sRadioUpdatePathPlayed;

    protected void Page_Load(object sender, EventArgs e)
    {
        // The right check comes before any folder is read or created.
        SecurityHelper.CheckRight("Access_Panel", null);

        Visi2Helper.SetLastAccessed(Page, Session);
        // Both paths are set before the try block because all three calls below depend on them.
        _sRadioUpdatePath = Path.Combine(Visi2Helper.HouseBasePath, "4VISU", "Media", "RadioUpdate");
        _sRadioUpdatePathPlayed = Path.Combine(Visi2Helper.HouseBasePath, "4VISU", "Media", @"RadioStations\Played");
        try
        {
            // CollectRadioUpdateFiles also fills the list box, but only on the first request.
            CollectRadioUpdateFiles();
            UpdateInfoLabelAndButtonStates();
            UpdatePlayerInfoAndButtonState();
        }
        catch (Exception error) { throw error; }
    }
    private void UpdateInfoLabelAndButtonStates()
    {
        // Creates the crawler folder before HouseBaseAccess reads from it. CollectRadioUpdateFiles
        // skips this folder when it lists packages.
        string sRadioUpdatePath = Path.Combine(_sRadioUpdatePath, "RadioUpdateShaker");
        if (!Directory.Exists(sRadioUpdatePath))
            Directory.CreateDirectory(sRadioUpdatePath);
        var oRadioUpdateAccess = new HouseBaseAccess(sRadioUpdatePath);
        // The crawl thread writes "true", and its finally block or the cancel button writes
        // "false". A missing value reads as "false".
        bool bRadioUpdateShakerActive = oRadioUpdateAccess.ReadBooleanText("ButtonUpdateRadioShakerActive", "false");
        if (bRadioUpdateShakerActive)
        {
            // While a crawl is active, shows the counters it writes after each iteration. A
            // counter not yet written shows "0".
            InfoUpdateRadioShaker.Text = "Sender: " + oRadioUpdateAccess.ReadText("ButtonUpdateRadioShakerCount", "0") + "<br/>";
            InfoUpdateRadioShaker.Text += "New: " + oRadioUpdateAccess.ReadText("ButtonUpdateRadioShakerCountNew", "0") + "<br/>";
            InfoUpdateRadioShaker.Text += "Updated: " + oRadioUpdateAccess.ReadText("ButtonUpdateRadioShakerCountUpdated", "0") + "<br/>";
            InfoUpdateRadioShaker.Text += "Iteration: " + oRadioUpdateAccess.ReadText("ButtonUpdateRadioShakerCountIteration", "0") + "<br/>";
        }
        else
        {
            // When no crawl is active, falls back to the last saved List.xml, which is written
            // every 100 iterations and at the end.
            var oFileInfo = new FileInfo(Path.Combine(sRadioUpdatePath, "List.xml"));
            if (oFileInfo.Exists)
            {
                InfoUpdateRadioShaker.Text = "Sender: " + RadioStationsXmlHelper.GetNumberOfRadiostationsInListXml(oFileInfo.FullName) + "<br/>";
                InfoUpdateRadioShaker.Text += "LastWrite: " + oFileInfo.LastWriteTime + "<br/>";
            }
            else
                InfoUpdateRadioShaker.Text = "NoFilesAvailable";
        }
        UpdateRadioShakerButtonStates(bRadioUpdateShakerActive);
    }
    protected void ButtonUpdateRadioShakerClick(object sender, EventArgs e)
    {
        var oRadioUpdateAccess = new HouseBaseAccess(Path.Combine(_sRadioUpdatePath, "RadioUpdateShaker"));
        // The crawl thread reads this stored value, not the control, and takes "true" if it is
        // missing.
        oRadioUpdateAccess.WriteText("CheckBoxRadioShakerGermanOnly", CheckBoxRadioShakerGermanOnly.Checked.ToString());
        // A missing flag reads as "false" here, so the click returns without starting a crawl only
        // while one is marked active; the checkbox value is stored first either way.
        if (oRadioUpdateAccess.ReadBooleanText("ButtonUpdateRadioShakerActive", "false"))
            return;

        // The flag is still false here, because the thread sets it, so this response still shows
        // the start div.
        UpdateInfoLabelAndButtonStates();

        // The background thread lets the request return at once while the crawl goes on.
        var thRadioUpdateShaker = new Thread(UpdateRadioShaker) { IsBackground = true };
        thRadioUpdateShaker.Start();
        ScriptManager.RegisterStartupScript(this, GetType(), string.Empty, "HideQuestionDialog();", true);
    }
    private void UpdateRadioShaker()
    {
        // Runs on the worker thread and uses _sRadioUpdatePath as set by the Page_Load of the
        // request that started it.
        string sRadioUpdatePath = Path.Combine(_sRadioUpdatePath, "RadioUpdateShaker");
        var oRadioUpdateAccess = new HouseBaseAccess(sRadioUpdatePath);

        try
        {
            // Marking the crawl active first makes a second start click return early, and later
            // loads show the live counters.
            oRadioUpdateAccess.WriteText("ButtonUpdateRadioShakerActive", "true");
            if (!Directory.Exists(sRadioUpdatePath))
                Directory.CreateDirectory(sRadioUpdatePath);

            var oMediaAccess = (MediaAccess)Application["MediaAccess"];
            var oRadioShakerNew = new RadioShakerNew(sRadioUpdatePath, oMediaAccess.GetMusicCoverRadioStationFullPath(), oRadioUpdateAccess.ReadBooleanText("CheckBoxRadioShakerGermanOnly", "true"));
            for (int i = 0; i < RadioshakerNbrIterations; i++)
            {
                // Re-reads the flag on every pass with default "true". After cancel writes
                // "false", the loop stops before the next Start, but a missing value keeps it
                // running.
                if (!oRadioUpdateAccess.ReadBooleanText("ButtonUpdateRadioShakerActive", "true"))
                    break;
                oRadioShakerNew.Start();
                // Counters are stored after every pass. The iteration value is i + 1, so it shows
                // 1 after the first pass.
                oRadioUpdateAccess.WriteText("ButtonUpdateRadioShakerCount", oRadioShakerNew.GetRadioStations().Count.ToString());
                oRadioUpdateAccess.WriteText("ButtonUpdateRadioShakerCountNew", oRadioShakerNew.CountNewRadioStations.ToString());
                oRadioUpdateAccess.WriteText("ButtonUpdateRadioShakerCountUpdated", oRadioShakerNew.CountUpdatedRadioStations.ToString());
                oRadioUpdateAccess.WriteText("ButtonUpdateRadioShakerCountIteration", (i + 1).ToString());
                // True at i = 0, 100, … 1900, so a full run of 2000 passes saves 20 times along
                // the way, the first right after pass one.
                if (i % 100 == 0)
                    oRadioShakerNew.WriteListXml();
            }
            // Final save after the loop ends or breaks. It is skipped if an exception was thrown,
            // because control jumps to the catch.
            oRadioShakerNew.WriteListXml();

        }
        catch (Exception error) { oRadioUpdateAccess.WriteText("ButtonUpdateRadioShakerError", error + "\r\n" + error.StackTrace); }
        finally
        {
            // Clearing the flag here, even after an error, returns the page to its start state on
            // the next load.
            oRadioUpdateAccess.WriteText("ButtonUpdateRadioShakerActive", "false");
            // Removes the crawl's working files. File.Delete does not throw when the file is
            // absent, as long as the folder exists.
            File.Delete(Path.Combine(sRadioUpdatePath, "1AD3B5C1-3286-49ed-9246-DEB2D9261C8F.htm"));
            File.Delete(Path.Combine(sRadioUpdatePath, "RadioShakerIndex.htm"));
            if (File.Exists(Path.Combine(sRadioUpdatePath, "0B2AE8D3-4A90-43dd-83ED-5048634F724E.htm")))
            File.Delete(Path.Combine(sRadioUpdatePath, "0B2AE8D3-4A90-43dd-83ED-5048634F724E.htm"));
            if (File.Exists(Path.Combine(sRadioUpdatePath, "RadioShakerIndex_2.htm")))
            File.Delete(Path.Combine(sRadioUpdatePath, "RadioShakerIndex_2.htm"));
            if (File.Exists(Path.Combine(sRadioUpdatePath, "temp.jpg")))
                File.Delete(Path.Combine(sRadioUpdatePath, "temp.jpg"));
            UpdateInfoLabelAndButtonStates();
        }
    }
    protected void CancelUpdateRadioShakerClick(object sender, EventArgs e)
    {
        var oRadioUpdateAccess = new HouseBaseAccess(Path.Combine(_sRadioUpdatePath, "RadioUpdateShaker"));
        // A running crawl sees this at the start of its next pass. The redirect reloads the page
        // at the same URL.
        oRadioUpdateAccess.WriteText("ButtonUpdateRadioShakerActive", "false");
        Response.Redirect(Request.RawUrl);
    }
    private void UpdateRadioShakerButtonStates(bool bRadioUpdateShakerActive)
    {
        // Exactly one of the start and cancel divs is visible.
        if (bRadioUpdateShakerActive)
        {
            DivUpdateRadioShaker.Attributes["style"] = "display:none;";
            DivCancelUpdateRadioShaker.Attributes["style"] = string.Empty;
        }
        else
        {
            DivUpdateRadioShaker.Attributes["style"] = string.Empty;
            DivCancelUpdateRadioShaker.Attributes["style"] = "display:none;";
        }
    }
    protected void ButtonDeleteRadioShakerClick(object sender, EventArgs e)
    {
        // Passing true deletes only the RadioUpdateShaker folder, including List.xml and the
        // stored flag and counters, so the label then shows "NoFilesAvailable".
        DeleteRadioUpdateFiles(true);
        UpdateInfoLabelAndButtonStates();
    }

    private void CollectRadioUpdateFiles()
    {
        InfoUpdateAltaVio.Text = string.Empty;
        // Each subfolder other than the crawler's is an unpacked package. Details appear only when
        // a same-named zip sits beside it, e.g. folder "Europe" with "Europe.zip".
        foreach (string s in Directory.GetDirectories(_sRadioUpdatePath))
        {
            if (Path.GetFileNameWithoutExtension(s) == "RadioUpdateShaker")
                continue;
            // A folder without a zip still adds a break, which keeps the text non-empty.
            if (File.Exists(s + ".zip"))
            {
                var oFileInfo = new FileInfo(s + ".zip");
                InfoUpdateAltaVio.Text += "<br/>Name: " + Path.GetFileNameWithoutExtension(s) + 
                    ", Sender: " + RadioStationsXmlHelper.GetNumberOfRadiostationsInListXml(oFileInfo.FullName) + "<br/>";
                InfoUpdateAltaVio.Text += "LastWrite: " + oFileInfo.LastWriteTime + "<br/>";
            }
            InfoUpdateAltaVio.Text += "<br/>";
        }
        // Reached only when there is no subfolder other than the crawler's.
        if (string.IsNullOrEmpty(InfoUpdateAltaVio.Text)) InfoUpdateAltaVio.Text = "NoFilesAvailable";

        var haRadioUpdateAccess = new HouseBaseAccess(_sRadioUpdatePath);
        // This reads a different key from the one the crawl writes, and a missing value is read as
        // "false".
        bool bRadioUpdateShakerActive = haRadioUpdateAccess.ReadBooleanText("RadioUpdateShakerActive", "false");
        UpdateAltaVioButtonStates(bRadioUpdateShakerActive);

        // Filling only on the first request keeps a refill from resetting the selection on
        // postback.
        if (!IsPostBack)
        {
            FillListBox();
        }
    }
    private void FillListBox()
    {
        ListBoxRadiostations.Items.Clear();
        // The empty first entry has an empty value, which makes ButtonUpdateAltaVioClick return.
        ListBoxRadiostations.Items.Add(string.Empty);

        var oWebClient = new WebClient();
        // Only the name of the temp file is used, with ".tmp" changed to ".xml", to save the index
        // inside the RadioUpdate folder.
        string oXmlFile = Path.Combine(_sRadioUpdatePath, Path.GetFileName(Path.GetTempFileName().Replace(".tmp", ".xml")));
        try
        {
            oWebClient.DownloadFile(AltaVioRadioUpdateXmlUrl, oXmlFile);

            var xml = new XmlDocument();
            // With no resolver, loading does not fetch external DTDs or entities.
            xml.XmlResolver = null;
            xml.Load(oXmlFile);
            // Only radiostation elements under the xml root are read.
            XmlNodeList nodeList = xml.SelectNodes("xml/radiostation");
            if (nodeList != null)
                foreach (XmlNode node in nodeList)
                {
                    // Entries without a file element are skipped, because its text becomes the
                    // item value, the download URL.
                    if (node["file"] == null)
                        continue;
                    string sListBoxEntryName = string.Empty;
                    // Text is built as country - region - name, e.g. "DE - Bayern - X". If country
                    // is missing, the text starts with " - ".
                    if (node["country"] != null) sListBoxEntryName = node["country"].InnerText;
                    if (node["region"] != null) sListBoxEntryName += " - " + node["region"].InnerText;
                    if (node["name"] != null) sListBoxEntryName += " - " + node["name"].InnerText + "";
                    ListBoxRadiostations.Items.Add(new ListItem(sListBoxEntryName, node["file"].InnerText));
                }
            // Reached only on success. A WebException is swallowed, leaving just the empty entry,
            // and other exceptions propagate.
            File.Delete(oXmlFile);
        }
        catch (WebException) { }
    }
    protected void ButtonUpdateAltaVioClick(object sender, EventArgs e)
    {
        if (string.IsNullOrEmpty(ListBoxRadiostations.SelectedValue))
            return;
        // The value is copied before the thread starts and is passed as its object parameter.
        string sSelectedValue = ListBoxRadiostations.SelectedValue;
        // Shows the cancel div at once. Later loads decide instead from the
        // "RadioUpdateShakerActive" value.
        UpdateAltaVioButtonStates(true);

        var thRadioUpdate = new Thread(UpdateRadioStationsFromAltaVio) { IsBackground = true };
        thRadioUpdate.Start(sSelectedValue);
    }
    private void UpdateRadioStationsFromAltaVio(object sSelectedValue)
    {
        if (sSelectedValue == null || string.IsNullOrEmpty((string)sSelectedValue))
            return;
        Uri oDownloadUri;
        // Only absolute http or https URIs pass. Anything else returns silently without writing
        // any value.
        if (!Uri.TryCreate((string)sSelectedValue, UriKind.Absolute, out oDownloadUri) ||
            (oDownloadUri.Scheme != Uri.UriSchemeHttp && oDownloadUri.Scheme != Uri.UriSchemeHttps))
            return;
        var oMediaAccess = (MediaAccess)Application["MediaAccess"];
        var oUpdateAccess = new HouseBaseAccess(_sRadioUpdatePath);
        try
        {
            oUpdateAccess.WriteText("UpdateRadioStationsFromAltaVioisActive", "true");
            // The name is the text after the last "/", e.g. ".../lists/europe.zip" gives
            // "europe.zip". Path.GetFileName also strips any backslash part.
            string sDownloadFile = Path.GetFileName(((string)sSelectedValue).Substring(((string)sSelectedValue).LastIndexOf("/") + 1));
            // Rejects empty, extension-only, "." and ".." names, so the zip path stays inside the
            // RadioUpdate folder.
            if (string.IsNullOrEmpty(sDownloadFile) || string.IsNullOrEmpty(Path.GetFileNameWithoutExtension(sDownloadFile)) ||
                sDownloadFile == "." || sDownloadFile == "..")
                throw new ArgumentException("Invalid download file name: " + sSelectedValue);
            var oWc = new WebClient();
            string sZipFilePath = Path.Combine(_sRadioUpdatePath, sDownloadFile);
            oWc.DownloadFile(oDownloadUri, sZipFilePath);
            // Naming the folder after the zip's base name matches the folder-plus-zip pairing that
            // CollectRadioUpdateFiles looks for.
            string sUnzipFolder = Path.Combine(_sRadioUpdatePath, Path.GetFileNameWithoutExtension(sDownloadFile));
            // An old folder is removed first so that no stale files remain.
            if (Directory.Exists(sUnzipFolder)) Directory.Delete(sUnzipFolder, true);
            InterfacesAndClasses2.ZipHelper.UnZipFiles(sZipFilePath, sUnzipFolder, string.Empty, true);
            oMediaAccess.MoveRadioStationCoversToMusicCovers(sUnzipFolder);
            // This delete is not recursive, so it throws if the folder is missing or not empty.
            // The catch below records that as an error.
            Directory.Delete(sUnzipFolder + "_files");
        }
        catch (Exception error) { oUpdateAccess.WriteText("UpdateRadioStationsFromAltaVioError", error + "\r\n" + error.StackTrace);
        }
        finally
        {
            File.Delete(Path.Combine(_sRadioUpdatePath, "1AD3B5C1-3286-49ed-9246-DEB2D9261C8F.htm"));
        }
    }

    private void UpdateAltaVioButtonStates(bool bAltaVioUpdateActive)
    {
        if (bAltaVioUpdateActive)
        {
            DivUpdateAltaVio.Attributes["style"] = "display:none;";
            DivCancelUpdateAltaVio.Attributes["style"] = string.Empty;
        }
        else
        {
            DivUpdateAltaVio.Attributes["style"] = string.Empty;
            DivCancelUpdateAltaVio.Attributes["style"] = "display:none;";
        }
    }
    protected void ButtonDeleteAltaVioClick(object sender, EventArgs e)
    {
        // Passing false deletes every subfolder except the crawler's. Zip files stay, but they are
        // no longer listed, because listing walks folders.
        DeleteRadioUpdateFiles(false);
        CollectRadioUpdateFiles();
    }
    private void DeleteRadioUpdateFiles(bool bRadioShaker)
    {
        foreach (string s in Directory.GetDirectories(_sRadioUpdatePath))
        {
            if (string.IsNullOrEmpty(s)) continue;
            // ToLower makes the folder match case-insensitive.
            if (bRadioShaker && Path.GetFileName(s).ToLower() != "radioupdateshaker") continue;
            if (!bRadioShaker && Path.GetFileName(s).ToLower() == "radioupdateshaker") continue;
            try { Directory.Delete(s, true); }
            catch (Exception error) { throw error; }
        }
    }
    protected void ButtonDeletePlayedRadioStationsClick(object sender, EventArgs e)
    {
        // Deletes each folder that GetPlayedRadioStations accepts, together with its contents.
        foreach (string sPlayedRadioStation in GetPlayedRadioStations())
        {
            try { Directory.Delete(sPlayedRadioStation, true); }
            catch (Exception error) { throw error; }
        }
        UpdatePlayerInfoAndButtonState();
    }
    private string[] GetPlayedRadioStations()
    {
        var oLeList = new ArrayList();
        foreach (string s in Directory.GetDirectories(_sRadioUpdatePathPlayed))
        {
            if (string.IsNullOrEmpty(s)) continue;
            if (!File.Exists(s + "\\Music.crd")) continue; // Little try to identify player files
            oLeList.Add(s);
        }
        // Converts the ArrayList into the string[] that callers expect.
        return (string[])oLeList.ToArray(typeof(string));
    }
    private void UpdatePlayerInfoAndButtonState()
    {
        InfoPlayedRadioStations.Text = "Number of gathered radio stations for player: " + GetPlayedRadioStations().Length;
    }
}
