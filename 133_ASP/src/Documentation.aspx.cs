/*
 * Builds a page that lists each subdirectory of the manuals folder under the house base path as a
 * collapsible section of file links, with controls to create and delete folders, delete files and
 * upload new ones. Page_Load checks the user's edit right and then rebuilds every row from the
 * file system on each request, so the dynamically created buttons exist again when their postback
 * events are raised. Control IDs carry the folder name or an encoded file subpath, and the delete
 * and upload handlers strip a known prefix from an ID to find their target on disk. After a
 * change, the handlers register a startup script that posts back the update panel, so a fresh
 * Page_Load redraws the list from the new disk state.
 */
using HouseBaseData;
using HouseBaseData.Enum;
using System;
using System.Web;
using System.Web.Profile;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;

/// <summary>
/// Implements IRequiresSessionState so that Session is available, which Page_Load passes to
/// SetLastAccessed.
/// </summary>
public class Panels_Computer_Assistants_Documentation_Documentation : Visi2PageBase, System.Web.SessionState.IRequiresSessionState
{
    /// <summary>
    /// Relative manuals folder: it is prefixed with Visi2Helper.HouseBasePath for disk access and
    /// used alone inside the File parameter of download links.
    /// </summary>
    const string HBA_PATH = @"\Documentation\Manuals\";
    /// <summary>
    /// Image URL for a collapsed section. ExpandCollapseClicked compares a button's current
    /// ImageUrl with this string to tell the two states apart, so it must stay different from
    /// COLLAPSE_PATH.
    /// </summary>
    const string EXPAND_PATH = "~/UserControls/ControlImageGenerator.aspx?Type=button&W=30&H=30&Opaque=75&Text=>&TextSize=20&SymbolOpaque=255&Color=000000&Pressed=0";
    const string COLLAPSE_PATH = "~/UserControls/ControlImageGenerator.aspx?Type=button&W=30&H=30&Opaque=75&Text=-&TextSize=20&SymbolOpaque=255&Color=000000&Pressed=0";

    protected HtmlLink AltaVioStyleSheet;
    protected HtmlLink boot;
    protected HtmlLink fonts;
    protected HtmlLink icons;
    protected HtmlLink altavioboot;
    protected HtmlLink altaviobootAdd;
    protected ScriptManager MainScriptManager;
    protected HiddenField NewDir;
    protected PlaceHolder PlaceHolderContent;
    protected ASP.usercontrols_button_ascx ButtonNew;
    protected HtmlGenericControl content;
    protected UpdatePanel UpdatePanel;
    protected HtmlForm form;

    /// <summary>
    /// Typed access to the request's profile and application object, made by casting the untyped
    /// context members.
    /// </summary>
    protected DefaultProfile Profile { get { return (DefaultProfile)Context.Profile; } }
    protected ASP.global_asax ApplicationInstance { get { return (ASP.global_asax)Context.ApplicationInstance; } }

