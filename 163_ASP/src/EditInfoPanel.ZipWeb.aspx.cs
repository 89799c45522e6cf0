/*
 * Edits one info-panel entry whose settings travel as a ZipWeb object, kept in session together
 * with the entry's folder or ID string and the name of a newly picked picture. On the first
 * request Page_Load builds the ZipWeb from query-string values, stores it in session and fills the
 * form; every later handler reads the form and those session values instead. The create handler
 * packs the form into a zip through the service layer, writes screen settings, and then either
 * registers a new entry or refreshes an existing one through Popup, removing working folders and
 * zips afterwards. Save rewrites an existing zip's fields, picture deletion repeats the create
 * flow with the image cleared, and delete removes the entry and its files before leaving the page.
 */
using System;
using altaVio.Models.DataModels;

public partial class Panels_Computer_InfoPanel_EditInfoPanel : System.Web.UI.Page
{
    /// <summary>
    /// Session keys for the three values that must survive postbacks: the edited ZipWeb, the
    /// entry's folder or ID string, and the file name of a picture chosen through the upload
    /// button.
    /// </summary>
    const string InfoPanel_Session_Name = "InfoPanel";
    const string InfoPanel_Folder_Session_Name = "InfoPanel_Folder";
    const string InfoPanel_Upload_Session_Name = "InfoPanel_Upload";

    /// <summary>
    /// Client-side confirm for the delete button; {0} receives a resource message that is unescaped
    /// in the browser, and returning false from confirm cancels the postback.
    /// </summary>
    const string CONFIG_INFOPANEL_DELETE_JAVA_SCRIPT = @"var msg = unescape('{0}'); var val=confirm(msg); return val;";
    /// <summary>
    /// Doubled braces survive String.Format as literal JavaScript braces. {0} is the
    /// JavaScript-encoded zip path, {1} the confirmation text and {2} the alert text. When
    /// checkZipExists(zip) is false the user is asked to confirm and the result of
    /// loadZipFileFromWeb is returned; when it is true an alert is shown and the postback is
    /// cancelled.
    /// </summary>
    const string CONFIG_INFOPANEL_VALIDATE_JAVA_SCRIPT = @"var zip = unescape('{0}'); var val = checkZipExists(zip); if(!val){{ val = confirm(unescape('{1}')); if(val){{ return loadZipFileFromWeb(zip); }} else{{ return false; }} }} else{{ alert(unescape('{2}')); return false; }}";
    
    #region properties

    /// <summary>
    /// The setter turns null into a fresh ZipWeb, so once set the session slot is never null; the
    /// getter still returns null when the slot was never written or the session was lost, and
    /// callers dereference the result without checking.
    /// </summary>
    private ZipWeb Configuration
    {
        set
        {
            if (value == null)
            {
                this.Session[InfoPanel_Session_Name] = new ZipWeb();
            }
            else
            {
                this.Session[InfoPanel_Session_Name] = value;
            }
        }
        get
        {
            if (null == this.Session[InfoPanel_Session_Name])
            {
                return null;
            }
            return (ZipWeb)this.Session[InfoPanel_Session_Name];
        }
    }

    /// <summary>
    /// Setting null stores "", so the getter returns null only if nothing was ever stored; callers
    /// test both null and "" to mean "no existing entry yet".
    /// </summary>
    private string Configuration_Folder
    {
        set
        {
            if (value == null)
            {
                this.Session[InfoPanel_Folder_Session_Name] = "";
            }
            else
            {
                this.Session[InfoPanel_Folder_Session_Name] = value;
            }
        }
        get
        {
            if (null == this.Session[InfoPanel_Folder_Session_Name])
            {
                return null;
            }
            return (string)this.Session[InfoPanel_Folder_Session_Name];
        }
    }

    /// <summary>
    /// Holds the file name recorded by UploadPicture, not a folder; it is reset to "" after a
    /// successful create or a picture deletion so the same picture is not applied twice.
    /// </summary>
    private string Configuration_UploadFolder
    {
        set
        {
            if (value == null)
            {
                this.Session[InfoPanel_Upload_Session_Name] = "";
            }
            else
            {
                this.Session[InfoPanel_Upload_Session_Name] = value;
            }
        }
        get
        {
            if (null == this.Session[InfoPanel_Upload_Session_Name])
            {
                return null;
            }
            return (string)this.Session[InfoPanel_Upload_Session_Name];
        }
    }

    #endregion
    #region pageHandling methods

