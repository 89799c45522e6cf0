/// <summary>
/// Shows one message entry and lets the user delete or archive its file on disk. The control fields
/// are filled by usercontrols_messageentry_ascx before Page_Load runs, and the caller must set
/// MessageEntry before then, because Page_Load and both click handlers read it directly. Page_Load
/// picks a tint color and symbol from MessageType, fills the title and body, and appends any
/// attachment link through ProcessAttachment; for archived entries it also removes the archive
/// button. The click handlers delete or move the message file together with its ".att.txt"
/// companion, then register a script that posts back to 'UpdatePanel'.
/// </summary>
public class UserControls_MessageEntry : System.Web.UI.UserControl {
    
    protected global::System.Web.UI.HtmlControls.HtmlImage symbol;
    
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl divtitle;
    
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl divmessage;
    
    protected global::ASP.usercontrols_button_ascx ButtonDelete;
    
    protected global::ASP.usercontrols_button_ascx ButtonArchive;
    
    protected global::System.Web.UI.HtmlControls.HtmlTableCell tdbuttons;
    
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl divmain;
    
    
    /// <summary>
    /// Backing field for the MessageEntry property; it is never assigned inside this class except
    /// through that setter.
    /// </summary>
    private MessageEntry messageEntry;
    
    protected System.Web.Profile.DefaultProfile Profile {
        get {
            return ((System.Web.Profile.DefaultProfile)(this.Context.Profile));
        }
    }
    
    protected global::ASP.global_asax ApplicationInstance {
        get {
            return ((global::ASP.global_asax)(this.Context.ApplicationInstance));
        }
    }
    
    protected void Page_Load(object sender, System.EventArgs e) {
        Visi2Helper aHelper = new Visi2Helper(Request);
        // The message text color depends only on whether the helper reports an inverted theme for
        // this request.
        divmessage.Attributes["style"] = (aHelper.IsThemeInverted()) ? "color:white" : "color:black";
        // Any MessageType other than the five below keeps this default color code.
        string aColor = "000000";
        if (messageEntry.MessageType == MessageType.Alert) {
            aColor = "FF0000";
        }
        else if (messageEntry.MessageType == MessageType.Warning) {
            aColor = "FFFF00";
        }
        else if (messageEntry.MessageType == MessageType.Info) {
            aColor = "0000FF";
        }
        else if (messageEntry.MessageType == MessageType.Deleted) {
            aColor = "00FF00";
        }
        else if (messageEntry.MessageType == MessageType.Archived) {
            aColor = "777777";
        }
        // The tint color is sent with opacity "10" to GetTransparentBackground; this replaces the
        // div's inline style from the markup.
        divmain.Attributes["style"] = ("padding:5px;margin:5px;" + GetTransparentBackground(aColor, "10"));
        // A MessageType not listed here leaves the symbol's Src unset.
        switch (messageEntry.MessageType) {
            case MessageType.Alert:
                symbol.Src = "/Visi2/Theme/Symbols/Msg50x50Alert.png";
                break;
            case MessageType.Warning:
                symbol.Src = "/Visi2/Theme/Symbols/Msg50x50Warn.png";
                break;
            case MessageType.Info:
                symbol.Src = "/Visi2/Theme/Symbols/Msg50x50Info.png";
                break;
            case MessageType.Deleted:
                symbol.Src = "/Visi2/Theme/Symbols/Msg50x50Msg.png";
                break;
            case MessageType.Archived:
                symbol.Src = "/Visi2/Theme/Symbols/Msg50x50Archive.png";
                break;
        }
        // Box and File are HTML-encoded before being inserted into the resource format string,
        // while Time is passed to string.Format as it is.
        divtitle.InnerHtml = string.Format(Resources.Resource.CONFIG_MESSAGE_ENTRY_TITLE, System.Web.HttpUtility.HtmlEncode(messageEntry.Box), System.Web.HttpUtility.HtmlEncode(messageEntry.File), messageEntry.Time);
        string aMessage = System.Web.HttpUtility.HtmlEncode(messageEntry.Message);
        // The text is encoded first so only the inserted tags stay live markup: "a<b\nc" becomes
        // "a&lt;b<br/>\nc".
        aMessage = aMessage.Replace("\n", "<br/>\n");
        divmessage.InnerHtml = aMessage;
        // Must run after divmessage.InnerHtml is assigned, because ProcessAttachment appends to it
        // with +=.
        this.ProcessAttachment();
        if (messageEntry.MessageType == MessageType.Archived) {
            tdbuttons.Controls.Remove(ButtonArchive);
        }
        // The appended client script calls altavioConfirm with the URL-encoded confirmation text
        // and returns false, which stops the browser click from posting back on its own.
        ButtonDelete.OnClientClick += "altavioConfirm(this, \'" +Visi2Helper.UrlEncode(Resources.Resource.MSG_CONFIRM_DELETE_NOTIFICATION)+ "\'); return false;";
    }

