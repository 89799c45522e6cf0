/*
 * Lets a user with the edit right upload .mp3, .flac or .zip files into a chosen media store
 * folder. It also offers renaming an uploaded file or extracting a zip into its own subfolder. Zip
 * extraction runs on a background thread, which records completion in the session key
 * "SessionUploadState". The page also sets the hidden UploadState field to "1"; the next Page_Load
 * that finds the session key shows the extracted message and resets both. Every file action
 * resolves its target folder through GetSelectedMusicMediaStorePath, which depends on the list box
 * selection made by InitMediaStore.
 */
using System;
using System.Collections;
using System.IO;
using System.Web.UI.WebControls;
using HouseBaseData;
using InterfacesAndClasses;
using InterfacesAndClasses2;

public class Panels_Computer_Media_MusicUpdate : Visi2PageBase, System.Web.SessionState.IRequiresSessionState
{
    protected System.Web.UI.HtmlControls.HtmlLink AltaVioStyleSheet;
    protected System.Web.UI.HtmlControls.HtmlLink boot;
    protected System.Web.UI.HtmlControls.HtmlLink fonts;
    protected System.Web.UI.HtmlControls.HtmlLink icons;
    protected System.Web.UI.HtmlControls.HtmlLink altavioboot;
    protected System.Web.UI.HtmlControls.HtmlLink altaviobootAdd;
    /// <summary>
    /// Exposes the context profile cast to DefaultProfile; the cast throws if the configured
    /// profile is another type.
    /// </summary>
    protected System.Web.Profile.DefaultProfile Profile
    {
        get
        {
            return ((System.Web.Profile.DefaultProfile)(this.Context.Profile));
        }
    }
    protected System.Web.UI.ScriptManager MainScriptManager;
    protected System.Web.UI.WebControls.HiddenField UploadState;
    protected System.Web.UI.WebControls.HiddenField AutoPostBack;

    protected ASP.global_asax ApplicationInstance
    {
        get
        {
            return ((ASP.global_asax)(this.Context.ApplicationInstance));
        }
    }

    protected System.Web.UI.WebControls.ListBox ListBoxMediaStore;
    protected System.Web.UI.WebControls.FileUpload FileUpload;
    protected System.Web.UI.WebControls.Button ButtonUploadFile;
    protected System.Web.UI.HtmlControls.HtmlImage ImgAnimatedGif;
    protected System.Web.UI.HtmlControls.HtmlGenericControl DivAnimatedGif;
    protected System.Web.UI.HtmlControls.HtmlGenericControl DivInfo;
    protected System.Web.UI.WebControls.HiddenField SavedFileName;
    protected System.Web.UI.WebControls.TextBox TextBoxRename;
    protected ASP.usercontrols_button_ascx ButtonRename;
    protected System.Web.UI.HtmlControls.HtmlGenericControl DivRename;
    protected ASP.usercontrols_button_ascx ButtonBrowse;
    protected System.Web.UI.HtmlControls.HtmlTableRow tr_store;
    protected System.Web.UI.HtmlControls.HtmlGenericControl content;
    protected System.Web.UI.UpdatePanel UpdatePanelMain;
    protected System.Web.UI.HtmlControls.HtmlForm form;

    protected void Page_Load(object sender, EventArgs e)
    {
        // The right check comes before any other work, including the store listing and the session
        // state check.
        SecurityHelper.CheckRight("MediaAudio_EditMusic");
        Visi2Helper.SetLastAccessed(this.Page, Session);

        // The store list is built only on the first request. On postbacks the list box keeps its
        // items and the user's selection through view state.
        if (!IsPostBack)
        {
            // load available stores
            InitMediaStore();

            // check rights to select store
            if (!SecurityHelper.HasRight("MediaAudio_BrowseMediaStores"))
            {
                tr_store.Attributes["style"] = "display:none"; //user is not allowed to select store
            }
        }
        // After extracting files
        if (Session["SessionUploadState"] != null)
        {
            ShowInfo(Resources.Resource.CONFIG_MUSIC_UPDATE_MSG_FILES_EXTRACTED, true);
            // reset state
            Session.Remove("SessionUploadState");
            // Setting the field back to "0" undoes the "1" written when extraction started.
            UploadState.Value = "0";
        }
    }

