/*
 * Builds and saves the configuration page for one media mixer entry, whose folder is chosen by the
 * Entry query value under the house base Computer/Media folder. Page_Init resolves that folder
 * into _hba, passes it to the shared tabs and builds one dynamic control per input, output and PRG
 * found on disk. The page-wide save event then writes each control's value back to the folder it
 * was read from. So the create methods and the save methods must agree on keys, subfolder names
 * and subtitle formats.
 */
using System;
using System.IO;
using InterfacesAndClasses;

public partial class Panels_Computer_Media_Config_ConfigMediaMixer : Visi2PageBase
{
    private const string SUBPATH_INPUTS_SELECTABLE = "Inputs_Selectable";
    private const string SUBPATH_INPUTS_MIXABLE = "Inputs_Mixable";
    private const string SUBPATH_OUTPUTS = "Outputs";
    private const string OUTPUT_NAME_PREFIX = "Ausgang ";
    /// <summary>
    /// Set only in Page_Init and read through Hba by every create and save method; it is null
    /// before Page_Init runs.
    /// </summary>
    private InterfacesAndClasses.HouseBaseAccess _hba = null;

    protected void Page_Init(object sender, EventArgs e)
    {
        // Building the controls in Page_Init, rather than Page_Load, lets ASP.NET restore their
        // posted values before the save event reads them.
        _hba = new InterfacesAndClasses.HouseBaseAccess(GetEntryPath(Path.Combine(Visi2Helper.HouseBasePath, "Computer", "Media"), Visi2Helper.UrlDecode(Request.QueryString["Entry"])));
        Master.SaveClicked += _MasterConfig_SaveClicked;
        ConfigTabCommon.Hba = _hba;
        this.ConfigTabMixer.Title = "Einstellungen " + HouseBaseHelper.GetDescriptionOrEntryName(_hba);
        this.ConfigRowCustomParameters.HouseBaseAccess = _hba;
        this.ConfigTabInputOutput.Title = "Eingänge/Ausgänge " + HouseBaseHelper.GetDescriptionOrEntryName(_hba);
        this.ConfigTabPrgs.Title = "PRGs " + HouseBaseHelper.GetDescriptionOrEntryName(_hba);
        ConfigTabInterface.Hba = _hba;

        CreateInputs();
        CreateInputsMixable();
        CreateOutputs();
    }

    protected void Page_Load(object sender, EventArgs e)
    {
    }