    private void ProcessAttachment() {
        // An empty or null attachment path adds nothing; a path whose file is missing adds only
        // the error text.
        if (!string.IsNullOrEmpty(messageEntry.AttachmentFullpath)) {
            if (!System.IO.File.Exists(messageEntry.AttachmentFullpath)) {
                this.divmessage.InnerHtml += "<br/><br/>" + Resources.Resource.MSG_ERROR_ATTACHMENT_NO_LONGER_EXISTS + "\n";
                return;
            }
            string aDesc = System.Web.HttpUtility.HtmlEncode(messageEntry.AttachmentDesc);
            // The thumbnail is looked for next to the attachment under the same base name: for
            // C:\x\cam\rec.avi that is C:\x\cam\rec.jpg.
            string aThumb = System.IO.Path.Combine(System.IO.Path.GetDirectoryName(messageEntry.AttachmentFullpath), System.IO.Path.GetFileNameWithoutExtension(messageEntry.AttachmentFullpath) + ".jpg");
            if (System.IO.File.Exists(aThumb)) {
                // When that thumbnail exists, the link shows a 320x240 thumbnail image in place of
                // the encoded description.
                aDesc = "<img src=\'/Visi2/_Library/CreateThumbnail.aspx?path=" + Visi2Helper.UrlEncode(aThumb) + "&Width=320&Height=240\' />";
            }
            // For C:\x\cam\rec.avi, LogInstance is "cam" (the parent folder name) and File is
            // "rec.avi", both URL-encoded into the download link.
            string aLogInstance = (new System.IO.FileInfo(messageEntry.AttachmentFullpath)).Directory.Name;
            string aFile = System.IO.Path.GetFileName(messageEntry.AttachmentFullpath);
            string aUrl = "/Visi2/_Library/LogAndRecord.ashx?LogInstance=" + Visi2Helper.UrlEncode(aLogInstance) + "&File=" + Visi2Helper.UrlEncode(aFile);
            string aHtml = "<br/><br/>\n<a href=\'" + aUrl + "\'>" + aDesc + "</a>";
            divmessage.InnerHtml += aHtml;
        }
    }
    
    public MessageEntry MessageEntry {
        get {
            return this.messageEntry;
        }
        set {
            this.messageEntry = value;
        }
    }
    
    private static string GetTransparentBackground(string color, string opaque) {
        // Builds a CSS background-image rule whose URL carries the opacity and the color code as
        // query values.
        return "background-image:url(/Visi2/_Library/MkElement.aspx?Type=BoxBlur&H=10&W=10&Opal=" + opaque + "&Color=" + color + ");";
    }
    
    protected void ButtonDeleteClicked(object sender, System.EventArgs e) {
        System.IO.FileInfo aFileInfo = new System.IO.FileInfo(messageEntry.Fullpath);
        // The companion file sits in the same folder with ".att.txt" replacing the extension:
        // msg.txt gives msg.att.txt.
        System.IO.FileInfo aAttFileInfo = new System.IO.FileInfo(System.IO.Path.Combine(aFileInfo.DirectoryName, System.IO.Path.GetFileNameWithoutExtension(aFileInfo.FullName) + ".att.txt"));
        // Each file is deleted only if it exists, so a missing message or companion file is
        // skipped instead of deleted.
        if (aFileInfo.Exists) {
            HouseBaseData.IOAccess.FileDelete(aFileInfo.FullName);
        }
        if (aAttFileInfo.Exists) {
            HouseBaseData.IOAccess.FileDelete(aAttFileInfo.FullName);
        }
        // The startup script triggers a postback targeted at 'UpdatePanel' after the response
        // loads.
        System.Web.UI.ScriptManager.RegisterStartupScript(this, this.GetType(), string.Empty, "__doPostBack(\'UpdatePanel\', \'\');", true);
    }
    
    protected void ButtonArchiveClicked(object sender, System.EventArgs e) {
        System.IO.FileInfo aFileInfo = new System.IO.FileInfo(messageEntry.Fullpath);
        System.IO.FileInfo aAttFileInfo = new System.IO.FileInfo(System.IO.Path.Combine(aFileInfo.DirectoryName, System.IO.Path.GetFileNameWithoutExtension(aFileInfo.FullName) + ".att.txt"));
        // The archive name joins File and Box with a hyphen, for example "a-b.txt" inside the
        // archive folder under HouseBasePath.
        System.IO.FileInfo aArchiveFileInfo = new System.IO.FileInfo(Visi2Helper.HouseBasePath + "\\Controls\\Messageing\\Chanels\\Local\\In\\InBox\\Archive\\" + messageEntry.File + "-" + messageEntry.Box + ".txt");
        int aNumber = 2;
        // Names that are taken are skipped by a counter that starts at 2: "a-b.txt", then "a-b
        // (2).txt", "a-b (3).txt", and so on until a free name is found.
        while (aArchiveFileInfo.Exists) {
            aArchiveFileInfo = new System.IO.FileInfo(Visi2Helper.HouseBasePath + "\\Controls\\Messageing\\Chanels\\Local\\In\\InBox\\Archive\\" + messageEntry.File + "-" + messageEntry.Box + " (" + aNumber++ + ").txt");
        }
        // The message file is moved without an existence check, unlike the companion file below.
        HouseBaseData.IOAccess.FileMove(aFileInfo.FullName, aArchiveFileInfo.FullName);
        if (aAttFileInfo.Exists) {
            // The companion follows the chosen archive name, so "a-b (2).txt" is paired with "a-b
            // (2).att.txt".
            HouseBaseData.IOAccess.FileMove(aAttFileInfo.FullName, System.IO.Path.Combine(aArchiveFileInfo.DirectoryName, System.IO.Path.GetFileNameWithoutExtension(aArchiveFileInfo.FullName) + ".att.txt"));
        }
        System.Web.UI.ScriptManager.RegisterStartupScript(this, this.GetType(), string.Empty, "__doPostBack(\'UpdatePanel\', \'\');", true);
    }
}
