/*
 * Builds and saves the configuration page for one media mixer, which is a folder under
 * Actors/MediaMixers in the house base. Page_Init resolves that folder from the entryname query
 * value and passes its HouseBaseAccess to the common, interface and custom-parameter controls. It
 * then creates rows for the selectable inputs, mixable inputs and outputs from the subfolders it
 * finds. These rows are rebuilt in Init on every request, so they exist again when posted values
 * are loaded. SaveData runs on the master page's save event, walks the same controls back and
 * writes each value into the matching subfolder. Output rows carry their folder name in the
 * subtitle, and the save path strips it again to find the folder.
 */
using System;
using System.IO;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using InterfacesAndClasses;

public partial class Panels_Computer_Media_Config_ConfigMediaMixer : Visi2PageBase
{
    protected UserControls_Config_ConfigTabCommon ConfigTabCommon;
    protected UserControls_Config_ConfigRowCustomParametersControl ConfigRowCustomParameters;
    protected UserControls_Config_ConfigTabControl ConfigTabMixer;

    protected PlaceHolder PlaceHolderInputsSelectable;
    protected UserControls_Config_ConfigRowControl ConfigRowInputsSelectable;
    protected PlaceHolder PlaceHolderInputsMixable;
    protected UserControls_Config_ConfigRowControl ConfigRowInputsMixable;

    protected PlaceHolder PlaceHolderOutputs;
    protected UserControls_Config_ConfigTabControl ConfigTabInputOutput;
    protected PlaceHolder PlaceHolderOutputPrgs;
    protected UserControls_Config_ConfigTabControl ConfigTabPrgs;
    protected UserControls_Config_ConfigTabInterface ConfigTabInterface;

    /// <summary>
    /// Shared by InitOutputs, which puts it in front of each output folder name in the row
    /// subtitle, and SaveOutputs, which cuts exactly this many characters off again.
    /// </summary>
    private readonly string PREFIX_TEXT_OUTPUTS = Resources.Resource.PREFIX_OUTPUT;

    /// <summary>
    /// Assigned once in Page_Init and read everywhere else through Hba, so it must be set before
    /// any Init or Save method runs.
    /// </summary>
    private HouseBaseAccess _hba;

    protected void Page_Init(object sender, EventArgs e)
    {
        // GetMixerPath stops the request with a 400 before anything is read when the decoded name
        // does not point to a direct child of the mixers folder.
        _hba = new HouseBaseAccess(GetMixerPath(Visi2Helper.UrlDecode(Request.QueryString["entryname"])));
        // The handler is attached during Init, so it fires later in the same postback, after the
        // dynamically built rows have received their posted values.
        Master.SaveClicked += SaveData;
        ConfigTabCommon.Hba = _hba;
        ConfigTabMixer.Title = Resources.Resource.CONFIG_SETTINGS_FOR + " " + HouseBaseHelper.GetDescriptionOrEntryName(_hba);
        ConfigRowCustomParameters.HouseBaseAccess = _hba;
        ConfigTabInputOutput.Title = Resources.Resource.CONFIG_SETTINGS_FOR + " " + HouseBaseHelper.GetDescriptionOrEntryName(_hba);
        ConfigTabPrgs.Title = Resources.Resource.CONFIG_SETTINGS_FOR + " " + HouseBaseHelper.GetDescriptionOrEntryName(_hba);
        ConfigTabInterface.Hba = _hba;
        InitInputsSelectable();
        InitInputsMixable();
        InitOutputs();
    }

    protected void Page_Load(object sender, EventArgs e)
    {
    }