    void InitMediaStore()
    {
        ListBoxMediaStore.Items.Clear();
        // Each subdirectory under MediaStores becomes one entry, with the folder name used as both
        // text and value.
        foreach (string path in Directory.GetDirectories(Visi2Helper.HouseBasePath + "\\Controls\\MediaServices\\MediaStores"))
        {
            string storeName = Path.GetFileName(path);
            ListBoxMediaStore.Items.Add(new ListItem(storeName, storeName));
        }
        // "_Main" is preselected when it exists. Otherwise nothing is selected, and
        // GetSelectedMusicMediaStorePath returns an empty string.
        if (ListBoxMediaStore.Items.FindByText("_Main") != null)
            ListBoxMediaStore.SelectedValue = "_Main";
    }


    void ShowError(string error)
    {
        // Both message helpers hide the rename section. Callers that must keep it visible set its
        // style again afterwards.
        DivRename.Attributes["style"] = "display:none"; // hide rename section
        DivAnimatedGif.Attributes["style"] = "display:none";
        DivInfo.Attributes["style"] = "color:red;";
        DivInfo.InnerText = error;
    }
    void ShowInfo(string info, bool hideAnimatedGif = false)
    {
        DivRename.Attributes["style"] = "display:none"; // hide rename section
        DivAnimatedGif.Attributes["style"] = hideAnimatedGif ? "display:none" : string.Empty;
        DivInfo.Attributes["style"] = "color:black;";
        DivInfo.InnerText = info;
    }

    protected void ButtonUploadClicked(object sender, EventArgs e)
    {
        DivInfo.Attributes["style"] = "color:red;";
        DivInfo.InnerText = string.Empty;
        string fileName = FileUpload.FileName;

        if (string.IsNullOrEmpty(fileName))
        {
            ShowError(Resources.Resource.MSG_ERROR_PLEASE_CHOOSE_FILE);
            return;
        }
            

        // Lowercasing first makes the check case-insensitive: "Song.MP3" gives ".mp3" and is
        // accepted.
        string extension = Path.GetExtension(fileName.ToLower());
        if (extension != ".mp3" && extension != ".flac" && extension != ".zip")
        {
            ShowError(Resources.Resource.CONFIG_MUSIC_MSG_PLEASE_USE_SUPPORTED_FORMAT);
            return;
        }

        UploadMedia();
    }

    void UploadMedia()
    {
        try
        {
            //Save File Path
            string filePath = GetSelectedMusicMediaStorePath() + "\\" + FileUpload.FileName;
            // A zip upload is renamed only when a file of the same name already exists. Other
            // formats keep their name and are saved to the same path.
            bool isZip = filePath.ToLower().EndsWith(".zip");
            if (File.Exists(filePath))
            {
                if (isZip) // Give the file a temp name, so the enumerator will not match the zip file
                {
                    filePath = GetSelectedMusicMediaStorePath() + "\\" + GetTempFileName() + Path.GetExtension(FileUpload.FileName);                    
                }
            }

            // Upload the file
            FileUpload.SaveAs(filePath);
            // The size is shown in whole kilobytes using integer division: 1536 bytes gives 1, and
            // anything under 1024 bytes gives 0.
            ShowInfo(string.Format(Resources.Resource.MSG_SUCCESS_FILE_UPLOADED, FileUpload.PostedFile.FileName, FileUpload.PostedFile.ContentLength / 1024), true);

            // Extract zip if needed
            if (isZip)
            {                
                // Extraction targets the store folder itself. ButtonRenameClicked instead extracts
                // into a subfolder named after the typed name.
                StartExtractingFiles(filePath, GetSelectedMusicMediaStorePath());
            }
        }
        catch (Exception ex)
        {
            // Any exception from the path lookup, the save or starting extraction is reported here
            // with its message.
            ShowError(string.Format(Resources.Resource.MSG_ERROR_0, ex.Message));
        }
    }

    void StartExtractingFiles(string filename, string dir)
    {
        // ShowInfo is called without hiding the animated gif, so the spinner stays visible while
        // the worker runs.
        ShowInfo(Resources.Resource.CONFIG_MUSIC_MSG_ZIP_IS_BEING_EXTRACTED);
        // A thread start takes one object, so both paths travel in a list. ExtractFiles reads the
        // file name at index 0 and the target folder at index 1, so the order must match.
        ArrayList parameters = new ArrayList();
        parameters.Add(filename);
        parameters.Add(dir);

        System.Threading.Thread Worker = new System.Threading.Thread(ExtractFiles);
        // As a background thread, the worker does not keep the process alive when it shuts down.
        Worker.IsBackground = true;
        Worker.Start(parameters);

        UploadState.Value = "1"; // Signal JS to query server for state
    }