    /// <summary>
    /// Runs its work only on the first request; on postbacks the controls keep their values through
    /// view state and the handlers rely on the session properties.
    /// </summary>
    protected void Page_Load(object sender, EventArgs e)
    {
        if (!Page.IsPostBack)
        {
            string id;
            string name;
            string path;
            string description;
            string version;
            string url;
            int index;
            string img;
            string imgPath;
            int width;
            int refresh;
            string scrollbars;
            string script;
            string p1;
            string p1Desc;
            string p2;
            string p2Desc;
            string p3;
            string p3Desc;
            string p4;
            string p4Desc;
            string p5;
            string p5Desc;

            // A missing query key yields null for these string values; NAME and ID only fill text
            // boxes, while PATH becomes the ZipWeb path.
            id = this.Request.QueryString["ID"];
            name = this.Request.QueryString["NAME"];
            path = this.Request.QueryString["PATH"];
            description = this.Request.QueryString["DESCRIPTION"];
            version = this.Request.QueryString["VERSION"];
            url = this.Request.QueryString["URL"];
            // Convert.ToInt32 returns 0 for a null string, so a missing INDEX, WIDTH or REFRESH
            // becomes 0, while non-numeric text throws a FormatException.
            index = Convert.ToInt32(this.Request.QueryString["INDEX"]);
            img = this.Request.QueryString["IMG"];
            imgPath = this.Request.QueryString["IMG_PATH"];
            width = Convert.ToInt32(this.Request.QueryString["WIDTH"]);
            refresh = Convert.ToInt32(this.Request.QueryString["REFRESH"]);
            scrollbars = this.Request.QueryString["SCROLLBAR"];
            script = this.Request.QueryString["SCRIPT"];
            p1 = this.Request.QueryString["P1"];
            p1Desc = this.Request.QueryString["P1_DESC"];
            p2 = this.Request.QueryString["P2"];
            p2Desc = this.Request.QueryString["P2_DESC"];
            p3 = this.Request.QueryString["P3"];
            p3Desc = this.Request.QueryString["P3_DESC"];
            p4 = this.Request.QueryString["P4"];
            p4Desc = this.Request.QueryString["P4_DESC"];
            p5 = this.Request.QueryString["P5"];
            p5Desc = this.Request.QueryString["P5_DESC"];

            // The ID and version rows stay hidden until the create handler or PreloadData has an
            // entry to show.
            this.tr_id.Visible = false;
            this.tr_version.Visible = false;


            // Collects the query values into a new ZipWeb; the NAME and ID values are not part of
            // it and only reach the form.
            ZipWeb zip = new ZipWeb();
            zip.Path = path;
            zip.Description = description;
            zip.Version = version;
            zip.Url = url;
            zip.Index = index;
            zip.Img = img;
            zip.Width = width;
            zip.Refresh = refresh;
            zip.Scrollbar = scrollbars;
            zip.Script = script;
            zip.P1 = p1;
            zip.P2 = p2;
            zip.P3 = p3;
            zip.P4 = p4;
            zip.P5 = p5;
            zip.P1_Desc = p1Desc;
            zip.P2_Desc = p2Desc;
            zip.P3_Desc = p3Desc;
            zip.P4_Desc = p4Desc;
            zip.P5_Desc = p5Desc;
            

            // Only the ZipWeb slot is written here; the folder and upload slots keep whatever the
            // session already held.
            Configuration = zip;

            this.TextBoxName.Text = name;
            this.TextBoxID.Text = id;
            this.TextBoxDescription.Text = description;
            this.TextBoxVersion.Text = version;
            this.TextBoxIndex.Text = index.ToString();
            this.TextBoxSiteUrl.Text = url;
            // A width of 0 is shown as an empty box and a refresh of 0 as "60"; for example a
            // request without REFRESH shows 60, and the create handler will later store that 60.
            this.TextBoxWidth.Text = (width == 0) ? "" : width.ToString();
            this.TextBoxRefreshInSec.Text = (refresh == 0) ? "60" : refresh.ToString();
            // Only the exact string "yes" ticks the box; the handlers write back "yes" or "no".
            this.CheckBoxScrollbars.Checked = (scrollbars == "yes") ? true : false;
            this.TextBoxSiteScript.Text = script;
            this.TextBoxP1Desc.Text = p1Desc;
            this.TextBoxP1.Text = p1;
            this.TextBoxP2Desc.Text = p2Desc;
            this.TextBoxP2.Text = p2;
            this.TextBoxP3Desc.Text = p3Desc;
            this.TextBoxP3.Text = p3;
            this.TextBoxP4Desc.Text = p4Desc;
            this.TextBoxP4.Text = p4;
            this.TextBoxP5Desc.Text = p5Desc;
            this.TextBoxP5.Text = p5;

            // A missing IMG parameter gives null, which is not equal to "", so it takes the else
            // branch rather than hiding the picture.
            if (img == "")
            {
                this.ImgPicture.Visible = false;
                this.ButtonDeletePicture.Visible = false;
            }
            else
            {
                // This placeholder path marks a picture that could not be found: the default icon
                // is shown along with a message naming the expected location, and the
                // query-supplied name is HTML-encoded before going into InnerHtml.
                if (imgPath == "~/Images/imagenotavailable.png")
                {
                    this.ImgPicture.Src = "~/Images/faviconDefault.png";
                    this.DivPictureInfo.InnerHtml = "<div style='overflow-wrap:break-word;'>" + GetGlobalResourceObject("Resource", "CONFIG_INFO_PANEL_FILE_NOT_FOUND") + Server.HtmlEncode(this.Request.ApplicationPath + "/Panels/Computer/infoPanel/picture/" + img) + " </div>";
                }
                else
                {
                    this.ImgPicture.Src = imgPath;
                }
                this.ImgPicture.Visible = true;
                this.ButtonDeletePicture.Visible = true;
            }

            // The path is JavaScript-string-encoded before it is placed inside the quoted script,
            // so quotes in a path cannot end the string literal.
            this.ButtonCreateZip.OnClientClick = String.Format(CONFIG_INFOPANEL_VALIDATE_JAVA_SCRIPT, System.Web.HttpUtility.JavaScriptStringEncode(zip.Path), GetGlobalResourceObject("Resource", "CONFIG_MSG_ERROR_ZIP_NAME_FOUND"), GetGlobalResourceObject("Resource", "CONFIG_MSG_ERROR_ZIP_NAME_EXISTS"));

            this.ButtonDelete.OnClientClick = String.Format(CONFIG_INFOPANEL_DELETE_JAVA_SCRIPT, GetGlobalResourceObject("Resource", "CONFIG_INFOPANEL_DELETE_MSG"));
            
        }
    }
    #endregion

