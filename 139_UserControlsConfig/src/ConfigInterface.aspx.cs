/*
 * Serves the settings page for one interface entry in the HouseBase "Interface" folder, picked by
 * the "interface" query string. Page_Init checks that path, opens a HouseBaseAccess on it and
 * shares that object with the child controls. It then fills the sync-on-start list, the KNX
 * connection fields and one loaded control per DirectGateway program file. When the master page
 * raises SaveClicked, SaveData writes each section back through the same _hba. Creating or
 * deleting a program file redirects to tab 2, so the next request rebuilds the controls from the
 * files on disk.
 */
using System;
using System.Diagnostics.CodeAnalysis;
using System.Globalization;
using System.Web;
using System.Web.Configuration;
using System.Web.SessionState;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Xml.Linq;
using InterfacesAndClasses;
using InterfacesAndClasses2;
using System.IO;
using HouseBaseData;
#pragma warning disable 1591

public partial class Panels_Computer_Assistants_Interface_ConfigInterface : Visi2PageBase, IRequiresSessionState
{
    /// <summary>
    /// Set in Page_Init and used by every later handler, so no handler may run before Page_Init.
    /// </summary>
    private HouseBaseAccess _hba;

    public HouseBaseAccess Hba => _hba;

    protected void Page_Init(object sender, EventArgs e)
    {
        string interfaceName = Visi2Helper.UrlDecode(Request.QueryString["interface"]);
        string interfacePath = Path.Combine(Visi2Helper.HouseBasePath, "Interface", interfaceName);
        if (!IsInsideInterfaceFolder(interfacePath))
        {
            throw new HttpException(400, "Bad Request");
        }
        _hba = new HouseBaseAccess(interfacePath);

        // Hooked up in Init on each request, so the master's save event reaches SaveData on
        // postbacks.
        Master.SaveClicked += SaveData;

        ConfigTabCommon.Hba = _hba;

        ConfigTabInterface.Title = Resources.Resource.CONFIG_SETTINGS_FOR + " " +
                                   HouseBaseHelper.GetDescriptionOrEntryName(_hba);

        // InitSyncOnStart can turn off ShowInfoIfNoCustomParamsExist on ConfigRowCustomParameters,
        // so it runs before that control gets its HouseBaseAccess.
        InitSyncOnStart();
        ConfigRowCustomParameters.HouseBaseAccess = _hba;
        InitKnx();

        InitDirectGateway();
    }

    protected void Page_Load(object sender, EventArgs e)
    {
    }

