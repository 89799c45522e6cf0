/*
 * Renders one message entry. Page_Load reads the MessageEntry property, which the host must assign
 * before the load phase. It picks a CSS class and icon by message type, fills the title and body
 * divs with HTML-encoded text, and appends an attachment link when a path is set. The Delete and
 * Archive button handlers act on the message file on disk and its sibling .idx file, then register
 * a startup script that closes the enclosing window. For Candy messages the Archive button is
 * removed.
 */
using Microsoft.VisualBasic;
using System;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Web.UI.HtmlControls;
using System.IO;

public partial class UserControls_MessageEntry : System.Web.UI.UserControl
{
    #region Protected Properties

    protected System.Web.Profile.DefaultProfile Profile
    {
        get { return (System.Web.Profile.DefaultProfile)Context.Profile; }
    }

    protected ASP.global_asax ApplicationInstance
    {
        get { return (ASP.global_asax)this.Context.ApplicationInstance; }
    }

    #endregion

    #region Protected Methods

    /// <summary>
    /// Every message value is HTML-encoded before it goes into InnerHtml; only the markup added
    /// here (bold title, line breaks, link) is raw.
    /// </summary>
    protected void Page_Load(object sender, EventArgs e)
    {
        Visi2Helper helper = new Visi2Helper(Request);
        divmessage.Attributes["data-theme"] = helper.IsThemeInverted() ? "Inverse" : "Normal";

        // Types not listed here keep the default "message" class and get no symbol.Src from the
        // switch below.
        string messagename = "message";
        if (MessageEntry.MessageType == MessageType.Out)
            messagename = "messageout";
        else if (MessageEntry.MessageType == MessageType.Info)
            messagename = "messageinfo";
        else if (MessageEntry.MessageType == MessageType.Phone)
            messagename = "messagephone";
        else if (MessageEntry.MessageType == MessageType.Fax)
            messagename = "messagefax";
        else if (MessageEntry.MessageType == MessageType.Candy)
            messagename = "messagecandy";

        // Example: for MessageType.Phone the class attribute becomes "messageentry " followed by
        // the string <p class="messageentry in">messagephone</p>.
        this.divmain.Attributes["class"] = "messageentry " + AddToEndIfNotBeginAlready(messagename, "in");

        switch (MessageEntry.MessageType)
        {
            case MessageType.Out:
                symbol.Src = "/Images/outmessage.png";
                break;
            case MessageType.Info:
                symbol.Src = "/Images/infomessage.png";
                break;
            case MessageType.Phone:
                symbol.Src = "/Images/phonemessage.png";
                break;
            case MessageType.Fax:
                symbol.Src = "/Images/fax.png";
                break;
            case MessageType.Candy:
                symbol.Src = "/Images/candymessage.png";
                break;
        }

        this.divtitle.InnerHtml = "<b>" + HttpUtility.HtmlEncode(this.MessageEntry.Box) + "-" + HttpUtility.HtmlEncode(this.MessageEntry.File) + "</b> - " + HttpUtility.HtmlEncode(this.MessageEntry.Time) + "<br/>";

        string str = HttpUtility.HtmlEncode(this.MessageEntry.Message);
        // Newlines are converted after encoding, so the inserted <br/> tags stay as markup.
        str = str.Replace("\n", "<br/>");
        this.divmessage.InnerHtml = str;

        AddAttachment();

        // Removing the control from tdbuttons stops it from rendering for Candy messages.
        if (MessageEntry.MessageType == MessageType.Candy)
            tdbuttons.Controls.Remove(ButtonArchive);
    }

