/*
 * Edits the configuration of one interface folder under the house base's Interfaces directory,
 * chosen by the BasePath query value. Page_Init checks that path, wraps it in a HouseBaseAccess
 * shared with the child controls, and builds the sync list, the KNX connection control and one row
 * per direct gateway script from values read through that accessor. The master page's save event
 * writes the same areas back in a fixed order. Creating or deleting a .prg script changes files on
 * disk and then redirects to the same URL with tabSelected set, so the page rebuilds its dynamic
 * rows.
 */
using System;
using System.IO;
using System.Linq;
using System.Web;
using System.Web.UI.WebControls;
using InterfacesAndClasses;
using Localization;
using ScriptManager = System.Web.UI.ScriptManager;

public partial class Panels_Computer_Assistants_Interface_ConfigInterface : Visi2PageBase
{

    /// <summary>
    /// Set only in Page_Init; every handler and the Hba property rely on Init having run first.
    /// </summary>
    private HouseBaseAccess _hba;

    public HouseBaseAccess Hba
    {
        get { return _hba; }
    }

    protected void Page_Init(object sender, EventArgs e)
    {
        string basepath = Visi2Helper.UrlDecode(Request.QueryString["BasePath"]);
        string interfacesPath = Path.Combine(Visi2Helper.HouseBasePath, @"Interfaces");
        // BasePath may hold ".." segments or a rooted path, which Path.Combine returns unchanged,
        // so the combined path is checked before any file access.
        string interfacePath = Path.Combine(interfacesPath, basepath);
        if (!IsInsideFolder(interfacesPath, interfacePath))
        {
            throw new HttpException(400, "Invalid BasePath");
        }
        _hba = new HouseBaseAccess(interfacePath);
        // Subscribing during Init means the handler is attached before postback events are raised,
        // so the master's save click reaches MasterOnSaveClicked.
        Master.SaveClicked += MasterOnSaveClicked;

        //Common inputs
        ConfigTabCommon.Hba = _hba;

        //Interface Control
        ConfigTabInterface.Title = "Einstellungen für " + HouseBaseHelper.GetDescriptionOrEntryName(_hba);
        InitSyncElements();

        ConfigRowCustomParameters.HouseBaseAccess = _hba;
        InitKnxConnectionControl();
        // The script rows are created in code, so they must be rebuilt on every request before
        // events fire; otherwise their delete events and Save calls would find no controls.
        InitDirectGatewayFiles();
    }

    protected void Page_Load(object sender, EventArgs e)
    {
    }

