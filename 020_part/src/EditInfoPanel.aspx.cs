/*
 * Code-behind for the page that edits one info panel, which is stored as a folder under the house
 * base's info-panels area. Page_Load resolves that folder from the panelid query value, rejects
 * paths outside the panels folder, and opens it through a HouseBaseAccess that every handler then
 * reads and writes. On the first request FillControls copies the stored values and the panel
 * picture's details into the form. Postback handlers save the form, delete the panel, replace or
 * remove its picture, or stream a zip of selected panel files. A hidden ReloadPage value set by
 * the picture handlers makes a later save reload the page instead of going back.
 */
using System;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.IO;
using InterfacesAndClasses;

public partial class Panels_Computer_InfoPanel_EditInfoPanel : Visi2PageBase
{
    /// <summary>
    /// Created anew on every request in Page_Load, which ASP.NET runs before postback event
    /// handlers, so every handler below can rely on it pointing at the requested panel folder.
    /// </summary>
    private HouseBaseAccess _houseBase;
    /// <summary>
    /// Shared by all requests; it only supplies the number added to the picture URL so each render
    /// asks for a new address.
    /// </summary>
    private static Random _random = new Random();


    protected void Page_Load(object sender, EventArgs e)
    {
        // The rights check runs before any path is built or file touched, so a user without the
        // edit right never reaches the panel folder.
        Visi2Helper.SetLastAccessed(this.Page, this.Session);
        SecurityHelper.CheckRight(Rights.ComputerInfoPanelEdit);

        string panelsPath = Path.Combine(Visi2Helper.HouseBasePath, HouseBaseHelper.C_InfoPanels, HouseBaseHelper.C_Panels);
        string panelPath = Path.Combine(panelsPath, Request.QueryString["panelid"]);
        // Must run before HouseBaseAccess is created so that a panelid that climbs out of the
        // panels folder never opens a folder.
        EnsureInsideFolder(panelsPath, panelPath);
        _houseBase = new HouseBaseAccess(panelPath);

        if (!this.IsPostBack)
        {
            // Controls are filled only on the first request; on postbacks the posted values must
            // survive so the save handler can read them.
            FillControls();
        }

        //Set DefaultButton on SaveButton to prevent process of empty form by pressing of enter-key
        this.form.DefaultButton = (this.ButtonSave.GetImageButton()).UniqueID;
    }

