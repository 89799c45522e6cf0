/*
 * Web Forms page for editing the settings of one reader entry under Sensors/Reader, picked by the
 * URL-decoded "entryname" query value. Page_Init resolves and checks the reader folder, gives one
 * HouseBaseAccess to the config tabs and builds one program-editor row per identity key whose
 * CompatibilityKey matches the reader's. The master page's save event then saves the tabs and
 * those rows. Keys are created and deleted as folders under Controls/Identity/Keys, and a scripted
 * postback reloads the keys tab afterwards. The sync buttons write a command into the reader's
 * data and show its StatusMsg.
 */
using System;
using System.Collections.Generic;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.Profile;
using System.IO;
using System.Web.UI.HtmlControls;
using InterfacesAndClasses;
using HouseBaseData;
using InterfacesAndClasses2;
using HouseBaseData.Enum;

public partial class Panels_Computer_Assistants_SetReader_ConfigReader : Visi2PageBase
{
    /// <summary>
    /// Prefix of each per-key program file name, as in PrgKY_KY000000007.txt. DeleteKeyClicked
    /// strips it to get the key folder name back, so both uses must agree.
    /// </summary>
    private const string PREFIX_PRG = "PrgKY_";

    protected new DefaultProfile Profile
    {
        get { return (DefaultProfile)(Context.Profile); }
    }

    protected new ASP.global_asax ApplicationInstance
    {
        get { return (ASP.global_asax)Context.ApplicationInstance; }
    }

    public new ASP.masterpages_config_master Master
    {
        get { return (ASP.masterpages_config_master)Page.Master; }
    }

    private String _entryname;
    private HouseBaseAccess _hba;

    /// <summary>
    /// Key rows are created here, before view state and postback data are applied, so their values
    /// and delete events reach them on the postback.
    /// </summary>
    protected void Page_Init(object sender, EventArgs e)
    {
        Master.SaveClicked += SaveClicked;
        if (!string.IsNullOrEmpty(Request.QueryString["entryname"]))
        {
            _entryname = Visi2Helper.UrlDecode(Request.QueryString["entryname"]);
        }
        // With no entryname, GetReaderPath gets null and returns the Reader base folder itself.
        _hba = new HouseBaseAccess(GetReaderPath(_entryname));

        ConfigTabCommon.Hba = _hba;
        ConfigTabVisu.Hba = _hba;
        ConfigTabPrg.Hba = _hba;
        ConfigTabInterface.Hba = _hba;
        ConfigTabFunctionDesc.Hba = _hba;
        ConfigRowCustomParameters.HouseBaseAccess = _hba;
        ConfigTabReader.Title = Resources.Resource.CONFIG_SETTINGS_FOR + " " + HouseBaseHelper.GetDescriptionOrEntryName(_hba);
        ConfigTabKeys.Title = Resources.Resource.CONFIG_SETTINGS_FOR + " " + HouseBaseHelper.GetDescriptionOrEntryName(_hba);

        if (!SecurityHelper.HasRight("Security_Edit_Identities"))
        {
            // InitKeys also returns early for users without this right, so PlaceHolderKeys stays
            // empty for them.
            ConfigRowNewKey.Parent.Controls.Remove(ConfigRowNewKey);
        }

        InitKeys();
        InitSync();
    }

