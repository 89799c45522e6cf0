/*
 * Edits one info panel, which is stored as a directory of small text files plus an optional
 * MenuIcon image under Panels/PC_InfoWeb, with the directory chosen by the "panel" query value.
 * Page_Load checks the show right, builds the hba accessor for that directory on every request,
 * and fills the form from disk only on the first request. Button handlers then write the form
 * back, replace or archive the icon, delete the whole directory, or stream a zip of the panel's
 * files. Handlers that change the icon set ReloadPage to "1" and refill the form, so a later save
 * reloads the whole site at /Visi2 instead of going back.
 */
using System;
using System.Drawing;
using System.IO;
using System.Web;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using HouseBaseData;
using Resources;

public class Panels_Computer_InfoPanel_EditInfoPanel : Visi2PageBase
{
    /// <summary>
    /// Names of the files copied into the zip by ButtonCreateZipClicked. Files in the panel
    /// directory that are not listed, such as archived icons, are left out, and listed files that
    /// do not exist are skipped.
    /// </summary>
    private readonly string[] _files = new[]
                                           {
                                               "ID.txt", "Version.txt", "Index.txt", "Description.txt", "SiteUrl.txt",
                                               "SiteScript.txt","MenuIcon.jpg", "MenuIcon.png", "P1.txt", 
                                               "P1Desc.txt","P2.txt", "P2Desc.txt", "P3.txt", "P3Desc.txt",
                                               "P4.txt","P4Desc.txt","P5.txt","P5Desc.txt", "Width.txt", 
                                               "RefreshInSec.txt", "ScrollbarsEnabled.txt"
                                               
                                           };
    /// <summary>
    /// Static, so the number differs across requests. It is appended to the image URL so the
    /// browser does not show a cached copy after the icon changes.
    /// </summary>
    private static readonly Random _random = new Random();
    
    /// <summary>
    /// Rebuilt in every Page_Load, so each handler depends on Page_Load having run first in the
    /// same request.
    /// </summary>
    private InterfacesAndClasses.HouseBaseAccess hba;

    protected HtmlLink AltaVioStyleSheet;
    protected HtmlLink boot;
    protected HtmlLink altavioboot;
    protected HtmlLink altaviobootAdd;
    protected ScriptManager MainScriptManager;
    /// <summary>
    /// Set to "1" after an icon upload or delete. ButtonSaveClicked reads it to choose between
    /// reloading /Visi2 and the back URL.
    /// </summary>
    protected HiddenField ReloadPage;
    protected Label title;
    protected TextBox TextBoxName;
    protected TextBox TextBoxID;
    protected ASP.usercontrols_button_ascx ButtonIDWritable;
    protected HtmlTableRow tr_id;
    protected TextBox TextBoxVersion;
    protected ASP.usercontrols_button_ascx ButtonVersionWritable;
    protected HtmlTableRow tr_version;
    protected TextBox TextBoxDescription;
    protected TextBox TextBoxIndex;
    protected TextBox TextBoxSiteUrl;
    protected HtmlGenericControl DivSiteUrlError;
    protected TextBox TextBoxP1Desc;
    protected TextBox TextBoxP1;
    protected TextBox TextBoxP2Desc;
    protected TextBox TextBoxP2;
    protected TextBox TextBoxP3Desc;
    protected TextBox TextBoxP3;
    protected TextBox TextBoxP4Desc;
    protected TextBox TextBoxP4;
    protected TextBox TextBoxP5Desc;
    protected TextBox TextBoxP5;
    protected HtmlGenericControl DivPictureInfo;
    protected HtmlImage ImgPicture;
    protected FileUpload PictureUpload;
    protected Button ButtonUploadPicture;
    protected Button ButtonDeletePicture;
    protected Label LabelUploadPicture;
    protected RegularExpressionValidator RegularExpressionValidatorPicture;
    protected TextBox TextBoxWidth;
    protected TextBox TextBoxRefreshInSec;
    protected CheckBox CheckBoxScrollbars;
    protected TextBox TextBoxSiteScript;
    protected ASP.usercontrols_button_ascx ButtonCreateZip;
    protected ASP.usercontrols_button_ascx ButtonDelete;
    protected ASP.usercontrols_button_ascx ButtonBack;
    protected ASP.usercontrols_button_ascx ButtonSave;
    protected HtmlGenericControl content;
    protected UpdatePanel UpdatePanelMain;
    protected HtmlForm form;
    