    private void AddAttachment()
    {
        // An empty path adds nothing. A path whose file does not exist appends a notice and
        // returns early.
        if (!String.IsNullOrEmpty(MessageEntry.AttachmentFullpath))
        {
            if (!File.Exists(MessageEntry.AttachmentFullpath))
            {
                divmessage.InnerHtml += "<br/>Attachment not ready";
                return;
            }

            string attachmentdesc = HttpUtility.HtmlEncode(MessageEntry.AttachmentDesc);
            // The comment file shares the attachment's directory and base name but has a .txt
            // extension, so C:\x\msg1.wav gives C:\x\msg1.txt. When it exists, it replaces the
            // encoded description as the link text.
            string attachmentcommentpath = Path.Combine(Path.GetDirectoryName(MessageEntry.AttachmentFullpath), Path.GetFileNameWithoutExtension(MessageEntry.AttachmentFullpath) + ".txt");
            if (File.Exists(attachmentcommentpath))
                attachmentdesc = "<br/><pre><string>" + Visi2Helper.UrlEncode(attachmentcommentpath) + "</string></pre>";

            DirectoryInfo dirinfo = new System.IO.FileInfo(MessageEntry.AttachmentFullpath).Directory;
            string subfolder = dirinfo.Name;
            string filename = Path.GetFileName(MessageEntry.AttachmentFullpath);
            // The link uses only the attachment's immediate folder name and file name under
            // /home/, each URL-encoded.
            string attachmentpath = "/home/" + Visi2Helper.UrlEncode(subfolder) + "/" + Visi2Helper.UrlEncode(filename);
            string displaytext = "<br/>" + "<a href=" + "\"" + attachmentpath + "\"" + "target=" + "\"" + "_blank" + "\"" + ">" + attachmentdesc + "</a>";
            this.divmessage.InnerHtml += displaytext;
        }
    }

    #endregion

    #region Public Properties

    private MessageEntry _messageentry;
    public MessageEntry MessageEntry
    {
        get { return _messageentry; }
        set { _messageentry = value; }
    }

    #endregion

    #region Static Methods

    /// <summary>
    /// Ignores any existing content and wraps attition in a paragraph whose class is "messageentry
    /// " plus begin.
    /// </summary>
    private static string AddToEndIfNotBeginAlready(string attition, string begin)
    {
        return @"<p class=""messageentry " + begin + @""">" + attition + "</p>";
    }

    #endregion

    #region Private Methods

    protected void ButtonDeleteClicked(object sender, EventArgs e)
    {
        FileInfo fileinfo = new FileInfo(MessageEntry.Fullpath);
        // The index file sits next to the message file, with the same base name and an .idx
        // extension.
        FileInfo idxfileinfo = new FileInfo(Path.Combine(fileinfo.DirectoryName, Path.GetFileNameWithoutExtension(fileinfo.FullName) + ".idx"));
        if (fileinfo.Exists)
            fileinfo.Delete();
        if (idxfileinfo.Exists)
            idxfileinfo.Delete();

        // Runs on the client after the postback to close the window that hosts this control.
        ScriptManager.RegisterStartupScript(this, this.GetType(), string.Empty, "javascript:GetRadWindow().close();", true);
    }

    protected void ButtonArchiveClicked(object sender, EventArgs e)
    {
        FileInfo fileinfo = new FileInfo(MessageEntry.Fullpath);
        FileInfo idxfileinfo = new FileInfo(Path.Combine(fileinfo.DirectoryName, Path.GetFileNameWithoutExtension(fileinfo.FullName) + ".idx"));

        // The target name is File_Box.box in the Inbox folder. If that name is taken, suffixes are
        // tried in order (File_Box_2.box, then File_Box_3.box) until a free name is found.
        FileInfo newFileInfo = new System.IO.FileInfo(Visi2Helper.HouseBasePath + @"Inbox\" + MessageEntry.File + @"_" + MessageEntry.Box + @".box");
        int i = 2;
        while (newFileInfo.Exists)
            newFileInfo = new System.IO.FileInfo(Visi2Helper.HouseBasePath + @"Inbox\" + MessageEntry.File + @"_" + MessageEntry.Box + "_" + (i++) + @".box");
        // The message file moves first. Its .idx moves only if it exists, renamed to match the new
        // base name.
        fileinfo.MoveTo(newFileInfo.FullName);
        if (idxfileinfo.Exists)
            File.Move(idxfileinfo.FullName, Path.Combine(newFileInfo.DirectoryName, Path.GetFileNameWithoutExtension(newFileInfo.FullName) + ".idx"));

        ScriptManager.RegisterStartupScript(this, this.GetType(), string.Empty, "javascript:GetRadWindow().close();", true);
    }

    #endregion
}