    #region editor events
    /// <summary>
    /// Builds a ZipWeb from the form, chooses the working path, packs it with ZipInfoPanel and,
    /// only when that succeeds, writes the screen settings and either updates the existing entry
    /// (folder known) or registers a new one.
    /// </summary>
    protected void ButtonCreateZipClicked(object sender, EventArgs e)
    {
        if (this.Page.IsValid)
        {
            ZipWeb zip = new ZipWeb();

            zip.Path = this.TextBoxName.Text;
            zip.Description = this.TextBoxDescription.Text;
            zip.Version = this.TextBoxVersion.Text;
            zip.Url = this.TextBoxSiteUrl.Text;

            int index;
            int width;
            int refreshInSec;

            // Empty or non-numeric text falls back to 0 for index, width and refresh; for example
            // "abc" in the width box stores Width 0.
            if (Int32.TryParse(this.TextBoxIndex.Text, out index))
            {
                zip.Index = index;
            }
            else
            {
                zip.Index = 0;
            }

            if (Int32.TryParse(this.TextBoxWidth.Text, out width))
            {
                zip.Width = width;
            }
            else
            {
                zip.Width = 0;
            }

            if (Int32.TryParse(this.TextBoxRefreshInSec.Text, out refreshInSec))
            {
                zip.Refresh = refreshInSec;
            }
            else
            {
                zip.Refresh = 0;
            }
            
            
            // The checkbox is stored as the strings "yes" or "no", matching the test in Page_Load
            // and PreloadData.
            zip.Scrollbar = (this.CheckBoxScrollbars.Checked == true) ? "yes" : "no";
            zip.Script = this.TextBoxSiteScript.Text;
            zip.P1_Desc = this.TextBoxP1Desc.Text;
            zip.P1 = this.TextBoxP1.Text;
            zip.P2_Desc = this.TextBoxP2Desc.Text;
            zip.P2 = this.TextBoxP2.Text;
            zip.P3_Desc = this.TextBoxP3Desc.Text;
            zip.P3 = this.TextBoxP3.Text;
            zip.P4_Desc = this.TextBoxP4Desc.Text;
            zip.P4 = this.TextBoxP4.Text;
            zip.P5_Desc = this.TextBoxP5Desc.Text;
            zip.P5 = this.TextBoxP5.Text;

            string path;

            // For an existing entry the working path ends with the last segment of the stored
            // folder value. Example: "C:\data\12" has its last backslash at a position above 0,
            // giving "12" and the path "Panels/Computer/InfoPanel/Infopanel-12".
            if (this.Configuration_Folder != null && this.Configuration_Folder != "")
            {
                path = "Panels/Computer/InfoPanel/Infopanel-";

                string folder;
                char s = '\\';
                int position = this.Configuration_Folder.LastIndexOf(s);

                // A backslash at index 0 or no backslash falls to the slash search; if there is no
                // slash either, LastIndexOf gives -1 and Substring(0) keeps the whole value, so
                // "12" stays "12".
                if (position > 0)
                {
                    folder = this.Configuration_Folder.Substring(position + 1);
                }
                else
                {
                    position = this.Configuration_Folder.LastIndexOf("/");
                    folder = this.Configuration_Folder.Substring(position + 1);
                }

                path += folder;
            }
            else
            {
                // For an entry without a folder the working path is built from whatever the ID box
                // holds.
                path = "Panels/Computer/InfoPanel/Infopanel-" + this.TextBoxID.Text;
            }

            // The zip is passed by reference, so the Width and Refresh read below are the values
            // after ZipInfoPanel has run.
            if (selmeTia.Service.Service.ZipInfoPanel(ref zip, path))
            {
                // The settings key is the working path with every slash and backslash removed plus
                // a trailing "/", e.g. "Panels/Computer/InfoPanel/Infopanel-12" becomes
                // "PanelsComputerInfoPanelInfopanel-12/".
                AltaVioWebSettings settings = AltaVioWebSettings.Load(path.Replace("/", "").Replace("\\", "") + "/");

                settings.ScreenWidth = zip.Width;
                // Height is fixed at 1, and the value from the refresh-in-seconds box is assigned
                // unchanged to ScreenRefreshPerMinute.
                settings.ScreenHeight = 1;
                settings.ScreenRefreshPerMinute = zip.Refresh;

                // The image setting is replaced only when a picture was chosen in this session;
                // otherwise the loaded value is kept.
                if (this.Configuration_UploadFolder != null && this.Configuration_UploadFolder != "")
                {
                    settings.Image = this.Configuration_UploadFolder;
                }

                settings.Save();

                if (this.Configuration_Folder != null && this.Configuration_Folder != "")
                {
                    // Reads the zip that ZipInfoPanel is expected to have written at the working
                    // path plus ".zip", so this must come after the successful ZipInfoPanel call.
                    byte[] data = System.IO.File.ReadAllBytes(Server.MapPath("~/") + path + ".zip");
                    int newID = Popup.SaveZipFileName(this.Configuration_Folder);
                    this.TextBoxID.Text = this.Configuration_Folder;
                    Popup.SaveDatas_(data, this.Configuration_Folder);

                    // The session ZipWeb is brought up to date with the same form values so that
                    // the rename and second pack below work from current data.
                    this.Configuration.Path = this.TextBoxName.Text;
                    this.Configuration.Description = this.TextBoxDescription.Text;
                    this.Configuration.Version = this.TextBoxVersion.Text;
                    this.Configuration.Url = this.TextBoxSiteUrl.Text;

                    if (Int32.TryParse(this.TextBoxIndex.Text, out index))
                    {
                        this.Configuration.Index = index;
                    }
                    else
                    {
                        this.Configuration.Index = 0;
                    }

                    if (Int32.TryParse(this.TextBoxWidth.Text, out width))
                    {
                        this.Configuration.Width = width;
                    }
                    else
                    {
                        this.Configuration.Width = 0;
                    }

                    if (Int32.TryParse(this.TextBoxRefreshInSec.Text, out refreshInSec))
                    {
                        this.Configuration.Refresh = refreshInSec;
                    }
                    else
                    {
                        this.Configuration.Refresh = 0;
                    }

                    this.Configuration.Scrollbar = (this.CheckBoxScrollbars.Checked == true) ? "yes" : "no";
                    this.Configuration.Script = this.TextBoxSiteScript.Text;
                    this.Configuration.P1_Desc = this.TextBoxP1Desc.Text;
                    this.Configuration.P1 = this.TextBoxP1.Text;
                    this.Configuration.P2_Desc = this.TextBoxP2Desc.Text;
                    this.Configuration.P2 = this.TextBoxP2.Text;
                    this.Configuration.P3_Desc = this.TextBoxP3Desc.Text;
                    this.Configuration.P3 = this.TextBoxP3.Text;
                    this.Configuration.P4_Desc = this.TextBoxP4Desc.Text;
                    this.Configuration.P4 = this.TextBoxP4.Text;
                    this.Configuration.P5_Desc = this.TextBoxP5Desc.Text;
                    this.Configuration.P5 = this.TextBoxP5.Text;

                    // A property cannot be passed by ref, so the session object is copied to a
                    // local and written back, keeping any changes the service calls make. The &&
                    // means ZipInfoPanel runs only when UpdateZipName succeeds.
                    ZipWeb configuration = this.Configuration;
                    bool replaced = selmeTia.Service.Service.UpdateZipName(this.Configuration_Folder, ref configuration) && selmeTia.Service.Service.ZipInfoPanel(ref configuration, path);
                    this.Configuration = configuration;

                    // On success the temporary zip and the working folder are removed, and the
                    // Infopanel-<Path> folder as well when the name stays inside the panel folder;
                    // Directory.Delete throws if a folder does not exist.
                    if (replaced)
                    {
                        System.IO.File.Delete(Server.MapPath("~/") + path + ".zip");
                        // The path comes from the name box, so it is checked to resolve inside the
                        // panel folder before a recursive delete is built from it.
                        if (IsInPanelFolder(this.Configuration.Path))
                        {
                            System.IO.Directory.Delete(Server.MapPath("~/") + "Panels/Computer/InfoPanel/Infopanel-" + this.Configuration.Path, true);
                        }
                        System.IO.Directory.Delete(Server.MapPath("~/") + path, true);
                    }
                    else if (IsInPanelFolder(this.Configuration.Path))
                    {
                        
                        // When the rename or repack fails, the settings stored under the entry
                        // name are deleted, that name's zip is sent to Popup again, and then both
                        // working folders and the name's zip are removed.
                        AltaVioWebSettings sett = AltaVioWebSettings.Load(this.Configuration.Path + "/");
                        sett.Delete();
                        byte[] data2 = System.IO.File.ReadAllBytes(Server.MapPath("~/") + "Panels/Computer/InfoPanel/" + this.Configuration.Path + ".zip");
                       
                        newID = Popup.SaveZipFileName(this.Configuration.Path);

                        Popup.SaveDatas_(data2, this.Configuration.Path);
                        System.IO.Directory.Delete(Server.MapPath("~/") + path, true);
                        System.IO.Directory.Delete(Server.MapPath("~/") + "Panels/Computer/InfoPanel/Infopanel-" + this.Configuration.Path +"/", true);
                        System.IO.File.Delete(Server.MapPath("~/") + "Panels/Computer/InfoPanel/" + this.Configuration.Path + ".zip");
                    }
                    
                }
                else
                {
                    // A new entry is registered under the name box text; the returned ID is shown
                    // and stored as the folder, so the next create on this page takes the update
                    // branch.
                    byte[] data = System.IO.File.ReadAllBytes(Server.MapPath("~/") + path + ".zip");
                    int newID = Popup.SaveZipFileName(this.TextBoxName.Text);
                    this.TextBoxID.Text = newID.ToString();
                    Popup.SaveDatas_(data, this.TextBoxName.Text);
                    this.tr_id.Visible = true;
                    this.Configuration_Folder = newID.ToString();
                }

                // The version row appears only for an entry that has a folder and a non-empty
                // version.
                if (zip.Version != "" && this.Configuration_Folder != null && this.Configuration_Folder != "")
                {
                    this.tr_version.Visible = true;
                    this.TextBoxVersion.Text = zip.Version;
                }

                // Shows the uploaded picture using the name saved in the settings, then clears the
                // upload slot so a later create does not reapply it; the relative prefix depends
                // on this page's URL depth.
                if (this.Configuration_UploadFolder != null && this.Configuration_UploadFolder != "")
                {
                    this.ImgPicture.Src = "../../../../Panels/Computer/InfoPanel/picture/" + settings.Image;
                    this.ImgPicture.Visible = true;
                    ButtonDeletePicture.Visible = true;
                    this.Configuration_UploadFolder = "";
                }
            }
        }
    }