    protected void Page_Load(object sender, EventArgs e)
    {
        // Runs before anything else on every request, postbacks included.
        SecurityHelper.CheckRight(HouseBaseData.Enum.TopLevelCategories.Information, HouseBaseData.Enum.UserRightCategory.Show);
        Visi2Helper.SetLastAccessed(Page, Session);

        // The confirm script ends with return false, which stops the click from posting back on
        // its own. += appends to any client script already on the control.
        ButtonDeletePicture.OnClientClick += "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resource.MSG_CONFIRM_DELETE_IMAGE) + "'); return false;";
        ButtonDelete.OnClientClick += "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resource.CONFIG_MSG_CONFIRM_DELETE_INFO) + "'); return false;";

        // GetPanelPath throws HTTP 400 when the panel value resolves outside PC_InfoWeb, so no
        // handler runs for such a request.
        hba = new InterfacesAndClasses.HouseBaseAccess(GetPanelPath(Request.QueryString["panel"]));

        // Filling only on the first request keeps posted-back edits from being overwritten by the
        // stored values.
        if (!IsPostBack) InitInfoPanel();

        // Pressing Enter in the form fires the save button's inner image button.
        form.DefaultButton = ButtonSave.GetImageButton().UniqueID;
    }

    private void InitInfoPanel()
    {
        // Falls back to the raw "Panel" query value when no Description is stored.
        title.Text = Resource.CONFIGURATION + " " + hba.ReadText("Description", Request.QueryString["Panel"]);
        TextBoxName.Text = hba.EntryName;

        TextBoxDescription.Text = hba.ReadText("Description", string.Empty);
        // The ID and Version rows are shown only when a value is stored. Clearing the row's inline
        // style makes it visible.
        if (!string.IsNullOrEmpty(hba.ReadText("ID", string.Empty)))
        {
            tr_id.Attributes["style"] = string.Empty;
            TextBoxID.Text = hba.ReadText("ID", string.Empty);
        }
        if (!string.IsNullOrEmpty(hba.ReadText("Version", string.Empty)))
        {
            tr_version.Attributes["style"] = string.Empty;
            TextBoxVersion.Text = hba.ReadText("Version", string.Empty);
        }
        TextBoxDescription.Text = hba.ReadText("Description", string.Empty);
        TextBoxIndex.Text = hba.ReadText("Index", string.Empty);
        TextBoxSiteUrl.Text = hba.ReadText("SiteUrl", string.Empty);

        TextBoxP1.Text = hba.ReadText("P1", string.Empty);
        TextBoxP2.Text = hba.ReadText("P2", string.Empty);
        TextBoxP3.Text = hba.ReadText("P3", string.Empty);
        TextBoxP4.Text = hba.ReadText("P4", string.Empty);
        TextBoxP5.Text = hba.ReadText("P5", string.Empty);

        TextBoxP1Desc.Text = hba.ReadText("P1Desc", string.Empty);
        TextBoxP2Desc.Text = hba.ReadText("P2Desc", string.Empty);
        TextBoxP3Desc.Text = hba.ReadText("P3Desc", string.Empty);
        TextBoxP4Desc.Text = hba.ReadText("P4Desc", string.Empty);
        TextBoxP5Desc.Text = hba.ReadText("P5Desc", string.Empty);

        if (!string.IsNullOrEmpty(TextBoxSiteUrl.Text))
            try
            {
                new UriBuilder(TextBoxSiteUrl.Text).Uri.AbsoluteUri.ToString();
            }
            catch (Exception)
            {
                DivSiteUrlError.InnerText = string.Format(Resource.MSG_ERR_THE_URL_IS_INVALID, TextBoxSiteUrl.Text);
            }

        string picturePath = string.Empty;

        // When both MenuIcon.png and MenuIcon.jpg exist, the PNG wins.
        if (File.Exists(Path.Combine(hba.HauseBasePath, "MenuIcon.png")))
        {
            picturePath = Path.Combine(hba.HauseBasePath, "MenuIcon.png");
        }
        else if (File.Exists(Path.Combine(hba.HauseBasePath, "MenuIcon.jpg")))
        {
            picturePath = Path.Combine(hba.HauseBasePath, "MenuIcon.jpg");
        }

        if (!string.IsNullOrEmpty(picturePath))
        {
            try
            {
                ImgPicture.Style["display"] = string.Empty;
                ImgPicture.Style["border"] = "1px solid";
                ImgPicture.Src = "/Visi2/_Library/Picture.aspx?File=" + Visi2Helper.UrlEncode(picturePath) + "&Random=" + _random.Next();
                // Loads the file only to read its pixel size. If loading throws, the catch
                // replaces the info text, but the display, border and src set above stay in place.
                var image = System.Drawing.Image.FromFile(picturePath);
                DivPictureInfo.InnerText = Path.GetFileName(picturePath);
                DivPictureInfo.InnerText += " (" + Resource.CONFIG_ORIGIONAL_SIZE + ": " + image.Size.Width + " x " + image.Size.Height + ")";
                image.Dispose();
                ButtonDeletePicture.Attributes["style"] = string.Empty;
            } 
            catch (Exception)
            {
                DivPictureInfo.InnerText = Resource.CONFIG_INFO_PANEL_MSG_ERR_MENUICON_LOAD_ERROR;    
            }
        }
        else
        {
            DivPictureInfo.InnerText = Resource.CONFIG_INFO_PANEL_MSG_ERR_MENUICON_FIND_ERROR;
            ImgPicture.Style["display"] = "none";
            ButtonDeletePicture.Attributes["style"] = "display:none";
            LabelUploadPicture.Text = string.Empty;
        }

        TextBoxSiteScript.Text = hba.ReadText("SiteScript", string.Empty);

        // TryParse yields 0 for text that cannot be parsed, so a stored "abc", "0" or "-5" leaves
        // the box at its markup value.
        int refreshInSec;
        int.TryParse(hba.ReadText("RefreshInSec", "0"), out refreshInSec);
        if (refreshInSec > 0)
        {
            TextBoxRefreshInSec.Text = refreshInSec.ToString();
        }

        int width;
        int.TryParse(hba.ReadText("Width", "0"), out width);
        if (width > 0)
        {
            TextBoxWidth.Text = width.ToString();
        }

        // Scrollbars count as enabled when nothing is stored.
        CheckBoxScrollbars.Checked = hba.ReadBooleanText("ScrollbarsEnabled", "true");
    }

