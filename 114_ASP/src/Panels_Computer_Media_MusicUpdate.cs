/*
 * Uploads music files (mp3, wma or zip) into a store folder picked from a list box, renames saved
 * files, and unpacks zip archives on a background thread. Page_Load checks access, fills the store
 * list on the first request, and resets the status display once a background job has left a flag
 * in session state. Upload, rename and browse all get the target folder from GetListboxPath, which
 * reads the selected store's settings and creates the folder when it is missing. ShowGif is the
 * shared way to hide the rename panel, show or hide the animated image, and write a status message
 * into DivInfo.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Collections;
using System.IO;
using System.Threading;
using InterfacesAndClasses;
using InterfacesAndClasses2;

/// <summary>
/// Implementing IRequiresSessionState gives the handlers and the unpacking thread access to
/// Session, which carries the finish flag and the browse settings.
/// </summary>
public class Panels_Computer_Media_MusicUpdate : Visi2PageBase, System.Web.SessionState.IRequiresSessionState
{
    #region Steuerelemente

    protected HtmlLink AltaVioStyleSheet;
    protected ScriptManager MainScriptManager;
    protected HiddenField UploadState;
    protected HiddenField AutoPostBack;
    protected HtmlGenericControl title;
    protected ListBox ListBoxMediaStore;
    protected FileUpload FileUpload;
    protected Button ButtonUploadFile;
    protected HtmlImage ImgAnimatedGif;
    protected HtmlGenericControl DivInfo;
    protected HiddenField SavedFileName;
    protected TextBox TextBoxRename;
    protected ASP.usercontrols_button_ascx ButtonRename;
    protected HtmlGenericControl DivRename;
    protected ASP.usercontrols_button_ascx ButtonBrowse;
    protected HtmlTableRow tr_store;
    protected HtmlGenericControl content;
    protected UpdatePanel UpdatePanelMain;
    protected HtmlForm form;

    #endregion

    #region Eigenschaften

    /// <summary>
    /// Both properties cast the context's objects to the generated profile and application types.
    /// </summary>
    protected System.Web.Profile.DefaultProfile Profile { get { return (System.Web.Profile.DefaultProfile)Context.Profile; } }
    protected ASP.global_asax ApplicationInstance { get { return (ASP.global_asax)Context.ApplicationInstance; } }

    #endregion

    #region Page_Load

    /// <summary>
    /// The read right is checked on every request, postbacks included, before any other work.
    /// </summary>
    protected void Page_Load(object sender, System.EventArgs e)
    {
        //  Nur Berechtigte dürfen hier rein !
        SecurityHelper.CheckRight("NUR2158", null);
        Visi2Helper.SetLastAccessed(this.Page, this.Session);

        // The list is filled only on the first request, so the user's selection survives
        // postbacks.
        if (!Page.IsPostBack)
        {
            Initialize();

            //  Ablage-Zeile ausblenden, wenn kein Schreibrecht da ist
            if (!SecurityHelper.HasRight("NUR2159", null))
            {
                // Without the write right the store row is collapsed and hidden, but its controls
                // stay on the page.
                tr_store.Attributes["style"] = "height:0px; display:none;";
            }
        }

        //  UploadButtonZurücksetzen
        if (Session["UploadState"] != null)
        {
            //  kehrt der normale Zustand zurück
            ShowGif(string.Empty, true);
            Session.Remove("BackState");
            // Clears the marker value that UploadPack wrote into the hidden field.
            UploadState.Value = "";
        }

    }

    /// <summary>
    /// Lists each subfolder of HouseBasePath\Media\Music by its folder name, used as both text and
    /// value, and preselects the entry "Test" when it exists.
    /// </summary>
    private void Initialize()
    {
        ListBoxMediaStore.Items.Clear();
        foreach (string s in Directory.GetDirectories(Visi2Helper.HouseBasePath + @"\Media\Music"))
        {
            string txt = Path.GetFileName(s);
            ListBoxMediaStore.Items.Add(new ListItem(txt, txt));
        }
        //  die Store wird gleich hier ausgewählt, falls vorhanden
        if (ListBoxMediaStore.Items.FindByText("Test") != null)
        {
            ListBoxMediaStore.SelectedValue = "Test";
        }
    }

    /// <summary>
    /// A call with one argument binds to this overload rather than the one with an optional
    /// parameter, so the image is always hidden here.
    /// </summary>
    private void ShowGif(string s)
    {
        DivRename.Attributes["style"] = "height:0px; display:none;";
        ImgAnimatedGif.Attributes["style"] = "display:none";

        DivInfo.Attributes["style"] = "display:block; margin:0 auto; width:400px;";
        DivInfo.InnerText = s;
    }
    /// <summary>
    /// With show set to true the animated image is displayed centred; otherwise it is hidden. The
    /// rename panel is hidden in both cases.
    /// </summary>
    private void ShowGif(string s, bool show = false)
    {
        DivRename.Attributes["style"] = "height:0px; display:none;";
        ImgAnimatedGif.Attributes["style"] = show ? "display:block; margin: 10px auto;" : "display:none";

        DivInfo.Attributes["style"] = "display:block; margin:0 auto; width:400px;";
        DivInfo.InnerText = s;
    }
    #endregion

    #region Button-Ereignisse

    /// <summary>
    /// Each check shows its own message and stops early; only a file that passes every check
    /// reaches UploadBeginn.
    /// </summary>
    protected void ButtonUploadClicked(object sender, System.EventArgs e)
    {
        DivInfo.Attributes["style"] = "display:block; margin:0 auto; width:400px;";
        DivInfo.InnerText = string.Empty;
        if (!SecurityHelper.HasRight("NUR2159", null))
        {
            ShowGif("Keine Berechtigung!");
            return;
        }
        string filename = FileUpload.FileName;

        //  Überprüfungen 
        if (string.IsNullOrEmpty(filename))
        {
            ShowGif("Keine Datei selektiert!");
            return;
        }

        // The name is lowercased first, so "Song.MP3" gives ".mp3" and is accepted; "a.tar.zip"
        // gives ".zip".
        string MediaExt = System.IO.Path.GetExtension(filename.ToLower());
        if (MediaExt != ".mp3" && MediaExt != ".wma" && MediaExt != ".zip")
        {
            ShowGif("Dateiformat falsch! mp3, wma oder zip");
            return;
        }

        UploadBeginn();
    }

    private void UploadBeginn()
    {
        try
        {
            // The file name sent by the client is appended to the folder of the selected store.
            string SavePath = GetListboxPath() + @"\" + FileUpload.FileName;
            bool DateiIsZIP = SavePath.ToLower().EndsWith(".zip");

            // Only a zip that already exists gets a new name. An mp3 or wma with the same name is
            // written over by SaveAs.
            if (File.Exists(SavePath))
            {
                //  Existiert eine ZIP-Datei schon, wird sie
                //  unter einem neuen, eindeutigen Namen gespeichert.

                if (DateiIsZIP)
                {
                    //  Dateinamen durch einen eindeutigen Namen ersetzen
                    SavePath = GetListboxPath() + @"\" + GetTempFileName() + Path.GetExtension(FileUpload.FileName);
                }
            }

            FileUpload.SaveAs(SavePath);
            // The size uses integer division: 1536000 bytes shows as 1500 KB, and 1000 bytes shows
            // as 0 KB.
            ShowGif("Die Datei " + FileUpload.PostedFile.FileName + " wurde mit " + FileUpload.PostedFile.ContentLength / 1024 + " KB übertragen", true);
            //  Die Datei wird entpackt.
            if (DateiIsZIP)
            {
                // The archive is unpacked into the store folder itself, not into a subfolder.
                UploadPack(SavePath, GetListboxPath());
            }
        }
        catch (Exception exp)
        {
            // Any failure while saving or starting the unpack is shown as a message instead of
            // being thrown.
            ShowGif("Fehler: " + exp.Message);
        }
    }

    /// <summary>
    /// The request returns at once without waiting for the unpack. ParameterizedThreadStart takes a
    /// single object, so the source file and target folder are packed into an ArrayList in that
    /// order.
    /// </summary>
    private void UploadPack(string QuellFileName, string ZielPath)
    {
        //  Die Datei wird im Hintergrund entpackt.
        ShowGif("Background-Aufgabe ist gestartet!", false);

        ArrayList p = new ArrayList();
        p.Add(QuellFileName);
        p.Add(ZielPath);

        Thread myThread;
        myThread = new Thread(Entpacken);
        // A background thread does not keep the process alive if the application shuts down.
        myThread.IsBackground = true; //  immer als Background machen.
        myThread.Start(p);

        UploadState.Value = "DateiAufgelöst";
    }

    /// <summary>
    /// Runs on its own thread. On success it sets Session["UploadState"], which Page_Load reads on
    /// a later request to reset the display. Errors are only written to the trace and never reach
    /// the page.
    /// </summary>
    private void Entpacken(object Daten)
    {
        try
        {
            string QName = (string)((ArrayList)Daten)[0];
            string ZielVerzeichnis = (string)((ArrayList)Daten)[1];
            //  Zielverzeichnis anlegen, falls nicht vorhanden:
            if (!Directory.Exists(ZielVerzeichnis))
            {
                Directory.CreateDirectory(ZielVerzeichnis);
            }
            ZipHelper.UnZipFiles(QName, ZielVerzeichnis, string.Empty, true);
            //  Meldung das Fertig ist:
            Session["UploadState"] = "Hintergrundaufgabe fertig";
        }
        catch (Exception exp)
        {
            System.Diagnostics.Trace.WriteLine("Entpacken: " + exp.Message);
        }
    }

    /// <summary>
    /// A store whose entry name is "desktop" (any case) uses its "Verzeichnis" setting plus \MUSIC;
    /// any other store uses "Stammdir". With no selection the result is an empty string and no
    /// folder is created.
    /// </summary>
    private string GetListboxPath()
    {
        if (!string.IsNullOrEmpty(ListBoxMediaStore.SelectedValue))
        {
            HouseBaseAccess HBase = new HouseBaseAccess(Visi2Helper.HouseBasePath + @"\Media\Music\" + ListBoxMediaStore.SelectedValue);
            //  Beim Desktop liegt die Musik im Unterordner MUSIC des Verzeichnisses.
            //  Existiert der Ordner nicht, wird er angelegt.
            string AbsolutMusicSubFolder = (HBase.EntryName.ToLower() == "desktop" ? HBase.ReadText("Verzeichnis", string.Empty) + @"\MUSIC" : HBase.ReadText("Stammdir", string.Empty));
            if (!Directory.Exists(AbsolutMusicSubFolder))
            {
                Directory.CreateDirectory(AbsolutMusicSubFolder);
            }
            return AbsolutMusicSubFolder;
        }
        return string.Empty;
    }

    /// <summary>
    /// Stores the encoded folder and the return URL in session state, then redirects.
    /// Response.Redirect ends the current response.
    /// </summary>
    protected void ButtonBrowseClicked(object sender, System.EventArgs e)
    {

        //  speichert den aktuellen Mediastore in der Session
        //  und wechselt zum Datei-Browser
        if (SecurityHelper.HasRight("NUR2158", null))
        {
            Session["BrowseDir"] = Visi2Helper.UrlEncode(GetListboxPath());
            Session["UprFeed"] = "/Panels/Computer/Media/MusicUpdate.aspx";

            Response.Redirect("/Panels/Computer/FileSystem/BrowseDlg.aspx");
        }
    }

    protected void ButtonRenameClicked(object sender, System.EventArgs e)
    {
        if (!SecurityHelper.HasRight("NUR2159", null))
        {
            ShowGif("Keine Berechtigung!");
            return;
        }
        // The hidden field holds the path of the file that was saved earlier.
        string SavedPath = SavedFileName.Value;
        string Ablage = GetListboxPath();
        // For a zip the new name loses its extension, because it names a folder to unpack into
        // rather than a file.
        string ZielName = SavedPath.ToLower().EndsWith(".zip") ? Path.GetFileNameWithoutExtension(TextBoxRename.Text) : TextBoxRename.Text;
        // Both the saved file and the new target must lie strictly inside the store folder, as
        // checked by IsInFolder.
        if (string.IsNullOrEmpty(SavedPath) || !IsInFolder(Ablage, SavedPath) || !IsInFolder(Ablage, Ablage + @"\" + ZielName))
        {
            ShowGif("Ungültiger Dateiname!");
            return;
        }
        // A zip is not renamed. It is unpacked into a new subfolder, and if that folder already
        // exists the request is refused and the rename panel is shown again.
        if (SavedPath.ToLower().EndsWith(".zip"))
        {
            //  Wenn ZIP-Datei, dann Target = Pfad + Dateiname ohne Ext. und Wenn Target schon da ist, dann Umbennung verweigern
            if (Directory.Exists(GetListboxPath() + @"\" + Path.GetFileNameWithoutExtension(TextBoxRename.Text)))
            {
                ShowGif("Es gibt schon einen Ordner für die Datei " + Path.GetFileNameWithoutExtension(TextBoxRename.Text) + " in der Media_Music-Ablage der Listbox:" + ListBoxMediaStore.SelectedValue + "!");
                DivRename.Attributes["style"] = "height:160px; border: solid 1px #98b0de; display:block;";
            }
            else
            {
                UploadPack(SavedPath, GetListboxPath() + @"\" + Path.GetFileNameWithoutExtension(TextBoxRename.Text));
            }
        }
        else
        {
            //  einfacher File-Move wenn Neuer Name nicht existiert.
            if (File.Exists(GetListboxPath() + @"\" + TextBoxRename.Text))
            {
                ShowGif("Es gibt schon eine Datei mit dem Namen " + TextBoxRename.Text + " in der Media_Music-Ablage der Listbox:" + ListBoxMediaStore.SelectedValue + "!");
                DivRename.Attributes["style"] = "height:160px; border: solid 1px #98b0de; display:block;";
            }
            else
            {
                // The move only runs when no file with the new name exists in the store.
                File.Move(SavedPath, GetListboxPath() + @"\" + TextBoxRename.Text);
                ShowGif("Die Datei wurde nach " + TextBoxRename.Text + " umbenannt!", true);
            }
        }

    }

    #endregion

    #region Hilfsmethoden

    /// <summary>
    /// Both paths are made absolute before comparing, ignoring case. With folder "C:\M",
    /// "C:\M\a.mp3" passes, "C:\M\..\x" becomes "C:\x" and fails, and "C:\M\" fails because it is
    /// not longer than the root.
    /// </summary>
    private static bool IsInFolder(string folder, string path)
    {
        string root = Path.GetFullPath(folder.TrimEnd('\\', '/') + @"\");
        string full = Path.GetFullPath(path);
        return full.Length > root.Length && full.StartsWith(root, StringComparison.OrdinalIgnoreCase);
    }

    /// <summary>
    /// Path.GetTempFileName creates an empty file in the temp folder. It is deleted at once and
    /// only its base name is kept for use as a new file name.
    /// </summary>
    private static string GetTempFileName()
    {
        string tempFile = Path.GetTempFileName();
        File.Delete(tempFile);
        return Path.GetFileNameWithoutExtension(tempFile);
    }

    #endregion

}
