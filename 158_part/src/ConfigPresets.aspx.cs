/*
 * Lists a director entry's presets as editable tabs, saves them and creates new ones. Page_Init
 * resolves the entry folder from the "entryname" query string and loads one tab per preset
 * subfolder the user may edit. It also hooks the master page's save event to Save, which asks
 * every preset tab to save itself. Creating a preset makes a new folder with default values and
 * reloads the page so the new tab appears.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using HouseBaseData;
using InterfacesAndClasses;
using Resources;

public partial class Panels_Computer_Assistants_SetDirector_ConfigPresets : Visi2PageBase
{
    /// <summary>
    /// Set only when the query string carries an entry name; while it stays null, InitPresets adds
    /// no tabs.
    /// </summary>
    private HouseBaseAccess _hba;

    protected void Page_Init(object sender, EventArgs e)
    {
        if (!string.IsNullOrEmpty(Request.QueryString["entryname"]))
        {
            var directorsDir = Path.Combine(Visi2Helper.HouseBasePath, "Actors", "Directors");
            // The decoded name comes from the URL, so the combined path is checked against the
            // Directors folder before use; a name like "..\x" resolves outside it and gives a 404.
            var entryDir = Path.Combine(directorsDir, Visi2Helper.UrlDecode(Request.QueryString["entryname"]));
            if (!IsInsideFolder(directorsDir, entryDir))
                throw new HttpException(404, "Entry not found");
            _hba = new HouseBaseAccess(entryDir);
        }

        // Init the presets
        InitPresets();

        // Register event handler
        Master.SaveClicked += Save;

        // Remove new preset tab if user has no rights
        if (!SecurityHelper.HasRight("DirectorPresets_Add") )
        {
            // This runs after InitPresets, so the count below sees the preset tabs the user was
            // allowed to see.
            ConfigTabNew.Parent.Controls.Remove(ConfigTabNew);
            
            // And add, if there are not presets, an error message that no presets exist and the user has no rights to create them
            if (PlaceHolderConfigTabs.Controls.Count == 0)
            {
                var configTabControl = (UserControls_Config_ConfigTabControl)LoadControl("~/UserControls/Config/ConfigTabControl.ascx");
                configTabControl.HideSaveButton = true;
                configTabControl.Tab = Resource.CONFIG_PRESETS;
                configTabControl.Title = Resource.CONFIG_PRESETS_NO_PRESETS;
                configTabControl.Subtitle = Resource.CONFIG_PRESETS_MSG_ERROR_NO_PRESETS_AND_NO_RIGHTS;
                PlaceHolderConfigTabs.Controls.Add(configTabControl);
            }
        } 
    }

    private static bool IsInsideFolder(string baseDir, string path)
    {
        // Appending a separator keeps sibling folders from matching by prefix: with base
        // "Directors\", a path in "DirectorsOld\x" fails. A path equal to the base itself also
        // fails, since it lacks the trailing separator.
        var fullBase = Path.GetFullPath(baseDir).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) + Path.DirectorySeparatorChar;
        var fullPath = Path.GetFullPath(path);
        // The comparison ignores case.
        return fullPath.StartsWith(fullBase, StringComparison.OrdinalIgnoreCase);
    }

    /// <summary>
    /// Init all presets
    /// </summary>
    private void InitPresets()
    {
        if (_hba == null)
            return;

        var presetsDir = Path.Combine(_hba.HauseBasePath, "Presets");

        // The Presets folder is created on first visit, so listing its subfolders finds an
        // existing folder.
        if (!Directory.Exists(presetsDir))
            IOAccess.DirectoryCreate(presetsDir);
        
        // Counts only the tabs actually added, since it advances inside the rights check.
        var i = 0;
        // Loop all presets
        foreach (var dir in Directory.GetDirectories(presetsDir))
        {
            // Add preset only if user has right to see the preset
            if (SecurityHelper.HasRight("DirectorPresets_Edit", Path.GetFileName(dir)))
            {
                var presetControl = InitPreset(dir, i++);
                PlaceHolderConfigTabs.Controls.Add(presetControl);
            }
        }
    }

    /// <summary>
    /// Create the tab for a preset.
    /// </summary>
    private Panels_Computer_Assistants_SetDirector_ConfigTabPresetControl InitPreset(string dir, int index)
    {
        var presetControl = (Panels_Computer_Assistants_SetDirector_ConfigTabPresetControl)LoadControl("~/Panels/Computer/Assistants/SetDirector/ConfigTabPresetControl.ascx");
        var hbNodePreset = new HBNode(dir);

        // A tab's set-preset click goes through Master.Save instead of saving that tab alone.
        presetControl.SetPresetClicked += PresetControl_OnSetPresetClicked;
        presetControl.HbNodePreset = hbNodePreset;
        return presetControl;
    }

    private void PresetControl_OnSetPresetClicked(object sender, EventArgs eventArgs)
    {
        Master.Save();
    }

    /// <summary>
    /// Save the presets
    /// </summary>
    private void Save(object sender, EventArgs e)
    {
        // Only preset tabs are saved; other controls, such as the no-presets message, fail the
        // type test and are skipped.
        foreach (Control tab in PlaceHolderConfigTabs.Controls)
        {
            if (tab is Panels_Computer_Assistants_SetDirector_ConfigTabPresetControl)
                ((Panels_Computer_Assistants_SetDirector_ConfigTabPresetControl)tab).Save();
        }
    }

    protected void ButtonCreatePresetClicked(object sender, EventArgs e)
    {
        try
        {
            // Check if name is empty
            if (string.IsNullOrEmpty(TextBoxName.Text.Trim()))
            {
                LabelError.Text = Resource.MSG_ERR_NAME_CANNOT_BE_EMPTY;
                return;
            }

            // Get paths
            var presetsDir = Path.Combine(_hba.HauseBasePath, "Presets");
            // The trimmed name is checked to stay inside Presets, so names like ".." or an
            // absolute path are rejected; an empty name is refused earlier.
            var dir = Path.Combine(presetsDir, TextBoxName.Text.Trim());
            if (!IsInsideFolder(presetsDir, dir))
                throw new ArgumentException("Invalid preset name");

            // check if preset already exists
            if (Directory.Exists(dir))
            {
                LabelError.Text = string.Format(Resource.MSG_ERROR_0_ALREADY_EXISTS, Resource.CONIFIG_PRESETS_PRESET);
                return;
            }

            // Create preset and standard values
            IOAccess.DirectoryCreate(dir);
            var hba = new HouseBaseAccess(dir);
            // New presets start with a fixed picture mode and a copy of the entry's ProcValue,
            // stored as text.
            hba.WriteText("P_PictureMode", "Mode9x9_Tag.gif");
            hba.WriteText("P_ProcValue", _hba.ReadFloatText("ProcValue", 0) + string.Empty);

            // clear fields
            LabelError.Text = string.Empty;
            TextBoxName.Text = string.Empty;
            // Reloading the page lets Page_Init rebuild the tabs, now including the new preset
            // folder.
            Response.Redirect(Request.RawUrl);
        }
        catch (Exception exception)
        {
            // Line breaks are replaced so the message stays on one line, and it is URL-encoded
            // before going into the alert script string.
            var msg = string.Format(Resource.CONFIG_PRESETS_MSG_ERROR_PRESET_CANNOT_BE_CREATED, exception.Message.Replace("\r\n", " "));
            ScriptManager.RegisterStartupScript(Page, GetType(), "alert", "altavioAlert('" + Visi2Helper.UrlEncode(msg) + "');", true);
        }
    }
}