    /// <summary>
    /// GetFullPath resolves ".." and trailing separators are trimmed before a case-insensitive
    /// compare. Adding a separator to the prefix rejects sibling folders: "C:\Interfaces2\x" does
    /// not start with "C:\Interfaces\". An empty BasePath equals the folder itself and is accepted.
    /// </summary>
    private static bool IsInsideFolder(string folder, string path)
    {
        string fullFolder = Path.GetFullPath(folder).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar);
        string fullPath = Path.GetFullPath(path).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar);
        return fullPath.Equals(fullFolder, StringComparison.OrdinalIgnoreCase) ||
               fullPath.StartsWith(fullFolder + Path.DirectorySeparatorChar, StringComparison.OrdinalIgnoreCase);
    }

    /// <summary>
    ///     Initialisiert den Block mit Check auf Verbergen und Sperrung.
    /// </summary>
    private void InitSyncElements()
    {
        // The row appears only if one of two keys exists. Each option is added only when its own
        // key exists, and a stored true selects it.
        if (_hba.ExistsText(NativeLoader.DecryptString(1890)) || _hba.ExistsText(NativeLoader.DecryptString(1920)))
        {
            ConfigRowSync.Visible = true;
            ListBoxSync.SelectedIndex = 0;
            if (_hba.ExistsText(NativeLoader.DecryptString(1952)))
            {
                var item = new ListItem("Nein", "0");
                ListBoxSync.Items.Add(item);
                if (_hba.ReadBooleanText(NativeLoader.DecryptString(2006), NativeLoader.DecryptString(2036)))
                {
                    ListBoxSync.SelectedValue = "0";
                }
            }
            if (_hba.ExistsText(NativeLoader.DecryptString(2056)))
            {
                var item2 = new ListItem("Ja", "1");
                ListBoxSync.Items.Add(item2);
                // The second option's stored flag applies only while SelectedIndex is still 0, so
                // a true flag for the first option takes precedence.
                if (ListBoxSync.SelectedIndex == 0 && _hba.ReadBooleanText(NativeLoader.DecryptString(2132), NativeLoader.DecryptString(2164)))
                {
                    ListBoxSync.SelectedValue = "1";
                }
            }

            // With the sync row shown, the custom parameters row does not show its notice about
            // missing custom parameters.
            ConfigRowCustomParameters.ShowInfoIfNoCustomParamsExist = false;
        }
        else
        {
            ConfigRowSync.Visible = false;
        }
    }

    private void InitKnxConnectionControl()
    {
        // Each value is upper-cased before the compare, so stored case does not matter.
        if (_hba.ReadText(NativeLoader.DecryptString(2184), string.Empty).ToUpper().Equals(NativeLoader.DecryptString(2196)) ||
            _hba.ReadText(NativeLoader.DecryptString(2220), string.Empty).ToUpper().Equals(NativeLoader.DecryptString(2232)))
        {
            KnxConnection.ConnectionGuid = _hba.ReadText(NativeLoader.DecryptString(2256), string.Empty);
            KnxConnection.ConnectionParameter = _hba.ReadText(NativeLoader.DecryptString(2286), string.Empty);
        }
        else
        {
            // Save checks ConfigRowKnx.Visible, so once the control is removed here its values are
            // never read or written.
            ConfigRowKnx.Visible = false;
            KnxConnection.Parent.Controls.Remove(KnxConnection);
        }
    }

    private void AddCustomPrgControl(string Filename)
    {
        var customPrgControl = (UserControls_Config_ConfigRowCustomPrgControl) LoadControl(
            "../../UserControls/Config/ConfigRowCustomPrgControl.ascx");
        customPrgControl.Filename = Filename;
        customPrgControl.Subtitle = Path.GetFileName(Filename);
        customPrgControl.HasDeleteButton = true;
        customPrgControl.DeleteClicked += CustomPrgControlOnDeleteClicked;
        // The ID uses the lower-cased file name without the leading prefix whose length is taken
        // from the decoded string. The name must be at least that long for Substring to succeed.
        string id = Path.GetFileNameWithoutExtension(Filename).Substring(NativeLoader.DecryptString(2436).Length).ToLower();
        customPrgControl.ID = NativeLoader.DecryptString(2448) + id;
        PlaceHolderDirectGateway.Controls.Add(customPrgControl);
    }

    private void InitDirectGatewayFiles()
    {
        // Without an Etc folder the whole tab is hidden. The DirektGateway subfolder is created on
        // demand.
        if (!Directory.Exists(Path.Combine(_hba.HauseBasePath, "Etc")))
        {
            ConfigTabDirectGateway.Visible = false;
            return;
        }
        string path = Path.Combine(_hba.HauseBasePath, "Etc", "DirektGateway\\");
        if (!Directory.Exists(path))
        {
            Directory.CreateDirectory(path);
        }

        ConfigTabDirectGateway.Title = "Änderungsskripte für " + HouseBaseHelper.GetDescriptionOrEntryName(_hba);
        foreach (string file in Directory.GetFiles(path, "*.prg"))
        {
            AddCustomPrgControl(file);
        }
    }

    private void CustomPrgControlOnDeleteClicked(object o, EventArgs eventArgs)
    {
        string file = ((UserControls_Config_ConfigRowCustomPrgControl) o).Filename;
        // After the file is deleted, the redirect rebuilds the page without its row and keeps the
        // DirektGateway tab open.
        File.Delete(file);
        //Weiterleitung
        string url = Visi2Helper.ReplaceQueryStringValue(Request.RawUrl, "tabSelected", "DirektGateway");
        Response.Redirect(url);
    }

    private void MasterOnSaveClicked(object sender, EventArgs eventArgs)
    {
        //Speichern
        UserControls_Config_ConfigTabCommon configTabCommon = ConfigTabCommon;
        // Save order: common settings, sync flags, custom parameters, KNX values, then each script
        // row.
        configTabCommon.Save();
        SaveInterface();
        ConfigRowCustomParameters.Save();
        if (ConfigRowKnx.Visible)
        {
            // Stored values are compared and logged before they are overwritten, so the log entry
            // can read the old value alongside the new one.
            if (_hba.ReadText("KnxVerbindungGuid", string.Empty) != KnxConnection.ConnectionGuid)
            {
                _hba.WriteEventLog(NativeLoader.DecryptString(2668) + _hba.ReadText(NativeLoader.DecryptString(2728), string.Empty) +
                                  NativeLoader.DecryptString(2758) + KnxConnection.ConnectionGuid +
                                  NativeLoader.DecryptString(2774));
            }

            if (_hba.ReadText("KnxParameter", string.Empty) != KnxConnection.ConnectionParameter)
            {
                _hba.WriteEventLog(NativeLoader.DecryptString(2822) + _hba.ReadText(NativeLoader.DecryptString(2894), string.Empty) +
                                  NativeLoader.DecryptString(2936) + KnxConnection.ConnectionParameter +
                                  NativeLoader.DecryptString(2952));
            }
            _hba.WriteText("KnxVerbindungGuid", KnxConnection.ConnectionGuid);
            _hba.WriteText("KnxParameter", KnxConnection.ConnectionParameter);
        }

        foreach (var control in PlaceHolderDirectGateway.Controls.OfType<UserControls_Config_ConfigRowCustomPrgControl>())
        {
            control.Save();
        }
    }

    private void SaveInterface()
    {
        if (_hba.ExistsText(NativeLoader.DecryptString(3030)) || _hba.ExistsText(NativeLoader.DecryptString(3060)))
        {
            // Each flag is written as bool.ToString(). For example, SelectedValue "1" writes False
            // and True. A key is written only if it already exists, so no new keys are created.
            bool deactsinchro = ListBoxSync.SelectedValue == "0";
            bool sync = ListBoxSync.SelectedValue == "1";
            if (_hba.ExistsText(NativeLoader.DecryptString(3104)))
            {
                _hba.WriteText(NativeLoader.DecryptString(3134), deactsinchro.ToString());
            }
            if (_hba.ExistsText(NativeLoader.DecryptString(3164)))
            {
                _hba.WriteText(NativeLoader.DecryptString(3196), sync.ToString());
            }
        }
    }

    protected void ButtonCreateDirectGateway_OnClick(object sender, EventArgs e)
    {
        // An empty name shows a client alert and stops without touching the disk.
        if (string.IsNullOrEmpty(TextBoxNewPrg.Text))
        {
            ScriptManager.RegisterStartupScript(this, GetType(), string.Empty, "alert('Kein Name für das neue Skript vergeben');", true);
            return;
        }

        string path = Path.Combine(_hba.HauseBasePath, "Etc", "DirektGateway\\");
        if (!Directory.Exists(path))
        {
            Directory.CreateDirectory(path);
        }
        // The name is made file-safe and gets ".prg". "Prg_" is prefixed unless the name already
        // starts with it in any case: "Licht" becomes "Prg_Licht.prg", while "prg_a" stays
        // "prg_a.prg".
        string filename = HelperFunctions.MakeCompatibleFileName(TextBoxNewPrg.Text) + ".prg";
        if (!filename.StartsWith("Prg_", true, System.Globalization.CultureInfo.CurrentCulture))
        {
            filename = "Prg_" + filename;
        }
        string filnamePath = Path.Combine(path, filename);
        if (File.Exists(filnamePath))
        {
            // The file name is JavaScript-encoded so that quotes in it cannot break the alert
            // string.
            ScriptManager.RegisterStartupScript(this, GetType(), string.Empty, "alert('Datei " + HttpUtility.JavaScriptStringEncode(filename) + " bereits vorhanden');", true);
            return;
        }
        // Close releases the handle at once, leaving an empty script file.
        File.Create(filnamePath).Close();
        TextBoxNewPrg.Text = string.Empty;

        //Reload page for new Control
        string url = Visi2Helper.ReplaceQueryStringValue(Request.RawUrl, "tabSelected", "DirektGateway");
        // Redirecting makes Init recreate the rows, including the new file, with the DirektGateway
        // tab selected.
        Response.Redirect(url);
    }
}
