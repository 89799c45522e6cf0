/*
 * Handles the server side of a popup that renames a directory. Page_Init runs on every request,
 * postbacks included. It reads and checks the query-string path, derives the parent path and old
 * name, and fills the title and name boxes. The custom validator normalizes the typed name and
 * rejects it when it is empty, uses special characters, is unchanged ignoring case, or already
 * exists as a directory. The rename button renames at once, or first asks the client to confirm
 * when an opted-in process reports Started. DoRename moves the directory and registers script that
 * closes the popup, then navigates or shows an error.
 */
using System;
using System.IO;
using System.Web;
using System.Web.UI.WebControls;
using HouseBaseData;
using HouseBaseData.Systems.ProcessControl;
using InterfacesAndClasses;

public partial class Panels_Computer_Assistants_Common_PopUpRename : Visi2PageBase, System.Web.SessionState.IRequiresSessionState {
    /// <summary>
    /// Each flag opts one process into the running check; it stays false when its query value is
    /// absent or does not parse as a boolean.
    /// </summary>
    private bool _checkHouseBaseManager;
    private bool _checkMediaManager;
    private bool _checkVideoServer;
    private bool _checkAccAndSec;
    private HouseBaseAccess _hba;

    /// <summary>
    /// These fields are rebuilt in Page_Init on every request, so the validator and click handlers,
    /// which run later, can rely on them.
    /// </summary>
    private string _oldPath = string.Empty;
    private string _parentPath = string.Empty;
    private string _oldName = string.Empty;
    private string _backAds = string.Empty;

    protected void Page_Init(object sender, EventArgs e) {
        if (!string.IsNullOrEmpty(Request.QueryString["path"])) {
            _oldPath = Visi2Helper.UrlDecode(Request.QueryString["path"]);
        } else {
            throw new ArgumentException("Query string 'path' missing");
        }
        // The decoded path must pass this check before it is used to build HouseBaseAccess or to
        // derive any other path.
        if (!Visi2Helper.IsPathWithinHouseBasePath(_oldPath)) {
            throw new ArgumentException("Query string 'path' outside the data root");
        }

        if (!string.IsNullOrEmpty(Request.QueryString["CheckHouseBaseManager"])) {
            bool.TryParse(Request.QueryString["CheckHouseBaseManager"], out _checkHouseBaseManager);
        }
        if (!string.IsNullOrEmpty(Request.QueryString["CheckMediaManager"])) {
            bool.TryParse(Request.QueryString["CheckMediaManager"], out _checkMediaManager);
        }
        if (!string.IsNullOrEmpty(Request.QueryString["CheckVideoServer"])) {
            bool.TryParse(Request.QueryString["CheckVideoServer"], out _checkVideoServer);
        }
        if (!string.IsNullOrEmpty(Request.QueryString["CheckAccAndSec"])) {
            bool.TryParse(Request.QueryString["CheckAccAndSec"], out _checkAccAndSec);
        }

        _hba = new HouseBaseAccess(_oldPath);
        // For example, "D:\Data\House1" gives parent "D:\Data" and old name "House1"; the new
        // directory is created beside the old one under that parent.
        _parentPath = Directory.GetParent(_oldPath).FullName;
        _oldName = Path.GetFileName(_oldPath);

        if (!string.IsNullOrEmpty(Request.QueryString["BackAds"])) {
            _backAds = Visi2Helper.UrlDecode(Request.QueryString["BackAds"]);
        }

        Literal title = new Literal();
        title.Text = string.Format(Resources.Resource.POPUP_RENAME_DESCRIPTION_RENAME,
            HouseBaseHelper.GetHouseBaseTypeAsString(_hba, false),
            HouseBaseHelper.GetDescriptionOrEntryName(_hba),
            Resources.Resource.RENAME);
        PlaceHolderTitle.Controls.Add(title);

        LiteralOldName.Text = _oldName;
        // This runs before posted data is loaded, so on a postback the user's typed value replaces
        // this default.
        TextBoxNewName.Text = _oldName;
    }

    protected void Page_Load(object sender, EventArgs e) {
    }

    protected void CustomValidation(object sender, ServerValidateEventArgs e) {
        // The normalized name is written back to the box so the user sees it, and DoRename applies
        // the same normalization again.
        string newName = HelperFunctions.MakeCompatibleFileName(TextBoxNewName.Text);
        TextBoxNewName.Text = newName;

        if (string.IsNullOrEmpty(TextBoxNewName.Text)) {
            cusCustom.ErrorMessage = Resources.Resource.CONFIG_MSG_ERROR_INSERT_NAME;
            e.IsValid = false;
            return;
        }
        if (Visi2Helper.HasStringSpecialChars(TextBoxNewName.Text)) {
            cusCustom.ErrorMessage = Resources.Resource.CONFIG_MSG_ERROR_SYMBOL_INVALID;
            e.IsValid = false;
            return;
        }
        // Case is ignored, so renaming "House1" to "house1" counts as no change.
        if (newName.ToLower().Equals(_oldName.ToLower())) {
            cusCustom.ErrorMessage = Resources.Resource.CONFIG_MSG_ERROR_NO_NAME_CHANGE;
            e.IsValid = false;
            return;
        }
        // Only an existing directory under the same parent blocks the name.
        if (Directory.Exists(Path.Combine(_parentPath, newName))) {
            cusCustom.ErrorMessage = Resources.Resource.CONFIG_MSG_NAME_EXISTS;
            e.IsValid = false;
            return;
        }
        e.IsValid = true;
    }