    protected void ButtonSaveClicked(object sender, EventArgs e)
    {
        // Needs a URL or a script. Whitespace-only counts as empty, and in that case nothing at
        // all is written.
        if (string.IsNullOrEmpty(TextBoxSiteUrl.Text.Trim()) && string.IsNullOrEmpty(TextBoxSiteScript.Text.Trim()))
        {
            DivSiteUrlError.InnerText = Resource.CONFIG_INFO_PANEL_MSG_ERR_INSERT_URL;
            return;
        }

        if (!string.IsNullOrEmpty(TextBoxSiteUrl.Text.Trim()))
        {
            string siteurl = string.Empty;
            try
            {
                var sv = TextBoxSiteUrl.Text;

                sv = sv.Replace("#P1#", TextBoxP1.Text);
                sv = sv.Replace("#P2#", TextBoxP2.Text);
                sv = sv.Replace("#P3#", TextBoxP3.Text);
                sv = sv.Replace("#P4#", TextBoxP4.Text);
                sv = sv.Replace("#P5#", TextBoxP5.Text);

                siteurl = new UriBuilder(sv).Uri.AbsoluteUri.ToString();
                // Reached only when the URI builds. On failure the method returns before any other
                // field is written.
                hba.WriteText("SiteUrl", TextBoxSiteUrl.Text);
            }
            catch (Exception)
            {
                DivSiteUrlError.InnerText = string.Format(Resource.MSG_ERR_THE_URL_IS_INVALID, TextBoxSiteUrl.Text);
                return;
            }
        }
        else
        {
            hba.DeleteText("SiteUrl");
        }

        // ID is written only while its box is not read-only, for example after IDWritableClicked.
        // Otherwise the stored ID stays as it is.
        if (!TextBoxID.ReadOnly)
            hba.WriteText("ID", TextBoxID.Text);

        if (!TextBoxVersion.ReadOnly)
            hba.WriteText("Version", TextBoxVersion.Text);
        
        // Parameter values, descriptions and SiteScript go through WriteOrDeleteText, while
        // Description and Index use WriteText.
        hba.WriteOrDeleteText("P1", TextBoxP1.Text);
        hba.WriteOrDeleteText("P1Desc", TextBoxP1Desc.Text);
        hba.WriteOrDeleteText("P2", TextBoxP2.Text);
        hba.WriteOrDeleteText("P2Desc", TextBoxP2Desc.Text);
        hba.WriteOrDeleteText("P3", TextBoxP3.Text);
        hba.WriteOrDeleteText("P3Desc", TextBoxP3Desc.Text);
        hba.WriteOrDeleteText("P4", TextBoxP4.Text);
        hba.WriteOrDeleteText("P4Desc", TextBoxP4Desc.Text);
        hba.WriteOrDeleteText("P5", TextBoxP5.Text);
        hba.WriteOrDeleteText("P5Desc", TextBoxP5Desc.Text);

        hba.WriteText("Description", TextBoxDescription.Text);
        hba.WriteText("Index", TextBoxIndex.Text);
        hba.WriteOrDeleteText("SiteScript", TextBoxSiteScript.Text);

        // Uses the same rule as loading: a non-positive or unparseable value deletes the key.
        // TryParse accepts surrounding spaces, so " 30" is stored as "30", while "10s" deletes the
        // key.
        int refreshInSec;
        int.TryParse(TextBoxRefreshInSec.Text, out refreshInSec);
        if (refreshInSec > 0)
        {
            hba.WriteText("RefreshInSec", refreshInSec.ToString());
        }
        else
        {
            hba.DeleteText("RefreshInSec");
        }

        int width;
        int.TryParse(TextBoxWidth.Text, out width);
        if (width > 0)
        {
            hba.WriteText("Width", width.ToString());
        }
        else
        {
            hba.DeleteText("Width");
        }

        // bool.ToString stores "True" or "False".
        hba.WriteText("ScrollbarsEnabled", CheckBoxScrollbars.Checked.ToString());
        
        // After an icon change the top window reloads the site, presumably so the new icon shows.
        // Otherwise navigation is left to ButtonBackClicked.
        if (ReloadPage.Value == "1")
        {
            ScriptManager.RegisterStartupScript(this, GetType(), string.Empty, "top.location.href = '/Visi2';", true);
        }
        else
        {
            ButtonBackClicked(sender, e);
        }
    }