    /// <summary>
    /// Restores the form from the session entry or, when no folder is known, from the zip named in
    /// the ID box.
    /// </summary>
    public void ButtonBackClicked(object sender, EventArgs e)
    {
        PreloadData();
    }
    /// <summary>
    /// Toggles whether the ID box can be edited.
    /// </summary>
    protected void IDWritableClicked(object sender, EventArgs e)
    {
        if (this.TextBoxID.ReadOnly == true)
        {
            this.TextBoxID.ReadOnly = false;
        }
        else if (this.TextBoxID.ReadOnly == false)
        {
            this.TextBoxID.ReadOnly = true;
        }
    }
    /// <summary>
    /// Toggles whether the version box can be edited.
    /// </summary>
    protected void VersionWritableClicked(object sender, EventArgs e)
    {
        if (this.TextBoxVersion.ReadOnly == true)
        {
            this.TextBoxVersion.ReadOnly = false;
        }
        else if (this.TextBoxVersion.ReadOnly == false)
        {
            this.TextBoxVersion.ReadOnly = true;
        }
    }
    /// <summary>
    /// Saves an existing entry only: reads its zip at
    /// "Panels/Computer/InfoPanel/&lt;folder&gt;.zip" into zip, which starts null and is filled by
    /// reference, overwrites every field except Path from the form, renames it, and on success
    /// sends the zip bytes to Popup. No settings are written and no repack is done here.
    /// </summary>
    protected void ButtonSaveClicked(object sender, EventArgs e)
    {
        if (this.Page.IsValid)
        {
            if (this.Configuration_Folder != null && this.Configuration_Folder != "")
            {
                ZipWeb zip = null;

                if (selmeTia.Service.Service.ReadInfoPanelZip(ref zip, "Panels/Computer/InfoPanel/" + this.Configuration_Folder + ".zip"))
                {
                    zip.Description = this.TextBoxDescription.Text;
                    zip.Version = this.TextBoxVersion.Text;
                    zip.Url = this.TextBoxSiteUrl.Text;

                    int index;
                    int width;
                    int refreshInSec;

                    if (Int32.TryParse(this.TextBoxIndex.Text, out index))
                    {
                        zip.Index = index;
                    }
                    else
                    {
                        zip.Index = 0;
                    }

                    if (Int32.TryParse(this.TextBoxWidth.Text, out width))
                    {
                        zip.Width = width;
                    }
                    else
                    {
                        zip.Width = 0;
                    }

                    if (Int32.TryParse(this.TextBoxRefreshInSec.Text, out refreshInSec))
                    {
                        zip.Refresh = refreshInSec;
                    }
                    else
                    {
                        zip.Refresh = 0;
                    }


                    zip.Scrollbar = (this.CheckBoxScrollbars.Checked == true) ? "yes" : "no";
                    zip.Script = this.TextBoxSiteScript.Text;
                    zip.P1_Desc = this.TextBoxP1Desc.Text;
                    zip.P1 = this.TextBoxP1.Text;
                    zip.P2_Desc = this.TextBoxP2Desc.Text;
                    zip.P2 = this.TextBoxP2.Text;
                    zip.P3_Desc = this.TextBoxP3Desc.Text;
                    zip.P3 = this.TextBoxP3.Text;
                    zip.P4_Desc = this.TextBoxP4Desc.Text;
                    zip.P4 = this.TextBoxP4.Text;
                    zip.P5_Desc = this.TextBoxP5Desc.Text;
                    zip.P5 = this.TextBoxP5.Text;

                    if (selmeTia.Service.Service.UpdateZipName(this.Configuration_Folder, ref zip))
                    {
                        byte[] data = System.IO.File.ReadAllBytes(Server.MapPath("~/") + "Panels/Computer/InfoPanel/" + this.Configuration_Folder + ".zip");
                        Popup.SaveDatas_(data, this.Configuration_Folder);
                    }
                }
            }
        }
    }