    /// <summary>
    /// This runs after the user accepts the client confirmation, so the running-process check is
    /// skipped here.
    /// </summary>
    protected void ButtonRenameConfirmedClicked(object sender, EventArgs e) {
        if (Page.IsValid) {
            DoRename();
        }
    }

    protected void ButtonRenameClicked(object sender, EventArgs e) {
        if (Page.IsValid) {
            // Each Is...Running method is called again below, so each listed process is one that
            // reported Started during this request.
            if (CheckRunningApps) {
                string message = Resources.Resource.CONFIG_MSG_PROCESS_STILL_RUNNING + "<br/>";
                if (IsHouseBaseManagerRunning()) {
                    message = message + "<br/> " + Resources.Resource.PROCESS_NAME_HOUSEBASE_MANAGER;
                }
                if (IsMediaServerRunning()) {
                    message = message + "<br/> " + Resources.Resource.PROCESS_NAME_MEDIA_SERVER;
                }
                if (IsVideoServerRunning()) {
                    message = message + "<br/> " + Resources.Resource.PROCESS_NAME_VIDEO_SERVER;
                }
                if (IsAccAndSecRunning()) {
                    message = message + "<br/> " + Resources.Resource.PROCESS_NAME_ACC_AND_SEC;
                }
                message = message + "<br/><br/> " + Resources.Resource.POPUP_MSG_CONTINUE_STILL;

                // The message is URL-encoded so that it fits inside the single-quoted JavaScript
                // argument; the confirmed button's client id tells the script which control to
                // use.
                string script = string.Concat("confirmRename('", ButtonRenameConfirmed.ClientID, "_ImageButton', '", Visi2Helper.UrlEncode(message), "')");
                ClientScript.RegisterStartupScript(GetType(), "confirmRename", script, true);
                return;
            }
            DoRename();
        }
    }

    /// <summary>
    /// This is true only when at least one process both has its flag set and reports Started.
    /// </summary>
    private bool CheckRunningApps {
        get {
            return IsHouseBaseManagerRunning() || IsMediaServerRunning() || IsVideoServerRunning() | IsAccAndSecRunning();
        }
    }

    private bool IsHouseBaseManagerRunning() {
        return _checkHouseBaseManager && new HBHouseBaseManager().Started;
    }

    private bool IsMediaServerRunning() {
        return _checkMediaManager && new HBMediaServer().Started;
    }

    private bool IsVideoServerRunning() {
        return _checkVideoServer && new HBVideoServer().Started;
    }

    private bool IsAccAndSecRunning() {
        return _checkAccAndSec && new HBAccAndSec().Started;
    }

    private void DoRename() {
        try {
            IOAccess.DirectoryMove(_oldPath, Path.Combine(_parentPath, HelperFunctions.MakeCompatibleFileName(TextBoxNewName.Text)), false);
            // The session's MapElements entry is cleared after a successful move.
            Session["MapElements"] = null;

            if (HouseBaseHelper.GetHouseBaseType(_hba) == HouseBaseType.MediaTube) {
                Visi2Helper.WriteCookie(Response, "Visi2MainTab", "Media");
                // The query part "?mediatube=<new name>" is URL-encoded as a whole, and the result
                // is appended to the media page address.
                Visi2Helper.WriteCookie(Response, "Visi2TabMedia", Page.ResolveUrl("~") + "Panels/Computer/Media/ShowMedia.aspx" + Visi2Helper.UrlEncode("?mediatube=" + HelperFunctions.MakeCompatibleFileName(TextBoxNewName.Text)));
                Visi2Helper.WriteCookie(Response, "Visi2TabMediaId", "Media" + Visi2Helper.GetStringWithoutSpecialChars(TextBoxNewName.Text));
                // The whole top window reloads at the site root, so the cookies written above take
                // effect.
                string script = "parent.hidePopUp(); top.location.href = '" + Page.ResolveUrl("~") + "';";
                ClientScript.RegisterStartupScript(GetType(), string.Empty, script, true);
            } else {
                string script = "parent.hidePopUp();";
                // The back address is decoded a second time here and is used only when that result
                // is a local URL; JavaScriptStringEncode escapes it for the single-quoted literal.
                if (!string.IsNullOrEmpty(_backAds) && Visi2Helper.IsLocalUrl(Visi2Helper.UrlDecode(_backAds))) {
                    script = script + "top.setUrlOfCurrentIframe('" + HttpUtility.JavaScriptStringEncode(Visi2Helper.UrlDecode(_backAds)) + "');";
                }
                ClientScript.RegisterStartupScript(GetType(), string.Empty, script, true);
            }
        } catch {
            string script = "parent.hidePopUp(); parent.altavioAlert('" + Visi2Helper.UrlEncode(Resources.Resource.CONFIG_MSG_ERROR_DIRECTORY_CANNOT_BE_RENAMED) + "')";
            ClientScript.RegisterStartupScript(GetType(), "renameError", script, true);
        }
    }
}