    private void ExtractFiles(object parameters)
    {
        string filename = (string)((ArrayList)parameters)[0];
        string dir = (string)((ArrayList)parameters)[1];

        try
        {
            if (!Directory.Exists(dir))
                IOAccess.DirectoryCreate(dir);

            ZipHelper.UnZipFiles(filename, dir, string.Empty, true, false);
        }
        catch (Exception)
        {
        }

        // The finished flag is written after the try block, so it is set whether extraction
        // succeeded or failed.
        Session["SessionUploadState"] = "ExtractFinished";
    }

    string GetSelectedMusicMediaStorePath()
    {
        if (!string.IsNullOrEmpty(ListBoxMediaStore.SelectedValue))
        {
            HouseBaseAccess entryAccess = new HouseBaseAccess(Visi2Helper.HouseBasePath + "\\Controls\\MediaServices\\MediaStores\\" + ListBoxMediaStore.SelectedValue);
            // The case-insensitive "_main" store builds its music folder under FilePath; for
            // example, "D:\Media" becomes "D:\Media\Music\Files". Every other store uses its
            // MusicFilePath value as it stands.
            string dir = entryAccess.EntryName.ToLower() == "_main" ? entryAccess.ReadText("FilePath", "") + "\\Music\\Files" : entryAccess.ReadText("MusicFilePath", "");
            
            // The folder is created on every call when missing, so even a lookup has that side
            // effect.
            if (!Directory.Exists(dir))
                IOAccess.DirectoryCreate(dir);

            return dir;
        }
        return string.Empty;
    }
    
    protected void ButtonBrowseClicked(object sender, EventArgs e)
    {
        // Without the browse right this handler does nothing. The Filer page gets its root folder
        // and return page through the session.
        if (SecurityHelper.HasRight("MediaAudio_BrowseMediaStores"))
        {
            Session["WFRoot"] = Visi2Helper.UrlEncode(GetSelectedMusicMediaStorePath());
            Session["WFReturn"] = "MusicUpdate.aspx";
            Response.Redirect("Filer.aspx");
        }
    }
    protected void ButtonRenameClicked(object sender, EventArgs e)
    {
        string savedFilePath = SavedFileName.Value;
        // SavedFileName comes from the client, so the path is checked to lie within the selected
        // store before any move or extraction.
        if (!Visi2Helper.IsPathWithin(savedFilePath, GetSelectedMusicMediaStorePath()))
        {
            ShowError(Resources.Resource.MSG_ERR_FILE_NOT_FOUND);
            return;
        }

        if (savedFilePath.ToLower().EndsWith(".zip")) // If it's a Zip, we create a new folder for it
        {
            // For example, typing "Album.zip" targets "<store>\Album". An existing folder of that
            // name stops the action.
            if (Directory.Exists(GetSelectedMusicMediaStorePath() + "\\" + Path.GetFileNameWithoutExtension(TextBoxRename.Text)))
            {
                ShowError(string.Format(Resources.Resource.CONFIG_MUSIC_DIRECTORY_ALREADY_EXISTS,
                                        Path.GetFileNameWithoutExtension(TextBoxRename.Text), ListBoxMediaStore.SelectedValue));
                // Clearing the display style shows the rename section again after ShowError hid
                // it, so the user can type another name.
                DivRename.Attributes["style"] = "display:";
                return;
            }
            
            StartExtractingFiles(savedFilePath, GetSelectedMusicMediaStorePath() + "\\" + Path.GetFileNameWithoutExtension(TextBoxRename.Text));
            return;
        }

        // Path.GetFileName keeps only the last segment of the typed name, so the file always lands
        // directly in the store folder.
        if (File.Exists(GetSelectedMusicMediaStorePath() + "\\" + Path.GetFileName(TextBoxRename.Text)))
        {
            ShowError(string.Format(Resources.Resource.CONFIG_MUSIC_FILE_ALREADY_EXISTS, TextBoxRename.Text, ListBoxMediaStore.SelectedValue));
            DivRename.Attributes["style"] = "display:";
            return;
        }
        
        

        IOAccess.FileMove(savedFilePath, GetSelectedMusicMediaStorePath() + "\\" + Path.GetFileName(TextBoxRename.Text));
        ShowInfo(string.Format(Resources.Resource.MSG_SUCCESS_FILE_UPLOADED_AND_RENAMED, TextBoxRename.Text), true);
    }

    private static string GetTempFileName()
    {
        // Path.GetTempFileName creates an empty file and returns its path. That file is deleted,
        // and only its base name is kept as a name unlikely to clash.
        string result = Path.GetTempFileName();
        IOAccess.FileDelete(result);
        return Path.GetFileNameWithoutExtension(result);
    }
}