    /// <summary>
    /// Records the picked file name rather than saving the file; the label shows a format error
    /// when UploadPicture returns false and a "no image" message when nothing was picked.
    /// </summary>
    protected void ButtonUploadPictureClicked(object sender, EventArgs e)
    {
        if (this.Page.IsValid)
        {
            if (this.PictureUpload.HasFile)
            {
                string[] tmpPicture = this.PictureUpload.FileName.Split('.');

                // UploadPicture returns false only when the upload's file name is null or empty.
                bool registryValid = this.UploadPicture(tmpPicture);

                if (registryValid == false)
                {
                    string msg = GetGlobalResourceObject("Resource", "CONFIG_MSG_ERROR_FORMAT_ERROR_IMAGE").ToString();
                    this.LabelUploadPicture.Text = "<div>" + msg + "</div>";
                }
                else
                {
                    this.ImgPicture.Visible = true;
                    this.ButtonDeletePicture.Visible = true;
                }
            }
            else
            {
                string msg = GetGlobalResourceObject("Resource", "CONFIG_INFO_PANEL_MSG_NO_IMAGE_SELECTED").ToString();
                this.LabelUploadPicture.Text = "<div>" + msg + "</div>";
            }
        }
    }

    /// <summary>
    /// Hides the picture at once and clears the pending upload; with an existing entry it rebuilds
    /// and repacks the zip, clears the image setting and deletes the per-entry picture file.
    /// </summary>
    protected void ButtonDeletePictureClicked(object sender, EventArgs e)
    {
        this.ImgPicture.Visible = false;
        this.ButtonDeletePicture.Visible = false;
        this.Configuration_UploadFolder = "";

        // The non-short-circuit & evaluates both comparisons, which only compare references and
        // never dereference the value.
        if (this.Configuration_Folder != "" & this.Configuration_Folder != null)
        {
            ZipWeb zip = new ZipWeb();

            zip.Path = this.TextBoxName.Text;
            zip.Description = this.TextBoxDescription.Text;
            zip.Version = this.TextBoxVersion.Text;
            zip.Url = this.TextBoxSiteUrl.Text;

            int index;
            int width;
            int refreshInSec;

            if (Int32.TryParse(this.TextBoxIndex.Text, out index))
            {
                zip.Index = index;
            }
            else
            {
                zip.Index = 0;
            }

            if (Int32.TryParse(this.TextBoxWidth.Text, out width))
            {
                zip.Width = width;
            }
            else
            {
                zip.Width = 0;
            }

            if (Int32.TryParse(this.TextBoxRefreshInSec.Text, out refreshInSec))
            {
                zip.Refresh = refreshInSec;
            }
            else
            {
                zip.Refresh = 0;
            }


            zip.Scrollbar = (this.CheckBoxScrollbars.Checked == true) ? "yes" : "no";
            zip.Script = this.TextBoxSiteScript.Text;
            zip.P1_Desc = this.TextBoxP1Desc.Text;
            zip.P1 = this.TextBoxP1.Text;
            zip.P2_Desc = this.TextBoxP2Desc.Text;
            zip.P2 = this.TextBoxP2.Text;
            zip.P3_Desc = this.TextBoxP3Desc.Text;
            zip.P3 = this.TextBoxP3.Text;
            zip.P4_Desc = this.TextBoxP4Desc.Text;
            zip.P4 = this.TextBoxP4.Text;
            zip.P5_Desc = this.TextBoxP5Desc.Text;
            zip.P5 = this.TextBoxP5.Text;

            // Unlike the create handler, the folder value is used whole here; for folder "12" the
            // path is "Panels/Computer/InfoPanel/Infopanel-12".
            string path = "Panels/Computer/InfoPanel/Infopanel-" + this.Configuration_Folder;

            if (selmeTia.Service.Service.ZipInfoPanel(ref zip, path))
            {
                AltaVioWebSettings settings = AltaVioWebSettings.Load(path.Replace("/", "").Replace("\\", "") + "/");

                settings.ScreenWidth = zip.Width;
                settings.ScreenHeight = 1;
                settings.ScreenRefreshPerMinute = zip.Refresh;

                settings.Image = "";
                // Removes the per-entry picture, e.g. "pic_12.png"; File.Delete raises no error
                // for a missing file.
                System.IO.File.Delete(Server.MapPath("~/") + "Panels/Computer/InfoPanel/picture/pic_" + this.Configuration_Folder + ".png");

                settings.Save();         

                // The outer check has already required a non-empty folder and nothing in between
                // changes it, so this block always runs once the repack succeeded.
                if (this.Configuration_Folder != null && this.Configuration_Folder != "")
                {
                    byte[] data = System.IO.File.ReadAllBytes(Server.MapPath("~/") + path + ".zip");
                    int newID = Popup.SaveZipFileName(this.Configuration_Folder);
                    this.TextBoxID.Text = this.Configuration_Folder;
                    Popup.SaveDatas_(data, this.Configuration_Folder);

                    this.Configuration.Path = this.TextBoxName.Text;
                    this.Configuration.Description = this.TextBoxDescription.Text;
                    this.Configuration.Version = this.TextBoxVersion.Text;
                    this.Configuration.Url = this.TextBoxSiteUrl.Text;

                    if (Int32.TryParse(this.TextBoxIndex.Text, out index))
                    {
                        this.Configuration.Index = index;
                    }
                    else
                    {
                        this.Configuration.Index = 0;
                    }

                    if (Int32.TryParse(this.TextBoxWidth.Text, out width))
                    {
                        this.Configuration.Width = width;
                    }
                    else
                    {
                        this.Configuration.Width = 0;
                    }

                    if (Int32.TryParse(this.TextBoxRefreshInSec.Text, out refreshInSec))
                    {
                        this.Configuration.Refresh = refreshInSec;
                    }
                    else
                    {
                        this.Configuration.Refresh = 0;
                    }

                    this.Configuration.Scrollbar = (this.CheckBoxScrollbars.Checked == true) ? "yes" : "no";
                    this.Configuration.Script = this.TextBoxSiteScript.Text;
                    this.Configuration.P1_Desc = this.TextBoxP1Desc.Text;
                    this.Configuration.P1 = this.TextBoxP1.Text;
                    this.Configuration.P2_Desc = this.TextBoxP2Desc.Text;
                    this.Configuration.P2 = this.TextBoxP2.Text;
                    this.Configuration.P3_Desc = this.TextBoxP3Desc.Text;
                    this.Configuration.P3 = this.TextBoxP3.Text;
                    this.Configuration.P4_Desc = this.TextBoxP4Desc.Text;
                    this.Configuration.P4 = this.TextBoxP4.Text;
                    this.Configuration.P5_Desc = this.TextBoxP5Desc.Text;
                    this.Configuration.P5 = this.TextBoxP5.Text;

                    // Copied to a local for the ref calls and written back afterwards;
                    // ZipInfoPanel runs only if UpdateZipName succeeds.
                    ZipWeb configuration = this.Configuration;
                    bool replaced = selmeTia.Service.Service.UpdateZipName(this.Configuration_Folder, ref configuration) && selmeTia.Service.Service.ZipInfoPanel(ref configuration, path);
                    this.Configuration = configuration;

                    // After a successful rename inside the panel folder, the working zip and both
                    // working folders are removed and the zip stored under the entry name is sent
                    // to Popup.
                    if (replaced && IsInPanelFolder(this.Configuration.Path))
                    {
                        System.IO.File.Delete(Server.MapPath("~/") + path + ".zip");
                        System.IO.Directory.Delete(Server.MapPath("~/") + path, true);
                        System.IO.Directory.Delete(Server.MapPath("~/") + "Panels/Computer/InfoPanel/Infopanel-" + this.Configuration.Path, true);

                        newID = Popup.SaveZipFileName(this.Configuration.Path);
                        data = System.IO.File.ReadAllBytes(Server.MapPath("~/") + "Panels/Computer/InfoPanel/" + this.Configuration.Path + ".zip");    
                        Popup.SaveDatas_(data, this.Configuration.Path);
                    }
                    else if (!replaced && IsInPanelFolder(this.Configuration.Path))
                    {

                        AltaVioWebSettings sett = AltaVioWebSettings.Load(this.Configuration.Path + "/");
                        sett.Delete();
                        byte[] data2 = System.IO.File.ReadAllBytes(Server.MapPath("~/") + "Panels/Computer/InfoPanel/" + this.Configuration.Path + ".zip");

                        newID = Popup.SaveZipFileName(this.Configuration.Path);

                        Popup.SaveDatas_(data2, this.Configuration.Path);
                        System.IO.Directory.Delete(Server.MapPath("~/") + path, true);
                        System.IO.Directory.Delete(Server.MapPath("~/") + "Panels/Computer/InfoPanel/Infopanel-" + this.Configuration.Path + "/", true);
                        System.IO.File.Delete(Server.MapPath("~/") + "Panels/Computer/InfoPanel/" + this.Configuration.Path + ".zip");
                    }

                }

                // The version row appears once a non-empty version exists.
                if (zip.Version != "" && this.Configuration_Folder != null && this.Configuration_Folder != "")
                {
                    this.tr_version.Visible = true;
                    this.TextBoxVersion.Text = zip.Version;
                }
            }
        }   
    }