    private static string GetEntryPath(string basePath, string entry)
    {
        // If entry is an absolute path, Path.Combine returns entry itself, so the prefix check
        // below still judges the real target.
        string entryPath = Path.Combine(basePath, entry);
        // The trailing separator stops a sibling folder from passing as a prefix. For example, a
        // base of C:\HB\Media does not accept C:\HB\MediaX.
        string baseFull = Path.GetFullPath(basePath).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) + Path.DirectorySeparatorChar;
        string entryFull = Path.GetFullPath(entryPath);
        // An entry such as ..\Other resolves outside the base, fails this comparison and ends the
        // request with status 400.
        if (!entryFull.StartsWith(baseFull, StringComparison.OrdinalIgnoreCase))
        {
            throw new System.Web.HttpException(400, "Invalid entry.");
        }
        return entryPath;
    }

    private void CreateInputs()
    {
        LoadHouseBaseEntriesToPlaceholder(SUBPATH_INPUTS_SELECTABLE, ConfigRowInputsSelectable, PlaceHolderInputsSelectable);
    }

    private void CreateInputsMixable()
    {
        LoadHouseBaseEntriesToPlaceholder(SUBPATH_INPUTS_MIXABLE, ConfigRowInputsMixable, PlaceHolderInputsMixable);
    }

    private void CreateOutputs()
    {
        string path = System.IO.Path.Combine(Hba.HauseBasePath, SUBPATH_OUTPUTS);
        if (Directory.Exists(path))
        {
            string[] entries = Directory.GetDirectories(path);
            foreach (var entry in entries)
            {
                var hbaEntry = new HouseBaseAccess(entry);
                var row = (UserControls_Config_ConfigRowControl)LoadControl("~/UserControls/Config/ConfigRowControl.ascx");
                row.HasConfigSubRows = true;
                // Uses the description if there is one, and falls back to the directory name when
                // it is empty.
                var title = hbaEntry.ReadText(HouseBaseKeys.DESCRIPTION, hbaEntry.EntryName);
                if (string.IsNullOrEmpty(title))
                {
                    title = hbaEntry.EntryName;
                }
                row.Title = title;
                // SaveOutputs strips this exact prefix to find the directory again, so both places
                // must use the same text.
                row.Subtitle = "Verzeichnis: " + hbaEntry.EntryName;
                PlaceHolderOutputs.Controls.Add(row);

                // Add additional configuration for mixer config
                string[] filenames = Directory.GetFiles(entry, "*.Mixer");
                foreach (var filename in filenames)
                {
                    var desc = hbaEntry.ReadDescription(Path.GetFileName(filename));
                    // Only .Mixer files that have both a config page entry and a description get a
                    // text box. Their key is the file name without its extension.
                    if (desc != null && !string.IsNullOrEmpty(desc.ConfigPageEntry) && !string.IsNullOrEmpty(desc.Description))
                    {
                        var control = (UserControls_Config_ConfigSubRowTextBoxControl)LoadControl("~/UserControls/Config/ConfigSubRowTextBoxControl.ascx");
                        control.Key = Path.GetFileNameWithoutExtension(filename);
                        control.Control.Subtitle = desc.Description;
                        control.Value = hbaEntry.ReadText(control.Key, string.Empty);
                        row.FindControl("PlaceHolderSubRows").Controls.Add(control);
                    }
                }
                // Add device address host name
                var control2 = (UserControls_Config_ConfigSubRowTextBoxControl)LoadControl("~/UserControls/Config/ConfigSubRowTextBoxControl.ascx");
                control2.Control.IsLastSubRow = true;
                // When saving, any key equal to hostname in any case is written under
                // DEVICE_ADDRESS_HOST_NAME. This key, and every other key, is written under its
                // own name.
                control2.Key = HouseBaseKeys.ADJUSTMENT_COMPLETE_PROPERTIES_NAME;
                control2.Control.Subtitle = hbaEntry.ReadDescription(HouseBaseKeys.ADJUSTMENT_COMPLETE_PROPERTIES_NAME).Description;
                control2.Value = hbaEntry.ReadText(HouseBaseKeys.ADJUSTMENT_COMPLETE_PROPERTIES_NAME, string.Empty);
                row.FindControl("PlaceHolderSubRows").Controls.Add(control2);

                // Load PRGs for this mixer output
                filenames = Directory.GetFiles(entry, "*.prg");
                foreach (var filename in filenames)
                {
                    var row2 = (UserControls_Config_ConfigRowCustomPrgControl)LoadControl("~/UserControls/Config/ConfigRowCustomPrgControl.ascx");
                    row2.Filename = filename;
                    // Drops the first four characters of the file's base name, then three more if
                    // what is left begins with prg_ in any case. A base name shorter than four
                    // characters makes Substring throw.
                    var title2 = Path.GetFileNameWithoutExtension(filename).Substring(4);
                    if (title2.ToLower().StartsWith("prg_"))
                    {
                        title2 = title2.Substring(3);
                    }
                    row2.Title = row.Subtitle + ": " + title2;
                    row2.Subtitle = "Änderungen werden automatisch gespeichert.";

                    PlaceHolderOutputPrgs.Controls.Add(row2);
                }
                // The count covers PRGs from all earlier outputs too. So the label is added only
                // while no PRG has been found yet, and at most once, because the label itself
                // raises the count.
                if (PlaceHolderOutputPrgs.Controls.Count == 0)
                {
                    var label = new System.Web.UI.WebControls.Label();
                    label.Text = "Keine angepassten PRGs für diese Programmzeile gefunden.";
                    PlaceHolderOutputPrgs.Controls.Add(label);
                }
            }
        }
    }

    /// <summary>
    /// Adds one text-box sub row per subfolder of subpath, keyed by the folder name. If nothing is
    /// found, the whole row is removed, so empty sections never show.
    /// </summary>
    private void LoadHouseBaseEntriesToPlaceholder(string subpath, UserControls_Config_ConfigRowControl row, System.Web.UI.Control toBeFilledPlaceHolder)
    {
        string path = System.IO.Path.Combine(Hba.HauseBasePath, subpath);
        if (Directory.Exists(path))
        {
            string[] entries = Directory.GetDirectories(path);
            foreach (var entry in entries)
            {
                var hbaEntry = new HouseBaseAccess(entry);
                var control = (UserControls_Config_ConfigSubRowTextBoxControl)LoadControl("~/UserControls/Config/ConfigSubRowTextBoxControl.ascx");
                control.Key = hbaEntry.EntryName;
                control.Value = hbaEntry.ReadText(HouseBaseKeys.ADJUSTMENT_COMPLETE_PROPERTIES_NAME, string.Empty);
                toBeFilledPlaceHolder.Controls.Add(control);
            }
        }
        if (toBeFilledPlaceHolder.Controls.Count == 0)
        {
            row.Parent.Controls.Remove(row);
        }
        else
        {
            // The cast assumes the placeholder holds only sub-row text boxes. That holds because
            // this method is its only filler.
            var lastControlInList = (UserControls_Config_ConfigSubRowTextBoxControl) toBeFilledPlaceHolder.Controls[toBeFilledPlaceHolder.Controls.Count - 1];
            lastControlInList.Control.IsLastSubRow = true;
        }
    }

    public InterfacesAndClasses.HouseBaseAccess Hba
    {
        get { return _hba; }
    }

    /// <summary>
    ///     Event handler for page wide save button click
    /// </summary>
    /// <param name="sender"></param>
    /// <param name="e"></param>
    void _MasterConfig_SaveClicked(object sender, EventArgs e)
    {
        // The shared tabs save first, then the dynamic rows. Each dynamic row writes to the folder
        // named by its key or subtitle.
        ConfigTabCommon.Save();
        ConfigTabInterface.Save();
        this.ConfigRowCustomParameters.Save();

        SaveInputs();
        SaveInputsMixable();
        SaveOutputs();
    }

    private void SaveInputs()
    {
        SaveInputSelectors(SUBPATH_INPUTS_SELECTABLE, PlaceHolderInputsSelectable);
    }

    private void SaveInputsMixable()
    {
        SaveInputSelectors(SUBPATH_INPUTS_MIXABLE, PlaceHolderInputsMixable);
    }

    private void SaveInputSelectors(string subPathForRows, System.Web.UI.Control controlsWithValues)
    {
        // The typed foreach casts every child, so any other kind of control in the placeholder
        // would throw InvalidCastException.
        foreach (UserControls_Config_ConfigSubRowTextBoxControl control in controlsWithValues.Controls)
        {
            string outputRowPath = System.IO.Path.Combine(Hba.HauseBasePath, subPathForRows, control.Key);
            // A folder may have been removed since the page was built. It is created again so the
            // value is still written.
            if (!Directory.Exists(outputRowPath))
            {
                Directory.CreateDirectory(outputRowPath);
            }
            var hba = new HouseBaseAccess(outputRowPath);
            hba.WriteText(InterfacesAndClasses.HouseBaseKeys.ADJUSTMENT_COMPLETE_PROPERTIES_NAME, control.Value);
        }
    }

    private void SaveOutputs()
    {
        string path = System.IO.Path.Combine(Hba.HauseBasePath, SUBPATH_OUTPUTS);
        if (Directory.Exists(path))
        {
            foreach (System.Web.UI.Control child in PlaceHolderOutputs.Controls)
            {
                if (child is UserControls_Config_ConfigRowControl)
                {
                    UserControls_Config_ConfigRowControl row = (UserControls_Config_ConfigRowControl)child;
                    // Recovers the directory name from the subtitle set in CreateOutputs. For
                    // example, Verzeichnis: Out1 gives Out1.
                    var path2 = row.Subtitle.Substring("Verzeichnis: ".Length);
                    var hba = new HouseBaseAccess(System.IO.Path.Combine(path, path2));
                    foreach (UserControls_Config_ConfigSubRowTextBoxControl control in row.FindControl("PlaceHolderSubRows").Controls)
                    {
                        hba.WriteText(control.Key.ToLower() == "hostname" ? HouseBaseKeys.DEVICE_ADDRESS_HOST_NAME : control.Key, control.Value);
                    }
                }
            }
        }

        // Save PRGs
        foreach (var child in PlaceHolderOutputPrgs.Controls)
        {
            // The type check skips the "no PRGs" label. PRGs are saved even when the Outputs
            // folder is missing, but then CreateOutputs will have added none.
            if (child is UserControls_Config_ConfigRowCustomPrgControl)
            {
                ((UserControls_Config_ConfigRowCustomPrgControl)child).Save();
            }
        }
    }
}