    /// <summary>
    /// Resolves the full path and rejects any name that leads outside Sensors/Reader with HTTP 400.
    /// Both sides end in a separator, so "../ReaderX" fails: ".../Sensors/ReaderX/" does not start
    /// with ".../Sensors/Reader/".
    /// </summary>
    private static string GetReaderPath(string entryname)
    {
        string readerPath = Path.Combine(Visi2Helper.HouseBasePath, "Sensors", "Reader", entryname ?? string.Empty);
        string baseFolder = Path.GetFullPath(Path.Combine(Visi2Helper.HouseBasePath, "Sensors", "Reader"))
            .TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) + Path.DirectorySeparatorChar;
        if (!(Path.GetFullPath(readerPath) + Path.DirectorySeparatorChar).StartsWith(baseFolder, StringComparison.OrdinalIgnoreCase))
        {
            throw new HttpException(400, "Invalid entry name.");
        }
        return readerPath;
    }

    protected void Page_Load(object sender, EventArgs e)
    {
        ConfigRowSyncDescriptionLabel.Text = Resources.Resource.CONFIG_READER_SYNC_DESCRIPTION;
    }

    private void InitKeys()
    {
        if (!SecurityHelper.HasRight("Security_Edit_Identities"))
        {
            return;
        }
        string[] keyFolders = Directory.GetDirectories(Path.Combine(Visi2Helper.HouseBasePath, "Controls", "Identity", "Keys"));
        foreach (String keyFolder in keyFolders)
        {
            HouseBaseAccess hba = new HouseBaseAccess(keyFolder);
            // The two defaults differ, so a key and a reader that both lack CompatibilityKey never
            // match.
            if (hba.ReadText("CompatibilityKey", "Y") != _hba.ReadText("CompatibilityKey", "X"))
            {
                continue;
            }

            UserControls_Config_ConfigRowCustomPrgControl configControl = (UserControls_Config_ConfigRowCustomPrgControl) LoadControl("~/UserControls/Config/ConfigRowCustomPrgControl.ascx");
            configControl.HasDeleteButton = true;
            configControl.ConfirmDeleteText = Resources.Resource.CONFIG_READER_MSG_CONFIRM_KEY_DELETE;
            configControl.Title = hba.ReadText("Description", hba.EntryName);
            configControl.Subtitle = string.Format(Resources.Resource.CONFIG_READER_ACTION_ON_ACCEPTED_KEY, hba.EntryName);
            // The program file sits in the reader's folder, not in the key's folder.
            configControl.Filename = Path.Combine(_hba.HauseBasePath, PREFIX_PRG + hba.EntryName + ".txt");
            configControl.DeleteClicked += DeleteKeyClicked;
            // The ID comes from the key's entry name, so it stays the same across postbacks and
            // view state and events find the same row.
            configControl.ID = "ConfigRowPrgKY_" + Visi2Helper.GetStringWithoutSpecialChars(hba.EntryName);
            PlaceHolderKeys.Controls.Add(configControl);
        }
    }

    void DeleteKeyClicked(Object sender, EventArgs e)
    {
        string keyToDelete = string.Empty;
        try
        {
            string filename = ((UserControls_Config_ConfigRowCustomPrgControl)sender).Filename;
            IOAccess.FileDelete(filename);
            // "PrgKY_KY000000007.txt" becomes "KY000000007". If FileDelete throws, keyToDelete is
            // still empty in the error text.
            keyToDelete = Path.GetFileNameWithoutExtension(filename).Substring(PREFIX_PRG.Length);
            string keyFolder = Path.Combine(Visi2Helper.HouseBasePath, "Controls", "Identity", "Keys", keyToDelete);
            if (Directory.Exists(keyFolder))
            {
                IOAccess.DirectoryDelete(keyFolder, true);
            }
            // Posts back to the keys tab so that the page is built again and the deleted row is
            // gone.
            ScriptManager.RegisterStartupScript(Page, typeof (string), "manualPostBack", "__doPostBack('" + ConfigTabKeys.ClientID + "', '');", true);
        }
        catch (Exception ex)
        {
            string errMsg = string.Format(Resources.Resource.CONFIG_READER_MSG_KEY_CANNOT_BE_DELETED, keyToDelete, ex.Message.Replace("\r\n", " "));
            // The message is URL-encoded before it goes into the script string literal.
            ScriptManager.RegisterStartupScript(Page, GetType(), "alert", "altavioAlert('" + Visi2Helper.UrlEncode(errMsg) + "');", true);
        }
    }

    void SaveClicked(Object sender, EventArgs e)
    {
        ConfigTabCommon.Save();
        ConfigTabVisu.Save();
        ConfigTabPrg.Save();
        ConfigTabInterface.Save();
        ConfigTabFunctionDesc.Save();
        ConfigRowCustomParameters.Save();
        // The cast needs every control in PlaceHolderKeys to be this row type. Only InitKeys adds
        // controls there.
        foreach (UserControls_Config_ConfigRowCustomPrgControl customPrgControl in PlaceHolderKeys.Controls)
        {
            customPrgControl.Save();
        }
    }

    protected void ButtonNewKeyClicked(object sender, EventArgs e)
    {
        try
        {
            if (string.IsNullOrEmpty(TextBoxNewKey.Text.Trim()))
            {
                LabelError.Text = Resources.Resource.CONFIG_READER_MSG_KEY_DESCRIPTION_CANNOT_BE_EMPTY;
                return;
            }
            HouseBaseAccess ibaCtrlIdentity = new HouseBaseAccess(Path.Combine(Visi2Helper.HouseBasePath, "Controls", "Identity"));
            // Numbering starts after LastKeyNr and skips folders that exist. With LastKeyNr 6 and
            // KY000000007 present, the loop yields KY000000008, padded to nine digits.
            int lastKeyNr = ibaCtrlIdentity.ReadIntegerText("LastKeyNr", 0);
            int newKeyNr = lastKeyNr;
            String newKeyFolder;
            do
            {
                newKeyFolder = Path.Combine(Visi2Helper.HouseBasePath, "Controls", "Identity", "Keys", "KY" + (++newKeyNr).ToString("000000000"));
            } while (Directory.Exists(newKeyFolder));
            // The counter is stored before the folder is created, so a failed create still uses up
            // that number.
            new HouseBaseAccess(Path.Combine(Visi2Helper.HouseBasePath, "Controls", "Identity")).WriteText("LastKeyNr", newKeyNr + string.Empty); 
            IOAccess.DirectoryCreate(newKeyFolder);
            HouseBaseAccess newKeyHouseBaseAccess = new HouseBaseAccess(newKeyFolder);
            newKeyHouseBaseAccess.WriteText("Description", TextBoxNewKey.Text);
            // Copying the reader's CompatibilityKey makes the new key pass the InitKeys filter for
            // this reader.
            newKeyHouseBaseAccess.WriteText("CompatibilityKey", _hba.ReadText("CompatibilityKey", string.Empty));
            LabelError.Text = string.Empty;
            TextBoxNewKey.Text = string.Empty;
            ScriptManager.RegisterStartupScript(Page, typeof(string), "manualPostBack", "__doPostBack('" + ConfigTabKeys.ClientID + "', '');", true);
        }
        catch (Exception ex)
        {
            string errMsg = string.Format(Resources.Resource.CONFIG_READER_MSG_KEY_CREATE_ERROR, ex.Message.Replace("\r\n", " "));
            ScriptManager.RegisterStartupScript(Page, GetType(), "alert", "altavioAlert('" + Visi2Helper.UrlEncode(errMsg) + "');", true);
        }
    }

    protected void ButtonRefreshKeysClicked(object sender, EventArgs e)
    {
    }

    private void InitSync()
    {
        String syncType = _hba.ReadText("SyncType", string.Empty);
        // The check trims and ignores case, so " ToAll " also shows the sync rows. Otherwise the
        // custom parameters row shows its info when no custom parameters exist.
        bool isSyncToAll = syncType.Trim().ToLower() == "toall";
        ConfigRowSyncType.Visible = isSyncToAll;
        ConfigRowSyncStatus.Visible = isSyncToAll;
        ConfigRowCustomParameters.ShowInfoIfNoCustomParamsExist = !isSyncToAll;
        InitStatus();
    }

    protected void ButtonSyncClicked(object sender, EventArgs e)
    {
        // StatusMsg is read right after the write, so the label shows whatever status is stored at
        // that moment.
        _hba.WriteText("Command", "SyncToAll");
        InitStatus();
    }

    private void InitStatus()
    {
        LabelStatus.Text = _hba.ReadText("StatusMsg", string.Empty);
        // Refreshes the status panel during a partial postback as well.
        UpdatePanelStatus.Update();
    }

    protected void ButtonUpdateStatusClicked(object sender, EventArgs e)
    {
        InitStatus();
    }

    protected void ButtonJumpToPersons_OnClick(object sender, EventArgs e)
    {
        Response.Redirect("~/Panels/Computer/Assistants/IdentityManagement/Identities.aspx");
    }
}