    /// <summary>
    /// Asks the service to delete the entry by its folder; only on success are its working folder
    /// and picture removed and the browser sent back to the list page.
    /// </summary>
    protected void ButtonDeleteClicked(object sender, EventArgs e)
    {
        if (this.Configuration_Folder != null && this.Configuration_Folder != "")
        {
            if (selmeTia.Service.Service.Delete(ConfigurationType.INFO_PANEL.ToArrayString(), this.Configuration_Folder))
            {
                // The folder is deleted only when the name resolves inside the panel folder and
                // the folder exists, so a missing folder does not raise an error.
                if (IsInPanelFolder(this.Configuration.Path) && System.IO.Directory.Exists(Server.MapPath("~/") + "Panels/Computer/InfoPanel/Infopanel-" + this.Configuration.Path))
                {
                    System.IO.Directory.Delete(Server.MapPath("~/") + "Panels/Computer/InfoPanel/Infopanel-" + this.Configuration.Path,true);

                }

                if(this.Configuration.Img != null && this.Configuration.Img != "" ) 
                { 
                    // Both paths are made absolute so that the prefix test compares resolved
                    // paths; a picture name such as "../x.png" resolves outside the picture folder
                    // and is left alone.
                    string pictureFolder = System.IO.Path.GetFullPath(Server.MapPath("~/") + "Panels/Computer/infoPanel/picture/");
                    string picture = System.IO.Path.GetFullPath(pictureFolder + this.Configuration.Img);
                    if (picture.StartsWith(pictureFolder, StringComparison.OrdinalIgnoreCase))
                    {
                        System.IO.File.Delete(picture);
                    }
                }

                Response.Redirect("~/Panels/Computer/InfoPanel/ConfigInfoPanel.aspx");
            }
        }
    }