    private static bool IsInsideInterfaceFolder(string interfacePath)
    {
        // Adds exactly one trailing separator, so a sibling folder such as "Interface2" fails the
        // prefix test. For example, with base "C:\HB\Interface\", the name "..\Other" resolves to
        // "C:\HB\Other" and is rejected.
        var basePath = Path.GetFullPath(Path.Combine(Visi2Helper.HouseBasePath, "Interface"))
                           .TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) +
                       Path.DirectorySeparatorChar;
        var fullPath = Path.GetFullPath(interfacePath);
        // The length test rejects the Interface folder itself. An empty name resolves to the
        // folder without its trailing separator, which already fails StartsWith.
        return fullPath.StartsWith(basePath, StringComparison.OrdinalIgnoreCase) &&
               fullPath.Length > basePath.Length;
    }

    private void InitSyncOnStart()
    {
        if (_hba.ExistsText("SyncInOnStart") || _hba.ExistsText("SyncOutOnStart"))
        {
            ConfigRowSync.Visible = true;
            ListBoxSync.SelectedIndex = 0;
            if (_hba.ExistsText("SyncInOnStart"))
            {
                var li =
                    new ListItem(Resources.Resource.CONFIG_INTERFACE_CHOICE_SYNC_FROM_BUS, "1");
                ListBoxSync.Items.Add(li);
                if (_hba.ReadBooleanText("SyncInOnStart", "False"))
                {
                    ListBoxSync.SelectedValue = "1";
                }
            }
            if (_hba.ExistsText("SyncOutOnStart"))
            {
                var li = new ListItem("Von der HouseBase", "2");
                ListBoxSync.Items.Add(li);
                // Picks value "2" only while the selection is still at index 0, so an earlier
                // choice that moved it is kept.
                if (ListBoxSync.SelectedIndex == 0 && _hba.ReadBooleanText("SyncOutOnStart", "False"))
                {
                    ListBoxSync.SelectedValue = "2";
                }
            }
            // Only reached when at least one sync key exists.
            ConfigRowCustomParameters.ShowInfoIfNoCustomParamsExist = false;
        }
        else
        {
            ConfigRowSync.Visible = false;
        }
    }

    private void InitKnx()
    {
        // The type is matched case-insensitively. Only "EIB.FALCON" and "KNX.FALCON" show the KNX
        // fields.
        if (_hba.ReadText("Type", string.Empty).ToUpper().Equals("EIB.FALCON") || _hba.ReadText("Type", string.Empty).ToUpper().Equals("KNX.FALCON"))
        {
            KnxConnection.ConnectionGuid = _hba.ReadText("ConnectionGID", string.Empty);
            KnxConnection.ConnectionParameter = _hba.ReadText("ConnectionParameter", string.Empty);
            KnxConnection.PhysicalAddress = _hba.ReadText("ConnectionPhysicalAddress", string.Empty);
        }
        else
        {
            // SaveData checks this Visible flag to decide whether to write the KNX keys.
            ConfigRowKnx.Visible = false;
            KnxConnection.Parent.Controls.Remove(KnxConnection);
        }
    }

    private void InitCustomPrg(string filename)
    {
        // Loaded in Page_Init on every request, as ASP.NET needs for dynamic controls, so their
        // posted values and DeleteClicked events are handled on postback.
        var control = (UserControls_Config_ConfigRowCustomPrgControl) LoadControl(
            "~/UserControls/Config/ConfigRowCustomPrgControl.ascx");
        control.Filename = filename;
        control.Subtitle = Path.GetFileName(filename);
        control.HasDeleteButton = true;
        control.DeleteClicked += PrgControlOnDeleteClicked;
        // The file matched "Prg_*.txt", so the prefix can be cut off. For example,
        // "Prg_Lights.txt" becomes "lights" and gets the ID "PrgControl_lights".
        var prgName = Path.GetFileNameWithoutExtension(filename).Substring("Prg_".Length).ToLower();
        control.ID = "PrgControl_" + Visi2Helper.GetStringWithoutSpecialChars(prgName);
        PlaceHolderDirectGateway.Controls.Add(control);
    }

    private void InitDirectGateway()
    {
        // Without a DirectGateway folder the whole tab is hidden and no program controls are
        // loaded.
        if (!Directory.Exists(Path.Combine(_hba.HauseBasePath, "DirectGateway")))
        {
            ConfigTabDirectGateway.Visible = false;
            return;
        }


        var directGatewayPrgPath = Path.Combine(_hba.HauseBasePath, "DirectGateway", "Prg");

        if (!Directory.Exists(directGatewayPrgPath))
        {
            // An empty Prg folder is created so that the listing below and the create button
            // always have a target.
            IOAccess.DirectoryCreate(directGatewayPrgPath);
        }

        ConfigTabDirectGateway.Title = Resources.Resource.CONFIG_SETTINGS_FOR + " " +
                                       HouseBaseHelper.GetDescriptionOrEntryName(_hba);
        foreach (var directGatewayPrgFile in Directory.GetFiles(directGatewayPrgPath, "Prg_*.txt"))
        {
            InitCustomPrg(directGatewayPrgFile);
        }
    }

    private void PrgControlOnDeleteClicked(object sender, EventArgs eventArgs)
    {
        var filename = ((UserControls_Config_ConfigRowCustomPrgControl) sender).Filename;
        IOAccess.FileDelete(filename);

        // Redirecting leaves the postback behind, and the reload shows the DirectGateway tab
        // without the deleted file's control.
        var url = Visi2Helper.ReplaceQueryStringValue(Request.RawUrl, "selectedTab", "2");
        Response.Redirect(url);
    }

    private void SaveData(object sender, EventArgs e)
    {
        // The sections save in order through the shared _hba.
        ConfigTabCommon.Save();

        SaveSyncOnStart();

        ConfigRowCustomParameters.Save();

        if (ConfigRowKnx.Visible)
        {
            // Each old value is read before the WriteText calls below, so the log entry holds both
            // the old and the new value.
            if (_hba.ReadText("ConnectionGID", string.Empty) != KnxConnection.ConnectionGuid)
            {
                _hba.WriteEventLog("ConnectionGID changed from '" + _hba.ReadText("ConnectionGID", string.Empty) +
                                   "' to '" + KnxConnection.ConnectionGuid + "'");
            }
            if (_hba.ReadText("ConnectionParameter", string.Empty) != KnxConnection.ConnectionParameter)
            {
                _hba.WriteEventLog("ConnectionParameter changed from '" +
                                   _hba.ReadText("ConnectionParameter", string.Empty) +
                                   "' to '" + KnxConnection.ConnectionParameter + "'");
            }
            if (_hba.ReadText("ConnectionPhysicalAddress", string.Empty) != KnxConnection.PhysicalAddress)
            {
                _hba.WriteEventLog("ConnectionPhysicalAddress changed from '" +
                                   _hba.ReadText("ConnectionPhysicalAddress", string.Empty) +
                                   "' to '" + KnxConnection.PhysicalAddress + "'");
            }
            _hba.WriteText("ConnectionGID", KnxConnection.ConnectionGuid);
            _hba.WriteText("ConnectionParameter", KnxConnection.ConnectionParameter);
            _hba.WriteText("ConnectionPhysicalAddress", KnxConnection.PhysicalAddress);
        }

        // Only the loaded program controls are saved. Any other child of the placeholder is
        // skipped.
        foreach (Control control in PlaceHolderDirectGateway.Controls)
        {
            if (control is UserControls_Config_ConfigRowCustomPrgControl)
            {
                ((UserControls_Config_ConfigRowCustomPrgControl)control).Save();
            }
        }
    }

    private void SaveSyncOnStart()
    {
        if (_hba.ExistsText("SyncInOnStart") || _hba.ExistsText("SyncOutOnStart"))
        {
            // If neither value is selected, both keys are written as "False".
            var syncFromBus = ListBoxSync.SelectedValue == "1";
            var syncFromHouseBase = ListBoxSync.SelectedValue == "2";

            // Only keys that already exist are written, so saving never adds a sync key.
            if (_hba.ExistsText("SyncInOnStart"))
            {
                _hba.WriteText("SyncInOnStart", syncFromBus.ToString());
            }
            if (_hba.ExistsText("SyncOutOnStart"))
            {
                _hba.WriteText("SyncOutOnStart", syncFromHouseBase.ToString());
            }
        }
    }

    protected void ButtonCreateDirectGateway_OnClick(object sender, EventArgs e)
    {
        if (string.IsNullOrEmpty(TextBoxNewPrg.Text))
        {
            // The message is URL-encoded before it goes into the alert script.
            ScriptManager.RegisterStartupScript(this, GetType(), string.Empty,
                "altavioAlert('" + Visi2Helper.UrlEncode(Resources.Resource.CONFIG_MSG_ERROR_INSERT_NAME) + "');", true);
            return;
        }

        var directGatewayPrgPath = Path.Combine(_hba.HauseBasePath, "DirectGateway", "Prg");

        if (!Directory.Exists(directGatewayPrgPath))
        {
            IOAccess.DirectoryCreate(directGatewayPrgPath);
        }

        // The ".txt" extension is already added here, so the prefix check and the exists check
        // both see the full file name.
        var filenameWithoutExt = HelperFunctions.MakeCompatibleFileName(TextBoxNewPrg.Text) +
                                 ".txt";

        // The check ignores case, so "prg_x" is kept as it is, while "x" becomes "Prg_x.txt".
        // Either way the name matches the "Prg_*.txt" listing in InitDirectGateway.
        if (!filenameWithoutExt.StartsWith("Prg_", true, CultureInfo.CurrentCulture))
        {
            filenameWithoutExt = "Prg_" + filenameWithoutExt;
        }

        var filePath = Path.Combine(directGatewayPrgPath, filenameWithoutExt);

        // An existing file is never overwritten. The user gets an alert with the name instead.
        if (File.Exists(filePath))
        {
            var errorFileExist = string.Format(Resources.Resource.CONFIG_MSG_ERROR_FILE_ALREADY_EXISTS,
                filenameWithoutExt);
            ScriptManager.RegisterStartupScript(this, GetType(), string.Empty,
                "altavioAlert(\"" + Visi2Helper.UrlEncode(errorFileExist) + "\");", true);
            return;
        }

        // File.Create returns an open stream. Closing it at once leaves an empty file that is not
        // held open.
        File.Create(filePath).Close();

        TextBoxNewPrg.Text = string.Empty;
        // Redirecting makes Page_Init run again, which loads a control for the new file.
        var url = Visi2Helper.ReplaceQueryStringValue(Request.RawUrl, "selectedTab", "2");
        Response.Redirect(url);
    }
}