    protected void ButtonDeleteClicked(object sender, EventArgs e)
    {
        // Removes the whole panel directory recursively, archived icons included. It then writes
        // Visi2MainTab as "Info" and removes Visi2TabInfo before sending the top window to /Visi2.
        IOAccess.DirectoryDelete(hba.HauseBasePath, true);
        Visi2Helper.WriteCookie(Response, "Visi2MainTab", "Info");
        Visi2Helper.RemoveCookie(Request, Response, "Visi2TabInfo");
        ScriptManager.RegisterStartupScript(this, GetType(), string.Empty, "top.location.href = '/Visi2';", true);
    }

    protected void ButtonBackClicked(object sender, EventArgs e)
    {
        // A back value that fails IsLocalUrl becomes empty. JavaScriptStringEncode keeps quotes
        // and backslashes in the value from ending the script's string literal.
        var back = Request.QueryString["back"];
        if (!Visi2Helper.IsLocalUrl(back))
            back = string.Empty;
        ScriptManager.RegisterStartupScript(this, GetType(), string.Empty, "location.href = '" + HttpUtility.JavaScriptStringEncode(back) + "';", true);
    }

    protected void ButtonUploadPictureClicked(object sender, EventArgs e)
    {
        // FileName is empty when no file was chosen.
        if (!string.IsNullOrEmpty(PictureUpload.FileName))
        {
            try
            {
                // Moves existing icons aside first, so the new file is the only MenuIcon;
                // otherwise an old PNG would keep winning over a newly uploaded JPG.
                DeleteMoveExistingPicture();

                // Only the extension is lowercased, so "Logo.PNG" is saved as MenuIcon.png. The
                // size is in whole kilobytes by integer division, so 1500 bytes shows as 1.
                var path = hba.HauseBasePath + "\\MenuIcon" + Path.GetExtension(PictureUpload.FileName).ToLowerInvariant();
                var size = PictureUpload.PostedFile.ContentLength / 1024;
                PictureUpload.PostedFile.SaveAs(path);
                PictureUpload.PostedFile.InputStream.Dispose();
                PictureUpload.Dispose();
                LabelUploadPicture.Attributes["style"] = "color:green";
                // The label is set before InitInfoPanel, which clears it only when no icon is
                // found afterwards.
                LabelUploadPicture.Text = string.Format(Resource.MSG_SUCCESS_FILE_UPLOADED + "<br />", Path.GetFileName(path), size);

                ReloadPage.Value = "1";
                InitInfoPanel();
            }
            catch (Exception ex)
            {
                LabelUploadPicture.Attributes["style"] = "color:red";
                LabelUploadPicture.Text = string.Format(Resource.MSG_ERROR, ex.Message);
            }
        }
        else
        {
            LabelUploadPicture.Attributes["style"] = "color:red";
            LabelUploadPicture.Text = Resource.MSG_ERR_PLEASE_SELECT_FILE;
        }
    }