    /// <summary>
    /// The right check runs before Initialize touches the disk. The list is built on every request,
    /// postbacks included, because dynamic controls must exist with the same IDs before ASP.NET can
    /// route their Click events to them.
    /// </summary>
    protected void Page_Load(object sender, EventArgs e)
    {
        SecurityHelper.CheckRight(Configuration.Documentation, false, UserRightCategory.Edit);
        Visi2Helper.SetLastAccessed(Page, Session);

        Initialize();
    }
    private void Initialize()
    {
        // Creates the manuals folder on first use so that GetDirectories below finds an existing
        // path; an empty folder yields no sections.
        if (!System.IO.Directory.Exists(Visi2Helper.HouseBasePath + HBA_PATH))
        {
            IOAccess.DirectoryCreate(Visi2Helper.HouseBasePath + HBA_PATH);
        }
        // One section per direct subdirectory; files lying directly in the manuals folder get no
        // row.
        foreach (string dir in System.IO.Directory.GetDirectories(Visi2Helper.HouseBasePath + HBA_PATH))
        {
            InitializeDir(dir);
        }
    }
    private void InitializeDir(string directory)
    {
        // Last path segment without extension, e.g. "...\Manuals\Pumps" gives "Pumps"; it is the
        // heading and the suffix of every control ID in this section.
        string name = System.IO.Path.GetFileNameWithoutExtension(directory);
        // Line:
        HtmlGenericControl divLine = new HtmlGenericControl("div");
        divLine.Attributes["class"] = "text-white";
        divLine.Attributes["style"] = "border-bottom: 2px solid rgba(255,255,255,0.17);padding-bottom:5px;margin-bottom:10px;";
        PlaceHolderContent.Controls.Add(divLine);
        // Expand/collapse
        HtmlGenericControl divCell = new HtmlGenericControl("div");
        divCell.Attributes["style"] = "width:30px;float:left;clear:both";
        divCell.Controls.Add(CreateExpandCollapseButton(name));
        divLine.Controls.Add(divCell);

        // Name:
        divCell = new HtmlGenericControl("div");
        divCell.Attributes["style"] = "font-weight:bold;width:595px;float:left;margin-left:5px";
        divCell.InnerText = name;
        divLine.Controls.Add(divCell);

        // Trash:
        divCell = new HtmlGenericControl("div");
        divCell.Attributes["style"] = "width:30px;float:left";
        divCell.Controls.Add(CreateDeleteDirectoryButton(name));
        divLine.Controls.Add(divCell);

        // Document links:
        HtmlGenericControl divDocumentLinks = new HtmlGenericControl("div");
        // Must equal "Div" plus the expand button's ID ("ExpandCollapse" + name) so that
        // ExpandCollapseClicked can find it; it starts hidden.
        divDocumentLinks.ID = "DivExpandCollapse" + name;
        divDocumentLinks.Attributes["style"] = "display:none";
        AddDocumentLinksToTableRow(divDocumentLinks, directory, name);
        PlaceHolderContent.Controls.Add(divDocumentLinks);

        // Empty line:
        divCell = new HtmlGenericControl("div");
        divCell.Attributes["class"] = "clearSmallSpace";
        PlaceHolderContent.Controls.Add(divCell);

    }
    private void AddDocumentLinksToTableRow(HtmlGenericControl divRoot, string dir, string name)
    {
        HtmlGenericControl divLine, divCell;
        bool hiddenFile;

        // Lists every file in the folder whatever its extension; files with the Hidden attribute
        // are skipped by the bitwise test below.
        foreach (string pdfFile in System.IO.Directory.GetFiles(dir))
        {
            hiddenFile = (System.IO.File.GetAttributes(pdfFile) & System.IO.FileAttributes.Hidden) == System.IO.FileAttributes.Hidden;
            if (!hiddenFile)
            {
                // Line:
                divLine = new HtmlGenericControl("div");
                divLine.Attributes["class"] = "text-white";
                divRoot.Controls.Add(divLine);

                // Space
                divCell = new HtmlGenericControl("div");
                divCell.Attributes["style"] = "width:30px;clear:both;background-image:none;";
                divCell.InnerHtml = "&nbsp;";
                divLine.Controls.Add(divCell);

                // Download button and link
                divCell = new HtmlGenericControl("div");
                divCell.Attributes["style"] = "font-weight:bold;width:600px;";
                // The download button and the link point to the same File.aspx URL with the path
                // relative to the base, e.g. folder Pumps and file a.pdf give HBA_PATH +
                // "Pumps\a.pdf", URL-encoded.
                divCell.Controls.Add(CreateDownloadFileButton("/Visi2/_Library/File.aspx?File=" + Visi2Helper.UrlEncode(HBA_PATH + System.IO.Path.GetFileName(dir) + @"\" + System.IO.Path.GetFileName(pdfFile))));
                divCell.Controls.Add(new Literal { Text = "&nbsp;"});
                HtmlGenericControl newLink = new HtmlGenericControl("a");
                newLink.Attributes["href"] = "/Visi2/_Library/File.aspx?File=" + Visi2Helper.UrlEncode(HBA_PATH + System.IO.Path.GetFileName(dir) + @"\" + System.IO.Path.GetFileName(pdfFile));
                newLink.Controls.Add(new Literal { Text = System.IO.Path.GetFileName(pdfFile) });
                newLink.Attributes["style"] = "color:#FFF;position:relative;top:-10px;";
                divCell.Controls.Add(newLink);

                divLine.Controls.Add(divCell);

                // Delete button
                divCell = new HtmlGenericControl("div");
                divCell.Attributes["style"] = "width:30px;";
                // The subpath folder\file is passed so that the button's ID can carry it to
                // ButtonDeleteFileClicked.
                divCell.Controls.Add(CreateDeleteFileButton(System.IO.Path.GetFileName(dir) + @"\" + System.IO.Path.GetFileName(pdfFile)));
                divLine.Controls.Add(divCell);
            }
        }
        // Empty line:
        divLine = new HtmlGenericControl("div");
        divLine.Attributes["class"] = "";
        divRoot.Controls.Add(divLine);

        // Space
        divCell = new HtmlGenericControl("div");
        divCell.Attributes["style"] = "width:30px;;clear:both;background-image:none;";
        divCell.InnerHtml = "&nbsp;";
        divLine.Controls.Add(divCell);
        // Upload
        divCell = new HtmlGenericControl("div");
        divCell.Attributes["style"] = "width:630px;";
        divLine.Controls.Add(divCell);

        var uploadedPDF = new FileUpload();
        // The ID suffix is the folder name; ButtonUploadFileClicked strips "ButtonUpload" from the
        // button's ID and finds this control by the same suffix.
        uploadedPDF.ID = "FileUpload" + name;
        divCell.Controls.Add(uploadedPDF);

        var btnUploadPDF = new Button();
        btnUploadPDF.ID = "ButtonUpload" + name;
        btnUploadPDF.Text = Resources.Resource.UPLOAD;
        btnUploadPDF.Width = 105;
        btnUploadPDF.Height = 25;
        btnUploadPDF.Click += ButtonUploadFileClicked;
        divCell.Controls.Add(btnUploadPDF);
        // The button stays hidden. Choosing a file fires the input's onchange, which clicks the
        // button by its ClientID, so the upload starts as soon as a file is picked.
        btnUploadPDF.Attributes["style"] = "display:none";
        uploadedPDF.Attributes["onchange"] = "document.getElementById('" + btnUploadPDF.ClientID + "').click();";
        // Registered for a full postback because file contents are not sent with the UpdatePanel's
        // asynchronous postbacks.
        MainScriptManager.RegisterPostBackControl(btnUploadPDF);
    }    

    private ImageButton CreateExpandCollapseButton(string name)
    {
        ImageButton btn = new ImageButton();
        btn.Width = 25;
        btn.Height = 25;
        // Every section starts with the expand image, which matches the hidden state of its link
        // div.
        btn.ImageUrl = EXPAND_PATH;
        btn.Click += ExpandCollapseClicked;
        btn.ID = "ExpandCollapse" + name;
        return btn;
    }
    private UserControls_Button CreateDeleteDirectoryButton(string dirname)
    {
        UserControls_Button btn = (UserControls_Button)LoadControl("~/UserControls/Button.ascx");
        btn.Width = 30;
        btn.Height = 30;
        btn.Symbol = "tmi-trash";
        btn.SymbolSize = 18;
        btn.SymbolColor = "red";
        btn.Click += ButtonDeleteDirectoryClicked;
        // The client script hands the confirmation to altavioConfirm and returns false, so the
        // click itself causes no direct postback.
        btn.OnClientClick = "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resources.Resource.MSG_CONFIRM_DELETE_DIRECTORY) + "'); return false;";
        btn.Tooltip = Resources.Resource.BUTTON_DELETE_DIRECTORY_TOOLTIP;
        // ButtonDeleteDirectoryClicked reads this ID back and drops the "Delete" prefix to get the
        // folder name.
        btn.ID = "Delete" + dirname;
        return btn;
    }
    private UserControls_Button CreateDeleteFileButton(string subpath)
    {
        UserControls_Button btn = (UserControls_Button)LoadControl("~/UserControls/Button.ascx");
        btn.Width = 30;
        btn.Height = 30;
        btn.Symbol = "tmi-trash";
        btn.SymbolSize = 10;
        btn.SymbolColor = "red";
        btn.Click += ButtonDeleteFileClicked;
        btn.OnClientClick = "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resources.Resource.MSG_CONFIRM_DELETE_FILE) + "'); return false;";
        btn.Tooltip = Resources.Resource.DELETE_FILE;
        // The subpath is Base64-encoded into the ID, and ButtonDeleteFileClicked decodes whatever
        // follows the "Delete" prefix.
        btn.ID = "Delete" + Visi2Helper.Base64Encode(subpath);
        return btn;
    }
    private UserControls_Button CreateDownloadFileButton(string href)
    {
        UserControls_Button btn = (UserControls_Button)LoadControl("~/UserControls/Button.ascx");
        btn.Width = 30;
        btn.Height = 30;
        btn.Symbol = "tmi-arrow-in-bottom";
        btn.SymbolColor = "green";
        // Navigates in the browser only; this button has no server Click handler.
        btn.OnClientClick = "location.href = '" + href + "'";
        btn.Tooltip = Resources.Resource.DOWNLOAD_FILE;
        return btn;
    }

    # region Events
    protected void ButtonDeleteDirectoryClicked(object sender, EventArgs e)
    {
        // Reads the ID of the sender's Parent, the one set in CreateDeleteDirectoryButton, and
        // deletes the folder recursively with its contents. The startup postback is needed because
        // Page_Load built the list before this handler ran, so the rendered list would still show
        // the deleted folder.
        string directoryname = Visi2Helper.HouseBasePath + HBA_PATH + ((Control)sender).Parent.ID.Substring("Delete".Length);
        if (System.IO.Directory.Exists(directoryname))
        {
            IOAccess.DirectoryDelete(directoryname, true);
        }
        // The update panel
        ScriptManager.RegisterStartupScript(UpdatePanel, typeof(string), "manualPostBack", "__doPostBack('UpdatePanel', '');", true);
    }
    protected void ButtonDeleteFileClicked(object sender, EventArgs e)
    {
        // Decodes the folder\file subpath from the parent's ID; a missing file is skipped, but the
        // list is still refreshed.
        string subpath = Visi2Helper.Base64Decode(((Control)sender).Parent.ID.Substring("Delete".Length));
        string filename = Visi2Helper.HouseBasePath + HBA_PATH + subpath;
        if (System.IO.File.Exists(filename))
        {
            IOAccess.FileDelete(filename);
        }
        // The update panel
        ScriptManager.RegisterStartupScript(UpdatePanel, typeof(string), "manualPostBack", "__doPostBack('UpdatePanel', '');", true);
    }
    protected void ButtonDownloadFileClicked(object sender, EventArgs e)
    {
        string subpath = Visi2Helper.Base64Decode(((Control)sender).Parent.ID.Substring("Download".Length));
        string filename = HBA_PATH + subpath;
        Response.Redirect("/Visi2/_Library/File.aspx?File=" + Visi2Helper.UrlEncode(filename));
    }
    protected void ExpandCollapseClicked(object sender, ImageClickEventArgs e)
    {
        // Maps "ExpandCollapse" + name to the section div "DivExpandCollapse" + name and returns
        // silently if no such div is found.
        string divId = "Div" + ((ImageButton)sender).ID;
        HtmlGenericControl div = (HtmlGenericControl)content.FindControl(divId);
        if (div == null)
        {
            return;
        }

        // The current image holds the state: the expand image means the section is hidden, so the
        // click shows the div with display:contents and switches to the collapse image, and the
        // reverse for the other image.
        if (((ImageButton)sender).ImageUrl == EXPAND_PATH)
        {
            // Collapsed -> Expanded
            ((ImageButton)sender).ImageUrl = COLLAPSE_PATH;
            div.Attributes["style"] = "display:contents";
        }
        else
        {
            // Expanded -> Collapsed
            ((ImageButton)sender).ImageUrl = EXPAND_PATH;
            div.Attributes["style"] = "display:none";
        }
    }
    protected void ButtonUploadFileClicked(object sender, EventArgs e)
    {
        // Recovers the folder name from the button ID's suffix. An empty FileName means no file
        // was chosen, and nothing happens.
        string directoryname = ((Control)sender).ID.Substring("ButtonUpload".Length);
        string subpath = Visi2Helper.HouseBasePath + HBA_PATH + directoryname;
        FileUpload fileUpload = (FileUpload)content.FindControl("FileUpload" + directoryname);
        if (!string.IsNullOrEmpty(fileUpload.FileName))
        {
            string filename = subpath + @"\" + fileUpload.FileName;
            // An existing file is not overwritten: the user gets an alert and the list is not
            // refreshed.
            if (System.IO.File.Exists(filename))
            {
                 ScriptManager.RegisterStartupScript(this, GetType(), string.Empty, "altavioAlert('" + Visi2Helper.UrlEncode(Resources.Resource.MSG_ERROR_FILE_ALREADY_EXISTS) + "');", true);
                return;
            }
            // Saved under the client's file name in the folder; the update panel postback then
            // redraws the list with the new file.
            fileUpload.SaveAs(filename);
            // The update panel
            ScriptManager.RegisterStartupScript(UpdatePanel, typeof(string), "manualPostBack", "__doPostBack('UpdatePanel', '');", true);
        }
    }
    protected void ButtonNewClicked(object sender, EventArgs e)
    {
        // NewDir is a hidden field that holds the requested folder name.
        string directoryname = Visi2Helper.HouseBasePath + HBA_PATH + NewDir.Value;
        string basePath = System.IO.Path.GetFullPath(Visi2Helper.HouseBasePath + HBA_PATH);
        string fullPath = System.IO.Path.GetFullPath(directoryname);
        // Both paths are normalized by GetFullPath, so segments such as ".." are resolved before
        // comparing. The new path must lie under the base and be longer than it. Example: "Pumps"
        // gives the base + "Pumps" and passes, while an empty name gives the base itself and
        // returns without action.
        if (!fullPath.StartsWith(basePath, StringComparison.OrdinalIgnoreCase) || fullPath.Length <= basePath.Length)
        {
            return;
        }
        // An existing folder only triggers an alert. Otherwise the folder is created and the list
        // is refreshed.
        if (System.IO.Directory.Exists(directoryname))
        {
            ScriptManager.RegisterStartupScript(this, GetType(), string.Empty, "altavioAlert('" + Visi2Helper.UrlEncode(Resources.Resource.MSG_ERROR_DIRECTORY_ALREADY_EXISTS) + "');", true);
            return;
        }
        IOAccess.DirectoryCreate(directoryname);
        // The update panel
        ScriptManager.RegisterStartupScript(UpdatePanel, typeof(string), "manualPostBack", "__doPostBack('UpdatePanel', '');", true);
    }
    # endregion
}
