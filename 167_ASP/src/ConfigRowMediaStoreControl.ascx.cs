/*
 * A user control that edits one media store's settings through a HouseBaseAccess entry. Page_Init
 * fills the inputs from stored values, Page_Load sets titles and the last-index status,
 * SaveMediaStore writes the inputs back, and the delete handler removes the store's index data and
 * then posts back the assigned UpdatePanel. Hba must be set before Page_Init, because every step
 * reads it. The entry named "_main" is the main store and keeps its path under FilePath instead of
 * MusicFilePath.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using HouseBaseData;
using InterfacesAndClasses;

public partial class Panels_Computer_Media_Config_ConfigRowMediaStoreControl : System.Web.UI.UserControl {

    protected void Page_Init(object sender, EventArgs e) {
        if (IsMainMediaStore) {
            ConfigSubRowFilePath.Title = Resources.Resource.FILE_PATH;
            TextBoxFilePath.Text = Hba.ReadText("FilePath", string.Empty);
        } else {
            ConfigSubRowFilePath.Title = Resources.Resource.CONFIG_MUSIC_FILE_PATH;
            TextBoxFilePath.Text = Hba.ReadText("MusicFilePath", string.Empty);
        }

        BoolAutoScan.BoolValue = Hba.ReadBooleanText("AutoScan", "true");
        TextBoxScanWaitAfterChangeInMin.Text = Hba.ReadText("ScanWaitAfterChangeInMin", "10");

        BoolDailyIndexEnabled.BoolValue = Hba.ReadBooleanText("DailyIndexEnabled", "true");
        TextBoxDailyIndexHour.Text = Hba.ReadText("DailyIndexHour", "1");
    }

    protected void Page_Load(object sender, EventArgs e) {
        ConfigRowMediaStore.Title = Hba.EntryName;
        if (IsMainMediaStore) {
            ConfigRowMediaStore.Subtitle = Resources.Resource.CONFIG_MEDIA_STORE_MAIN_INDEX;
        }

        LiteralLastIndexDone.Text = Hba.ReadText("LastIndexDone", string.Empty);
        // The file count is appended only when a last index value is stored, giving the stored
        // text followed by " (count FILES)".
        if (!string.IsNullOrEmpty(LiteralLastIndexDone.Text)) {
            LiteralLastIndexDone.Text += " (" + Hba.ReadText("LastIndexFiles", "0") + " " + Resources.Resource.FILES + ")";
        }

        if (IsMainMediaStore) {
            ConfigSubRowDailyIndexHour.IsLastSubRow = true;
            // The main store hides the delete section, so its daily hour sub-row becomes the last
            // one.
            DivDeleteIndex.Attributes["style"] = "display:none";
        }

        // The confirm script is appended to any markup value, and the trailing return false stops
        // the button's own direct postback.
        ButtonDeleteMediaStore.OnClientClick += "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resources.Resource.MSG_CONFIRM_DELETE_STORE) + "'); return false;";
    }

    public void SaveMediaStore() {
        // A path that does not exist is not saved and the old one stays, but the other settings
        // below are still written.
        if (System.IO.Directory.Exists(TextBoxFilePath.Text)) {
            // Trailing backslashes are trimmed, so "D:\Media\" is stored as "D:\Media" and
            // compares equal to the stored value on later saves.
            string path = TextBoxFilePath.Text.TrimEnd("\\".ToCharArray());
            string changeParameterName = IsMainMediaStore ? "FilePath" : "MusicFilePath";
            if (Hba.ReadText(changeParameterName, string.Empty) != path) {
                Application["MediaStoreList"] = null;
            }

            Hba.WriteText(changeParameterName, path);
            TextBoxFilePath.Text = path;
        }

        Hba.WriteText("AutoScan", BoolAutoScan.BoolValue.ToString());
        int waitTime;
        // A failed parse leaves 0, so empty, non-numeric, zero or negative input deletes the key,
        // and Page_Init then shows the default "10".
        int.TryParse(TextBoxScanWaitAfterChangeInMin.Text, out waitTime);
        if (waitTime > 0) {
            Hba.WriteText("ScanWaitAfterChangeInMin", waitTime.ToString());
        } else {
            Hba.DeleteText("ScanWaitAfterChangeInMin");
        }

        Hba.WriteText("DailyIndexEnabled", BoolDailyIndexEnabled.BoolValue.ToString());
        // Invalid text parses to 0, which passes the 0–24 range check and is stored. A value such
        // as "25" deletes the key instead, falling back to "1".
        int.TryParse(TextBoxDailyIndexHour.Text, out waitTime);
        if (waitTime >= 0 && waitTime <= 24) {
            Hba.WriteText("DailyIndexHour", waitTime.ToString());
        } else {
            Hba.DeleteText("DailyIndexHour");
        }
    }

    private HouseBaseAccess _hba;
    public HouseBaseAccess Hba {
        get { return _hba; }
        set { _hba = value; }
    }

    private bool IsMainMediaStore {
        // Because of ToLower, "_Main" also counts as the main store.
        get { return Hba.EntryName.ToLower().Equals("_main"); }
    }

    private UpdatePanel _updatePanel;
    public UpdatePanel UpdatePanel {
        get { return _updatePanel; }
        set { _updatePanel = value; }
    }

    protected void ButtonDeleteMediaStoreClicked(object sender, EventArgs e) {
        // Delete the Index Directory
        if (System.IO.Directory.Exists(Hba.HauseBasePath)) {
            // This deletes the store's whole index directory, including subfolders.
            IOAccess.DirectoryDelete(Hba.HauseBasePath, true);
        }

        // File path of the main store
        string hausBasePath = new HouseBaseAccess(Path.Combine(
            Visi2Helper.HouseBasePath, "Controls", "MediaServices", "MediaStores", "_Main")
            ).ReadText("FilePath", string.Empty);

        // Delete the music index file of this store
        string filePath = Path.Combine(hausBasePath, "Music", "Index", Hba.EntryName + "_Index.List");
        // The index file is named after the entry and sits under the main store's FilePath, so
        // entry "Kids" maps to Music\Index\Kids_Index.List.
        if (System.IO.File.Exists(filePath)) {
            IOAccess.FileDelete(filePath);
        }

        ScriptManager.RegisterStartupScript(this, typeof(string), "manualPostBack",
            "__doPostBack('" + UpdatePanel.ClientID + "', '');", true);
    }
}