    #endregion

    #region business methods

    /// <summary>
    /// Refills the form from the session ZipWeb, loading it from the zip named in the ID box when
    /// no folder is known, then picks which picture to show.
    /// </summary>
    private void PreloadData()
    {
        // A picture chosen but not yet applied is deleted from disk if present; the upload slot
        // itself is left as it is.
        if (this.Configuration_UploadFolder != "" && this.Configuration_UploadFolder != null)
        {
            if (System.IO.File.Exists(Server.MapPath("~/") + "Panels/Computer/infoPanel/picture/" + this.Configuration_UploadFolder))
            {
                this.ImgPicture.Visible = true;
                ButtonDeletePicture.Visible = true;
                System.IO.File.Delete(Server.MapPath("~/") + "Panels/Computer/infoPanel/picture/" + this.Configuration_UploadFolder);
            }
        }
        // With no folder in session, the ID box is taken as the folder and the ZipWeb is read from
        // "Panels/Computer/InfoPanel/<ID>.zip".
        if (this.Configuration_Folder == "" || this.Configuration_Folder == null)
        {
            this.Configuration_Folder = this.TextBoxID.Text;
            this.Configuration = Utility.Util.LoadReseller<ZipWeb>("Panels/Computer/InfoPanel/" + this.Configuration_Folder + ".zip");
            // Folder is set on the loaded object so that the ID box, filled from
            // Configuration.Folder below, shows the same value.
            this.Configuration.Folder = this.Configuration_Folder;
        }
        this.TextBoxID.Text = Configuration.Folder;
        this.TextBoxName.Text = Configuration.Path;
        this.TextBoxDescription.Text = Configuration.Description;
        this.TextBoxVersion.Text = Configuration.Version;
        this.TextBoxIndex.Text = Configuration.Index.ToString();
        this.TextBoxSiteUrl.Text = Configuration.Url;
        // Same display rules as Page_Load: width 0 shows empty, refresh 0 shows "60", and only
        // "yes" ticks the checkbox.
        this.TextBoxWidth.Text = (Configuration.Width == 0) ? "" : Configuration.Width.ToString();
        this.TextBoxRefreshInSec.Text = (Configuration.Refresh == 0) ? "60" : Configuration.Refresh.ToString();
        this.CheckBoxScrollbars.Checked = (Configuration.Scrollbar == "yes") ? true : false;
        this.TextBoxSiteScript.Text = Configuration.Script;
        this.TextBoxP1Desc.Text = Configuration.P1_Desc;
        this.TextBoxP1.Text = Configuration.P1;
        this.TextBoxP2Desc.Text = Configuration.P2_Desc;
        this.TextBoxP2.Text = Configuration.P2;
        this.TextBoxP3Desc.Text = Configuration.P3_Desc;
        this.TextBoxP3.Text = Configuration.P3;
        this.TextBoxP4Desc.Text = Configuration.P4_Desc;
        this.TextBoxP4.Text = Configuration.P4;
        this.TextBoxP5Desc.Text = Configuration.P5_Desc;
        this.TextBoxP5.Text = Configuration.P5;

        // The per-entry picture takes priority, e.g. folder "12" gives
        // "Panels/Computer/InfoPanel/picture/pic_12.png"; the Img field is checked only when that
        // file is missing.
        string imgPath = "Panels/Computer/InfoPanel/picture/pic_" + Configuration.Folder + ".png";

        if (System.IO.File.Exists(Server.MapPath("~/") + imgPath))
        {
            ImgPicture.Src = imgPath;
            ImgPicture.Visible = true;
            ButtonDeletePicture.Visible = true;
        }
        else
        {
            if (Configuration.Img != "" && Configuration.Img != null)
            {
                if (System.IO.File.Exists(Server.MapPath("~/") + "Panels/Computer/InfoPanel/picture/" + Configuration.Img))
                {
                    imgPath = "Panels/Computer/InfoPanel/picture/" + Configuration.Img;

                    ImgPicture.Src = imgPath;

                    ImgPicture.Visible = true;
                    ButtonDeletePicture.Visible = true;
                }
                else
                {
                    // When the named picture is missing, the default icon is shown with a message
                    // giving the expected path, HTML-encoded before it goes into InnerHtml; the
                    // delete button stays visible.
                    imgPath = "Panels/Computer/InfoPanel/picture/" + Configuration.Img;

                    ImgPicture.Src = "~/Images/faviconDefault.png";

                    this.DivPictureInfo.InnerHtml = "<div style='overflow-wrap:break-word;'>" + GetGlobalResourceObject("Resource", "CONFIG_INFO_PANEL_FILE_NOT_FOUND") + Server.HtmlEncode(this.Request.ApplicationPath + "/Panels/Computer/infoPanel/picture/" + Configuration.Img) + " </div>";

                    ImgPicture.Visible = true;
                    ButtonDeletePicture.Visible = true;

                }
            }
        }

        // The version row appears once the entry has a folder and a non-empty version.
        if (Configuration.Version != "" && this.Configuration_Folder != null && this.Configuration_Folder != "")
        {
            this.tr_version.Visible = true;
        }
        // The content area is made visible only after the form has been filled.
        content.Visible = true;
    }

    /// <summary>
    /// Returns true only when both "Infopanel-&lt;name&gt;" and "&lt;name&gt;.zip" resolve inside
    /// the panel folder according to Visi2Helper.IsPathWithin; it guards the deletes built from
    /// names typed into the form.
    /// </summary>
    private bool IsInPanelFolder(string name)
    {
        string panelFolder = System.IO.Path.GetFullPath(Server.MapPath("~/") + "Panels/Computer/InfoPanel/");
        return Visi2Helper.IsPathWithin(panelFolder + "Infopanel-" + name, panelFolder) && Visi2Helper.IsPathWithin(panelFolder + name + ".zip", panelFolder);
    }

    /// <summary>
    /// Stores the posted file name in the upload slot for the create handler and PreloadData to use
    /// later; the file content is not written here.
    /// </summary>
    protected bool UploadPicture(string[] pictureRegistry)
    {
        if (this.PictureUpload.FileName == null || this.PictureUpload.FileName == "")
        {
            return false;
        }

        this.Configuration_UploadFolder = this.PictureUpload.FileName;

        return true;
    }

    #endregion
}