    /// <summary>
    /// Accepts only names that resolve to a direct child of Actors/MediaMixers. For example,
    /// "Mixer1" resolves to a folder whose parent is MediaMixers and is returned. "..\Other" has
    /// Actors as its parent and "Sub\Mixer1" has MediaMixers\Sub as its parent, so both throw.
    /// </summary>
    private static string GetMixerPath(string entryName)
    {
        string mixersPath = Path.Combine(Visi2Helper.HouseBasePath, "Actors", "MediaMixers");
        string mixerPath = Path.Combine(mixersPath, entryName);
        // Trailing separators are trimmed so that both sides compare in the same form.
        string fullMixersPath = Path.GetFullPath(mixersPath).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar);
        // Without the trim, GetDirectoryName on a path ending in a separator would return the
        // folder itself instead of its parent.
        string parentPath = Path.GetDirectoryName(Path.GetFullPath(mixerPath).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar));
        if (parentPath == null || !string.Equals(parentPath, fullMixersPath, StringComparison.OrdinalIgnoreCase))
        {
            throw new HttpException(400, "Invalid entry name.");
        }

        return mixerPath;
    }

    private void InitInputsSelectable()
    {
        InitInputs("InputsSelectable", ConfigRowInputsSelectable, PlaceHolderInputsSelectable);
    }

    private void InitInputsMixable()
    {
        InitInputs("InputsMixable", ConfigRowInputsMixable, PlaceHolderInputsMixable);
    }

    private void InitOutputs()
    {
        // Each subfolder of Outputs becomes one row in PlaceHolderOutputs, with text-box sub-rows,
        // plus zero or more program rows in PlaceHolderOutputPrgs.
        string subPath = Path.Combine(Hba.HauseBasePath, "Outputs");
        if (Directory.Exists(subPath))
        {
            foreach (string directory in Directory.GetDirectories(subPath))
            {
                HouseBaseAccess tmpHba = new HouseBaseAccess(directory);
                UserControls_Config_ConfigRowControl configRow = (UserControls_Config_ConfigRowControl) LoadControl("~/UserControls/Config/ConfigRowControl.ascx");
                configRow.HasConfigSubRows = true;
                string configRowTitle = tmpHba.ReadText("Description", tmpHba.EntryName);
                if (string.IsNullOrEmpty(configRowTitle))
                {
                    configRowTitle = tmpHba.EntryName;
                }

                configRow.Title = configRowTitle;
                // SaveOutputs recovers the folder name from this subtitle, so the prefix and entry
                // name must stay the only content here.
                configRow.Subtitle = PREFIX_TEXT_OUTPUTS + tmpHba.EntryName;
                PlaceHolderOutputs.Controls.Add(configRow);
                // A .txt file only gets a text box when its property description has both a
                // ConfigPageEntry and a Description. The key is the file name without extension,
                // so it matches the ReadText and WriteText keys.
                string[] files = Directory.GetFiles(directory, "*.txt");
                foreach (string filename in files)
                {
                    HouseBaseAccess.HBPropDescription pd = tmpHba.ReadDescription(Path.GetFileName(filename));
                    if (pd != null && !string.IsNullOrEmpty(pd.ConfigPageEntry) && !string.IsNullOrEmpty(pd.Description))
                    {
                        UserControls_Config_ConfigSubRowTextBoxControl configSubRowTextBoxControl = (UserControls_Config_ConfigSubRowTextBoxControl) LoadControl("~/UserControls/Config/ConfigSubRowTextBoxControl.ascx");
                        configSubRowTextBoxControl.Key = Path.GetFileNameWithoutExtension(filename);
                        configSubRowTextBoxControl.Control.Subtitle = pd.Description;
                        configSubRowTextBoxControl.Value = tmpHba.ReadText(configSubRowTextBoxControl.Key, string.Empty);
                        configRow.FindControl("placeHolderContent").Controls.Add(configSubRowTextBoxControl);
                    }
                }

                // The description sub-row is always added last in the row and marked as the last
                // sub-row. Its key "Beschreibung" is mapped back to the Description file by
                // SaveOutputs.
                UserControls_Config_ConfigSubRowTextBoxControl configSubRowTextBoxControlDescription = (UserControls_Config_ConfigSubRowTextBoxControl) LoadControl("~/UserControls/Config/ConfigSubRowTextBoxControl.ascx");
                configSubRowTextBoxControlDescription.Control.IsLastSubRow = true;
                configSubRowTextBoxControlDescription.Key = "Beschreibung";
                configSubRowTextBoxControlDescription.Control.Subtitle = tmpHba.ReadDescription("Description.txt").Description;
                configSubRowTextBoxControlDescription.Value = tmpHba.ReadText("Description", string.Empty);
                configRow.FindControl("placeHolderContent").Controls.Add(configSubRowTextBoxControlDescription);
                
                // Program files are named Prg_<title>.txt, and each one becomes a separate custom
                // program row.
                files = Directory.GetFiles(directory,"Prg_*.txt");
                foreach (string filename in files)
                {
                    UserControls_Config_ConfigRowCustomPrgControl configRowPrgControl = (UserControls_Config_ConfigRowCustomPrgControl) LoadControl("~/UserControls/Config/ConfigRowCustomPrgControl.ascx");
                    configRowPrgControl.Filename = filename;
                    // This drops the four characters of "Prg_", and a leading "par" in any case is
                    // dropped as well. For example, "Prg_ParVolume.txt" gives "ParVolume" and then
                    // "Volume", which is shown as the subtitle followed by ": Volume".
                    string title = Path.GetFileNameWithoutExtension(filename).Substring(4);
                    if (title.ToLower().StartsWith("par"))
                    {
                        title = title.Substring(3);
                    }

                    configRowPrgControl.Title = configRow.Subtitle + ": "+title;
                    configRowPrgControl.Subtitle = Resources.Resource.CONFIG_MEDIA_MIXER_PROGRAM_DESC;
                    PlaceHolderOutputPrgs.Controls.Add(configRowPrgControl);   
                }

                // The check runs after each output folder, so once the label is added it makes
                // Count nonzero and is not added again. With no output folders at all, no label is
                // shown.
                if (PlaceHolderOutputPrgs.Controls.Count == 0)
                {
                    Label label = new Label();
                    label.Text = "<br/>" + Resources.Resource.CONFIG_PROGRAM_NO_PROGRAM + "<br/><br/>";
                    PlaceHolderOutputPrgs.Controls.Add(label);
                }
            }
        }
    }

    /// <summary>
    /// Each subfolder of subPath gets one text box, keyed by the folder name and holding that
    /// folder's Description text, in the given placeholder.
    /// </summary>
    private void InitInputs(string subPath, UserControls_Config_ConfigRowControl configRow, Control placeHolder)
    {
        string path = Path.Combine(Hba.HauseBasePath, subPath);
        if (Directory.Exists(path))
        {
            foreach (string directory in Directory.GetDirectories(path))
            {
                HouseBaseAccess tmpHba = new HouseBaseAccess(directory);
                UserControls_Config_ConfigSubRowTextBoxControl configSubRowTextBoxControl = (UserControls_Config_ConfigSubRowTextBoxControl) LoadControl("~/UserControls/Config/ConfigSubRowTextBoxControl.ascx");
                configSubRowTextBoxControl.Key = tmpHba.EntryName;
                configSubRowTextBoxControl.Value = tmpHba.ReadText("Description", string.Empty);
                placeHolder.Controls.Add(configSubRowTextBoxControl);
            }
        }

        // With no subfolders, the whole row is taken out of the page instead of showing an empty
        // group.
        if (placeHolder.Controls.Count == 0)
        {
            configRow.Parent.Controls.Remove(configRow);
        }
        else
        {
            // Only the final sub-row is flagged, which marks where the group ends.
            UserControls_Config_ConfigSubRowTextBoxControl configSubRowTextBoxControl = (UserControls_Config_ConfigSubRowTextBoxControl) placeHolder.Controls[placeHolder.Controls.Count - 1];
            configSubRowTextBoxControl.Control.IsLastSubRow = true;
        }
    }

    public HouseBaseAccess Hba
    {
        get { return _hba; }
    }
    
    /// <summary>
    /// The order follows the page sections. Each section writes to its own entries, and the input
    /// and output steps rebuild their paths from Hba.
    /// </summary>
    private void SaveData(object sender, EventArgs e)
    {
        ConfigTabCommon.Save();
        ConfigTabInterface.Save();
        ConfigRowCustomParameters.Save();
        SaveInputsSelectable();
        SaveInputsMixable();
        SaveOutputs();
    }
    

    private void SaveInputsSelectable()
    {
        SaveInputs("InputsSelectable", PlaceHolderInputsSelectable);
    }

    private void SaveInputsMixable()
    {
        SaveInputs("InputsMixable", PlaceHolderInputsMixable);
    }


    /// <summary>
    /// Every child is cast to the text-box sub-row type, which holds because InitInputs adds only
    /// that type to these placeholders.
    /// </summary>
    private void SaveInputs(string subPath, Control placeHolder)
    {
        foreach (UserControls_Config_ConfigSubRowTextBoxControl configRowTextBox in placeHolder.Controls)
        {
            string hbPath = Path.Combine(Hba.HauseBasePath, subPath, configRowTextBox.Key);
            // The folder is created again if it was removed between showing and saving the page,
            // so that the Description can still be written.
            if (!Directory.Exists(hbPath))
            {
                HouseBaseData.IOAccess.DirectoryCreate(hbPath);
            }

            HouseBaseAccess tmpHba = new HouseBaseAccess(hbPath);
            tmpHba.WriteText("Description", configRowTextBox.Value);
        }
    }

    /// <summary>
    /// Text boxes of each output row are written back into the output folder named by the row
    /// subtitle. Program rows then save themselves.
    /// </summary>
    private void SaveOutputs()
    {
        string subPath = Path.Combine(Hba.HauseBasePath, "Outputs");
        if (Directory.Exists(subPath))
        {
            foreach (Control ctrl in PlaceHolderOutputs.Controls)
            {
                if (ctrl is UserControls_Config_ConfigRowControl)
                {
                    UserControls_Config_ConfigRowControl configRow = (UserControls_Config_ConfigRowControl) ctrl;
                    string outputSubPath = configRow.Subtitle.Substring(PREFIX_TEXT_OUTPUTS.Length);
                    HouseBaseAccess pHba = new HouseBaseAccess(Path.Combine(subPath, outputSubPath));
                    foreach (UserControls_Config_ConfigSubRowTextBoxControl textbox in configRow.FindControl("placeHolderContent").Controls)
                    {
                        // The key is compared in lower case, so "Beschreibung" goes to the
                        // Description entry and every other key goes to the file it was read from.
                        pHba.WriteText(textbox.Key.ToLower() == "beschreibung" ? "Description" : textbox.Key, textbox.Value);
                    }
                }
            }
        }
        foreach (Control ctrl in PlaceHolderOutputPrgs.Controls)
        {
            if (ctrl is UserControls_Config_ConfigRowCustomPrgControl)
            {
                ((UserControls_Config_ConfigRowCustomPrgControl) ctrl).Save();
            }
        }
    }
}