    protected void ButtonDeletePictureClicked(object sender, EventArgs e)
    {
        DeleteMoveExistingPicture();
        ReloadPage.Value = "1";
        InitInfoPanel();
    }

    /// <summary>
    /// Archives instead of deleting: each icon is renamed to an underscore, a yyyyMMddhhmmss stamp
    /// from its own DateTime.Now call, and then its original name.
    /// </summary>
    private void DeleteMoveExistingPicture()
    {
        if (File.Exists(Path.Combine(hba.HauseBasePath, "MenuIcon.png")))
        {
            IOAccess.FileMove(
                Path.Combine(hba.HauseBasePath, "MenuIcon.png"),
                Path.Combine(hba.HauseBasePath, "_" + DateTime.Now.ToString("yyyyMMddhhmmss") + "_MenuIcon.png"));
        }
        if (File.Exists(Path.Combine(hba.HauseBasePath, "MenuIcon.jpg")))
        {
            IOAccess.FileMove(
                Path.Combine(hba.HauseBasePath, "MenuIcon.jpg"),
                Path.Combine(hba.HauseBasePath, "_" + DateTime.Now.ToString("yyyyMMddhhmmss") + "_MenuIcon.jpg"));
        }
    }

    protected void ButtonCreateZipClicked(object sender, EventArgs e)
    {
        // The random folder returned here keeps concurrent exports apart. The zip path is a fresh
        // temp file name with ".zip" appended.
        var tmpDir = GetTemporaryDirectory(hba.EntryName);
        var zipName = Path.GetTempFileName() + ".zip";

        foreach (var file in _files)
        {
            CopyFileIfExistToDir(Path.Combine(hba.HauseBasePath, file), tmpDir);
        }

        InterfacesAndClasses2.ZipHelper.ZipFiles(tmpDir, zipName, null);

        var filename = hba.EntryName + ".zip";
        var contdis = @"attachment; filename=" + filename;

        // Clears any page output, sends the zip as an attachment and flushes it. Cleanup has to
        // come before Response.End, which in classic ASP.NET aborts the thread, so code placed
        // after it would not run.
        Response.Clear();
        Response.Buffer = true;
        Response.AddHeader("content-disposition", contdis);
        Response.ContentType = "application/zip";
        Response.TransmitFile(zipName);
        Response.Flush();
        Response.Close();

        if (File.Exists(zipName))
            IOAccess.FileDelete(zipName);

        if (Directory.Exists(tmpDir))
            IOAccess.DirectoryDelete(tmpDir, true);

        Response.End();
    }

    /// <summary>
    /// Resolves the panel directory and rejects any result outside PC_InfoWeb. The trailing
    /// separator on the base makes "PC_InfoWebOther" fail the prefix test. "..\x", a rooted path,
    /// and an empty panel (which resolves to the base itself, without the separator) all give 400.
    /// </summary>
    private static string GetPanelPath(string panel)
    {
        var baseDir = Path.Combine(Visi2Helper.HouseBasePath, "Panels", "PC_InfoWeb");
        var panelDir = Path.Combine(baseDir, panel);
        var fullBase = Path.GetFullPath(baseDir).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) + Path.DirectorySeparatorChar;
        if (!Path.GetFullPath(panelDir).StartsWith(fullBase, StringComparison.OrdinalIgnoreCase))
            throw new HttpException(400, "Invalid panel.");
        return panelDir;
    }

    private static string GetTemporaryDirectory(string dirname)
    {
        // The random middle folder isolates each export; the last folder carries the entry name.
        string tempDirectory = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName(), dirname);
        IOAccess.DirectoryCreate(tempDirectory);
        return tempDirectory;
    }

    private static void CopyFileIfExistToDir(string file, string dir)
    {
        if (File.Exists(file))
        {
            // Overwrite is false, which is fine because the target folder is new and the file
            // names are distinct.
            IOAccess.FileCopy(file, Path.Combine(dir, Path.GetFileName(file)), false);
        }
    }

    
    /// <summary>
    /// Makes the ID box editable, so that ButtonSaveClicked writes the ID.
    /// </summary>
    protected void IDWritableClicked(object sender, EventArgs e)
    {
        TextBoxID.ReadOnly = false;
        TextBoxID.Attributes["style"] = string.Empty;
    }

    protected void VersionWritableClicked(object sender, EventArgs e)
    {
        TextBoxVersion.ReadOnly = false;
        TextBoxVersion.Attributes["style"] = string.Empty;
    }
}