    /// <summary>
    /// Throws a 404 HttpException unless path, fully resolved, lies strictly inside baseFolder.
    /// Example: base C:\hb\Panels becomes "C:\hb\Panels\"; panelid "..\Other" resolves to
    /// C:\hb\Other and fails. The appended separator also rejects a sibling such as C:\hb\Panels2.
    /// An empty panelid yields the base folder itself, which lacks the trailing separator and fails
    /// as well. A rooted panelid replaces the base in Path.Combine, and the same check then rejects
    /// it.
    /// </summary>
    private static void EnsureInsideFolder(string baseFolder, string path)
    {
        string baseFull = Path.GetFullPath(baseFolder).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) +
            Path.DirectorySeparatorChar;
        string full = Path.GetFullPath(path);
        // The comparison ignores case, matching a file system where folder names differ only by
        // case.
        if (!full.StartsWith(baseFull, StringComparison.OrdinalIgnoreCase))
        {
            throw new HttpException(404, "Das Info-Panel wurde nicht gefunden.");
        }
    }

    private void FillControls()
    {
        // The panelname query value is passed as ReadText's second argument alongside the stored
        // panel name.
        this.title.InnerText = "Bearbeiten des Info-Panels: " + _houseBase.ReadText(HouseBaseHelper.F_Panel_Name, Request.QueryString["panelname"]);

        TextBoxName.Text = _houseBase.EntryName;
        TextBoxDescription.Text = _houseBase.ReadText(HouseBaseHelper.F_Comment, string.Empty);

        //Read Columns
        if (!string.IsNullOrEmpty(_houseBase.ReadText(HouseBaseHelper.F_Panel_Id, string.Empty)))
        {
            // The ID and version rows keep their markup class, and their text boxes stay empty,
            // unless the stored value is non-empty.
            this.tr_id.Attributes["class"] = string.Empty;
            TextBoxID.Text = _houseBase.ReadText(HouseBaseHelper.F_Panel_Id, string.Empty);
        }
        if (!string.IsNullOrEmpty(_houseBase.ReadText(HouseBaseHelper.F_Panel_Version, string.Empty)))
        {
            this.tr_version.Attributes["class"] = string.Empty;
            TextBoxVersion.Text = _houseBase.ReadText(HouseBaseHelper.F_Panel_Version, string.Empty);
        }

        TextBoxDescription.Text = _houseBase.ReadText(HouseBaseHelper.F_Comment, string.Empty);
        TextBoxIndex.Text = _houseBase.ReadText(HouseBaseHelper.F_VisualOrder, string.Empty);
        TextBoxSiteUrl.Text = _houseBase.ReadText(HouseBaseHelper.F_Panel_Site_Url, string.Empty);

        TextBoxP1.Text = _houseBase.ReadText("Parameter1", string.Empty);
        TextBoxP2.Text = _houseBase.ReadText("Parameter2", string.Empty);
        TextBoxP3.Text = _houseBase.ReadText("Parameter3", string.Empty);
        TextBoxP4.Text = _houseBase.ReadText("Parameter4", string.Empty);
        TextBoxP5.Text = _houseBase.ReadText("Parameter5", string.Empty);

        TextBoxP1Desc.Text = _houseBase.ReadText("Parameter1Description", string.Empty);
        TextBoxP2Desc.Text = _houseBase.ReadText("Parameter2Description", string.Empty);
        TextBoxP3Desc.Text = _houseBase.ReadText("Parameter3Description", string.Empty);
        TextBoxP4Desc.Text = _houseBase.ReadText("Parameter4Description", string.Empty);
        TextBoxP5Desc.Text = _houseBase.ReadText("Parameter5Description", string.Empty);


        // A stored URL is still loaded into the box when it cannot be parsed; the error text only
        // tells the user. Placeholders such as {0} are tested here as they stand, without the
        // parameter substitution done on save.
        if (!string.IsNullOrEmpty(TextBoxSiteUrl.Text))
        {
            try
            {
                string uri = new System.UriBuilder(TextBoxSiteUrl.Text).Uri.AbsoluteUri;
            }
            catch (Exception)                
            {
                DivSiteUrlError.InnerText = "Die Url: " + TextBoxSiteUrl.Text + " ist ungültig!";
            }
        }

        string pictureFile = string.Empty;
        // When both files exist, the .jpg is shown and the .png is ignored.
        if (File.Exists(Path.Combine(_houseBase.HauseBasePath, HouseBaseHelper.F_PanelPicture_File + ".jpg")))
        {
            pictureFile = Path.Combine(_houseBase.HauseBasePath, HouseBaseHelper.F_PanelPicture_File + ".jpg");
        }
        else if (File.Exists(Path.Combine(_houseBase.HauseBasePath, HouseBaseHelper.F_PanelPicture_File + ".png")))
        {
            pictureFile = Path.Combine(_houseBase.HauseBasePath, HouseBaseHelper.F_PanelPicture_File + ".png");
        }

        if (!string.IsNullOrEmpty(pictureFile))
        {
            try
            {
                this.ImgPicture.Style["display"] = string.Empty;
                this.ImgPicture.Style["border-color"] = "black";
                // The random number makes each render request a distinct URL, so a freshly
                // uploaded picture is fetched rather than an earlier copy.
                this.ImgPicture.Src = "../../../Picture.ashx?NameOrPath=" + Visi2Helper.UrlEncode(pictureFile) + "&randomchache=" + 
                    _random.Next();

                // The picture is opened only to read its size and is disposed right after; if
                // loading throws, the info text is replaced by the error message, while the style
                // and source already set stay as they are.
                System.Drawing.Image picture = System.Drawing.Image.FromFile(pictureFile);
                this.DivPictureInfo.InnerText = Path.GetFileName(pictureFile);
                this.DivPictureInfo.InnerText += ", Width: " + picture.Size.Width + " Heigth: " + picture.Size.Height + "  ---- ";
                picture.Dispose();
                this.ButtonDeletePicture.Attributes["style"] = string.Empty;
            }
            catch (Exception)
            {
                this.DivPictureInfo.InnerText = "Das Bild konnte nicht geladen werden!";
            }
        }
        else
        {
            this.DivPictureInfo.InnerText = "Das Bild " + HouseBaseHelper.F_PanelPicture_File + ".jpg/png im Pfad " + _houseBase.HauseBasePath +
                " existiert nicht. Bitte legen Sie über den folgenden Upload das Bild an!";
            this.ImgPicture.Style["display"] = "none";
            this.ButtonDeletePicture.Attributes["style"] = "display:none";
            // The upload label is cleared here, which also wipes the success text that
            // ButtonUploadPictureClicked writes just before calling this method with no picture
            // present.
            this.LabelUploadPicture.Text = string.Empty;
        }

        TextBoxSiteScript.Text = _houseBase.ReadText(HouseBaseHelper.F_Panel_Site_Script, string.Empty);

        int interval;
        // If the stored text is not a number, TryParse leaves interval at 0; any value of 0 or
        // below leaves the box empty.
        int.TryParse(_houseBase.ReadText(HouseBaseHelper.F_Panel_Site_Refresh, "-1"), out interval);
        if (interval > 0)
        {
            TextBoxRefreshInSec.Text = interval.ToString();
        }

        int width;
        int.TryParse(_houseBase.ReadText(HouseBaseHelper.F_Panel_Site_Width, "-1"), out width);
        if (width > 0)
        {
            TextBoxWidth.Text = width.ToString();
        }

        CheckBoxScrollbars.Checked = _houseBase.ReadBooleanText(HouseBaseHelper.F_Panel_Site_Scrollbars, "false");
    }

    /// <summary>
    /// Validates first and returns before any field is written, so an invalid form never leaves a
    /// partial save. At least one of URL and site script must contain more than whitespace.
    /// </summary>
    protected void ButtonSaveClicked(object sender, EventArgs e)
    {
        if (String.IsNullOrEmpty(TextBoxSiteUrl.Text.Trim()) && String.IsNullOrEmpty(TextBoxSiteScript.Text.Trim()))
        {
            DivSiteUrlError.InnerText = "Entweder der URL-Eintrag oder der Site-Script-Eintrag muss Text enthalten!";
            return;
        }

        if (!string.IsNullOrEmpty(TextBoxSiteUrl.Text.Trim()))
        {
            string possibleParameterUrl = TextBoxSiteUrl.Text;
            try
            {
                // Placeholders {0} to {4} are filled with parameters 1 to 5 only to test that the
                // result parses; the stored URL keeps the placeholders. Example:
                // "host/page?id={0}" with P1 "7" is tested as "host/page?id=7", but
                // "host/page?id={0}" is written.
                possibleParameterUrl = possibleParameterUrl.Replace("{0}", TextBoxP1.Text);
                possibleParameterUrl = possibleParameterUrl.Replace("{1}", TextBoxP2.Text);
                possibleParameterUrl = possibleParameterUrl.Replace("{2}", TextBoxP3.Text);
                possibleParameterUrl = possibleParameterUrl.Replace("{3}", TextBoxP4.Text);
                possibleParameterUrl = possibleParameterUrl.Replace("{4}", TextBoxP5.Text);
                String url = new System.UriBuilder(possibleParameterUrl).Uri.AbsoluteUri;
                _houseBase.WriteText(HouseBaseHelper.F_Panel_Site_Url, TextBoxSiteUrl.Text);
            }
            catch (Exception)
            {
                DivSiteUrlError.InnerText = "Die Url: " + possibleParameterUrl + " ist ungültig!";
                return;
            }
        }
        else
        {
            _houseBase.DeleteText(HouseBaseHelper.F_Panel_Site_Url);
        }

        // ID and version are written only after IDWritableClicked or VersionWritableClicked has
        // made the box editable.
        if (!this.TextBoxID.ReadOnly)
        {
            _houseBase.WriteText(HouseBaseHelper.F_Panel_Id, TextBoxID.Text);
        }
       
        if (!this.TextBoxVersion.ReadOnly)
        {
            _houseBase.WriteText(HouseBaseHelper.F_Panel_Version, TextBoxVersion.Text);
        }

        // Parameters and their descriptions go through WriteOrDeleteText, while the comment and
        // visual order below are written with WriteText even when empty.
        _houseBase.WriteOrDeleteText("Parameter1", TextBoxP1.Text);
        _houseBase.WriteOrDeleteText("Parameter1Description", TextBoxP1Desc.Text);
        _houseBase.WriteOrDeleteText("Parameter2", TextBoxP2.Text);
        _houseBase.WriteOrDeleteText("Parameter2Description", TextBoxP2Desc.Text);
        _houseBase.WriteOrDeleteText("Parameter3", TextBoxP3.Text);
        _houseBase.WriteOrDeleteText("Parameter3Description", TextBoxP3Desc.Text);
        _houseBase.WriteOrDeleteText("Parameter4", TextBoxP4.Text);
        _houseBase.WriteOrDeleteText("Parameter4Description", TextBoxP4Desc.Text);
        _houseBase.WriteOrDeleteText("Parameter5", TextBoxP5.Text);
        _houseBase.WriteOrDeleteText("Parameter5Description", TextBoxP5Desc.Text);

        _houseBase.WriteText(HouseBaseHelper.F_Comment, TextBoxDescription.Text);
        _houseBase.WriteText(HouseBaseHelper.F_VisualOrder, TextBoxIndex.Text);
        _houseBase.WriteOrDeleteText(HouseBaseHelper.F_Panel_Site_Script, TextBoxSiteScript.Text);

        int i;
        // Non-numeric text parses to 0, so "abc", "0" and "-5" all delete the refresh key, while
        // "30" is stored as "30". Width below follows the same rule.
        int.TryParse(TextBoxRefreshInSec.Text, out i);
        if (i > 0)
        {
            _houseBase.WriteText(HouseBaseHelper.F_Panel_Site_Refresh, i.ToString());
        }
        else
        {
            _houseBase.DeleteText(HouseBaseHelper.F_Panel_Site_Refresh);
        }

        int w;
        int.TryParse(TextBoxWidth.Text, out w);
        if (w > 0)
        {
            _houseBase.WriteText(HouseBaseHelper.F_Panel_Site_Width, w.ToString());
        }
        else
        {
            _houseBase.DeleteText(HouseBaseHelper.F_Panel_Site_Width);
        }

        // Stored as bool.ToString(), so "True" or "False".
        _houseBase.WriteText(HouseBaseHelper.F_Panel_Site_Scrollbars, CheckBoxScrollbars.Checked.ToString());


        // A picture upload or delete earlier on this page set RELOAD; then the page reloads in
        // place, otherwise the user is sent back as with the back button.
        if (ReloadPage.Value == "RELOAD")
        {
            ScriptManager.RegisterStartupScript(this, GetType(), string.Empty, "location.reload(true);", true);
        }
        else
        {
            ButtonBackClicked(sender, e);
        }
    }    

    protected void ButtonDeleteClicked(object sender, EventArgs e)
    {
        // Removes the whole panel folder recursively, including its picture and program files. The
        // cookies then make the panel list the landing page and forget the last home, and client
        // script moves to that list.
        Directory.Delete(_houseBase.HauseBasePath, true);
        Visi2Helper.WriteCookie(this.Response, Visi2Helper.Cookie_LandingPage, "computer/page/computersinfopanels");
        Visi2Helper.RemoveCookie(this.Request, this.Response, Visi2Helper.Cookie_LastHome);
        ScriptManager.RegisterStartupScript(this, GetType(), string.Empty, "direct2page('page/computersinfopanels');", true);
    }

    protected void ButtonBackClicked(object sender, EventArgs e)
    {
        // The panelname query value doubles as the return address; it is used only when IsLocalUrl
        // accepts it, otherwise an empty string is used, and it is JavaScript-encoded before going
        // into the script literal.
        string backUrl = this.Request.QueryString["panelname"];
        ScriptManager.RegisterStartupScript(this, GetType(), string.Empty, "window.location = self.location = '" +
            HttpUtility.JavaScriptStringEncode(IsLocalUrl(backUrl) ? backUrl : string.Empty) +
            "';", true);
    }

    private static bool IsLocalUrl(string url)
    {
        if (string.IsNullOrEmpty(url))
        {
            return false;
        }
        var sb = new System.Text.StringBuilder();
        foreach (char c in url)
        {
            if (c >= ' ')
            {
                sb.Append(c);
            }
        }
        string s = sb.ToString().TrimStart(' ');
        if (s.Length > 1 && (s[0] == '/' || s[0] == '\\') && (s[1] == '/' || s[1] == '\\'))
        {
            return false;
        }
        int end = s.IndexOfAny(new[] { '/', '?', '#' });
        int colon = s.IndexOf(':');
        return colon < 0 || (end >= 0 && colon > end);
    }

    /// <summary>
    /// Old pictures are moved aside before the new file is saved under the picture base name plus
    /// the uploaded file's own extension. FillControls only looks for .jpg and .png, so other
    /// extensions are saved but not shown. The size is whole kilobytes by integer division, so 1536
    /// bytes reports 1KB.
    /// </summary>
    protected void ButtonUploadPictureClicked(object sender, EventArgs e)
    {
        if (!string.IsNullOrEmpty(this.PictureUpload.FileName))
        {
            try
            {

                DeleteOldPictures();
                string serverPath = _houseBase.HauseBasePath + "\\" + HouseBaseHelper.F_PanelPicture_File +
                    Path.GetExtension(this.PictureUpload.FileName);
                int fileSize = PictureUpload.PostedFile.ContentLength / 1024;
                this.PictureUpload.PostedFile.SaveAs(serverPath);
                this.PictureUpload.PostedFile.InputStream.Dispose();
                this.PictureUpload.Dispose();

                LabelUploadPicture.Attributes["class"] = "PageInformation";
                LabelUploadPicture.Text = "Das Bild " + Path.GetFileName(serverPath) +
                    ", Dateigröße: " + fileSize + "KB, wurde hochgeladen!";

                // Marks the page for reload on the next save, then refreshes the controls so the
                // new picture and its size show at once.
                ReloadPage.Value = "RELOAD";
                FillControls();
            }
            catch (Exception ex)
            {
                LabelUploadPicture.Attributes["class"] = "PageError";
                LabelUploadPicture.Text = "Der Upload hat nicht funktioniert! Fehler: " + ex.Message;
            }
        }
        else
        {
            LabelUploadPicture.Attributes["class"] = "PageError";
            LabelUploadPicture.Text = "Es wurde kein Bild ausgewählt!";
        }
    }

    protected void ButtonDeletePictureClicked(object sender, EventArgs e)
    {
        DeleteOldPictures();
        ReloadPage.Value = "RELOAD";
        FillControls();
    }

    /// <summary>
    /// Pictures are renamed, not deleted, to "NotUsage" plus the current time stamp and the same
    /// extension, so earlier pictures stay in the panel folder.
    /// </summary>
    private void DeleteOldPictures()
    {
        if (File.Exists(Path.Combine(_houseBase.HauseBasePath, HouseBaseHelper.F_PanelPicture_File + ".jpg")))
        {
            File.Move(Path.Combine(_houseBase.HauseBasePath, HouseBaseHelper.F_PanelPicture_File + ".jpg"),
                Path.Combine(_houseBase.HauseBasePath, "NotUsage" + DateTime.Now.ToString("_yyyyMMdd_HHmmss") + ".jpg"));
        }
        if (File.Exists(Path.Combine(_houseBase.HauseBasePath, HouseBaseHelper.F_PanelPicture_File + ".png")))
        {
            File.Move(Path.Combine(_houseBase.HauseBasePath, HouseBaseHelper.F_PanelPicture_File + ".png"),
                Path.Combine(_houseBase.HauseBasePath, "NotUsage" + DateTime.Now.ToString("_yyyyMMdd_HHmmss") + ".png"));
        }
    }

    /// <summary>
    /// Builds a zip of the files listed in _dateiname that exist in the panel folder and streams it
    /// as EntryName.zip. The temporary zip and copy folder are removed after the response is
    /// flushed and closed, and Response.End comes last.
    /// </summary>
    protected void ButtonCreateZipClicked(object sender, EventArgs e)
    {
        string zipFolder = TempOut(this._houseBase.EntryName);
        string zipPath = System.IO.Path.GetTempFileName() + ".zip";
        foreach (var dateiname in _dateiname)
        {
            // CopyFile keeps only the file name, so files listed under the Programs subfolder land
            // flat in the zip folder; listed files that do not exist are skipped.
            CopyFile(Path.Combine(this._houseBase.HauseBasePath, dateiname), zipFolder);
        }

        InterfacesAndClasses2.ZipHelper.ZipFiles(zipFolder, zipPath, null);

        var downloadFileName = _houseBase.EntryName + ".zip";
        var downloadHeader = "attachment; filename=" + downloadFileName;

        Response.Clear();
        Response.Buffer = true;
        Response.AddHeader("Content-Disposition", downloadHeader);
        Response.ContentType = "application/zip";
        Response.TransmitFile(zipPath);
        Response.Flush();
        Response.Close();

        if (System.IO.File.Exists(zipPath))
        {
            System.IO.File.Delete(zipPath);
        }

        if (System.IO.Directory.Exists(zipFolder))
        {
            System.IO.Directory.Delete(zipFolder, true);
        }
        Response.End();
    }
    /// <summary>
    /// Nests the folder under a random name in the temp path, so concurrent exports of the same
    /// panel do not share a folder.
    /// </summary>
    private static string TempOut(string filename)
    {
        var projektPfad2 = System.IO.Path.Combine(System.IO.Path.GetTempPath(),
                                                  System.IO.Path.GetRandomFileName(),
                                                  filename);

        System.IO.Directory.CreateDirectory(projektPfad2);

        return projektPfad2;
    }
    private static void CopyFile(string sourceFullPath, string destFolder)
    {
        if (File.Exists(sourceFullPath))
            File.Copy(sourceFullPath, Path.Combine(destFolder, Path.GetFileName(sourceFullPath)));
    }

    /// <summary>
    /// Only unlocks the box and clears its inline style; the stored ID is written on the next save.
    /// </summary>
    protected void IDWritableClicked(object sender, EventArgs e)
    {
        this.TextBoxID.ReadOnly = false;
        TextBoxID.Attributes["style"] = string.Empty;
    }

    protected void VersionWritableClicked(object sender, EventArgs e)
    {
        this.TextBoxVersion.ReadOnly = false;
        TextBoxVersion.Attributes["style"] = string.Empty;
    }

    // Dateiname
    string[] _dateiname = {"haus.xml",  
                                      "_galaxy.xml", 
                                      "OverviewImage.jpg", 
                                      Path.Combine("Programs", Path.Combine("com.belvevik.infopanel.dll.config")),
                                      Path.Combine("Programs", Path.Combine("com.belvevik.infopanel.dll")),
                                      Path.Combine("Programs", Path.Combine("InterfacesAndClasses.dll")),
                                      Path.Combine("Programs", Path.Combine("InterfacesAndClasses.dll.config")),
                                      Path.Combine("Programs", Path.Combine("InterfacesAndClasses2.dll")),
                                      Path.Combine("Programs", Path.Combine("dotnetzip.dll")),
                                      Path.Combine("Programs", Path.Combine("Ionic.Zip.Reduced.dll")),
                                      Path.Combine("Programs", Path.Combine("Ionic.Zip.dll")),
                                      Path.Combine("Programs", Path.Combine("System.Web.Mobile.dll"))
                                     };
}
