/*
 * Edits one external media source entry, located by the URL-decoded "Path" query value, which must
 * resolve inside the house base directory. Page_Init creates the shared entry access, hooks the
 * master page's save event, and rebuilds the tube list and six mixer slots on every request. Each
 * slot has a mixer list box, an output list box, an optional input list box and an optional hidden
 * field, all found by swapping parts of the mixer box's ID. Slots are loaded from MixerSwitch.txt,
 * one "mixer/output/input" line per slot, and Save writes them back in the same order with the
 * description, tube and programs.
 */
using System;
using System.IO;
using System.Text;
using System.Web;
using System.Web.UI.WebControls;
using HouseBaseData;
using HouseBaseData.Actors;
using InterfacesAndClasses;
using Resources;

public partial class Panels_Computer_Media_Config_ConfigExternalSource : Visi2PageBase
{
    /// <summary>
    /// Access to the edited entry, shared by every load and save method; it is assigned only when a
    /// Path query value is present and passes the containment check.
    /// </summary>
    private HouseBaseAccess _hba;

    protected void Page_Init(object sender, EventArgs e)
    {
        if (!string.IsNullOrEmpty(Request.QueryString["Path"]))
        {
            string entryPath = Visi2Helper.UrlDecode(Request.QueryString["Path"]);
            // A rejected path ends the request with status 400 before any control is filled.
            if (!IsInsideHouseBase(entryPath))
            {
                throw new HttpException(400, "Invalid path.");
            }
            _hba = new HouseBaseAccess(entryPath);
        }
        // Attached during Init, so the handler exists before postback events are raised.
        Master.SaveClicked += Save;
        // Lists are rebuilt on every request, including postbacks, before posted selections are
        // applied.
        InitTubeList();
        InitMixers();
    }

    protected void Page_Load(object sender, EventArgs e)
    {
        if (!IsPostBack)
        {
            // Text and program controls are filled only on first load, so values posted by the
            // user are not overwritten.
            InitData();
        }
    }

    private static bool IsInsideHouseBase(string path)
    {
        // An empty house base path falls back to the current directory.
        string basePath = string.IsNullOrEmpty(Visi2Helper.HouseBasePath) ? "." : Visi2Helper.HouseBasePath;
        // Trimming separators and then appending exactly one keeps a sibling such as "C:\hb2\x\"
        // from matching the base "C:\hb\".
        basePath = Path.GetFullPath(basePath).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) + Path.DirectorySeparatorChar;
        // The full path also gets a trailing separator, so the base itself counts as inside; a
        // path such as "..\other" resolves outside and fails, and an absolute path replaces the
        // base in Path.Combine and is checked as given.
        string fullPath = Path.GetFullPath(Path.Combine(basePath, path)).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) + Path.DirectorySeparatorChar;
        return fullPath.StartsWith(basePath, StringComparison.OrdinalIgnoreCase);
    }


    private void InitData()
    {
        ConfigTab.Tab = _hba.EntryName;
        ConfigTab.Title = Resource.CONFIG_SOURCE + " '" + _hba.EntryName + "'";

        LiteralNodeName.Text = _hba.EntryName;
        TextBoxDescription.Text = _hba.ReadText("Description", string.Empty);

        PrgSelect.Program = _hba.ReadText("Prg_Select", string.Empty);
        PrgUnSelect.Program = _hba.ReadText("Prg_UnSelect", string.Empty);
    }



    private void InitMixers()
    {
        FillListBoxMixer(ListBoxTubeSwitchMixer1);
        FillListBoxMixer(ListBoxTubeSwitchMixer2);
        FillListBoxMixer(ListBoxTubeSwitchMixer3);
        FillListBoxMixer(ListBoxTubeSwitchMixer4);
        FillListBoxMixer(ListBoxTubeSwitchMixer5);
        FillListBoxMixer(ListBoxTubeSwitchMixer6);

        // Line n of the file fills slot n; extra lines after the sixth are ignored and missing
        // lines leave the later slots on their blank item.
        if (File.Exists(Path.Combine(_hba.HauseBasePath, "MixerSwitch.txt")))
        {
            int index = 1;
            foreach (string line in File.ReadAllLines(Path.Combine(_hba.HauseBasePath, "MixerSwitch.txt"), Encoding.GetEncoding("ISO-8859-1")))
            {
                if (index > 6)
                {
                    return;
                }
                LoadMixer(line, GetListBoxMixerByIndex(index++));
            }
        }
    }

    private void LoadMixer(string mixerAsString, ListBox listBoxMixer)
    {
        // The raw line is stored in the slot's hidden field before MixerChanged runs, because
        // MixerChanged reads it back to restore the output and input.
        if (listBoxMixer.Parent.FindControl(listBoxMixer.ID.Replace("ListBox", "HiddenField")) != null)
        {
            var hidden = (HiddenField)listBoxMixer.Parent.FindControl(listBoxMixer.ID.Replace("ListBox", "HiddenField"));
            hidden.Value = mixerAsString;
        }
        if (!string.IsNullOrEmpty(mixerAsString))
        {
            string[] parts = mixerAsString.Split("/".ToCharArray());
            // Only the first segment, the mixer name, is selected here; MixerChanged is then
            // called directly to fill and select the dependent boxes.
            Visi2Helper.ListBoxSelectOrInsertValue(listBoxMixer, parts[0]);
            MixerChanged(listBoxMixer, null);
        }
    }

    private static void FillListBoxMixer(ListBox listBox)
    {
        listBox.Items.Clear();
        // The leading empty item means "no mixer". GetMixerString writes a blank line for slots left on it.
        listBox.Items.Add(string.Empty);
        string mixerPath = Path.Combine(Visi2Helper.HouseBasePath, "Actors", "MediaMixers");
        if (!Directory.Exists(mixerPath))
        {
            return;
        }
        foreach (string dir in Directory.GetDirectories(mixerPath))
        {
            var hba = new HouseBaseAccess(dir);
            // The default covers a missing description; the check below also covers one stored as
            // empty.
            string descr = hba.ReadText("Description", hba.EntryName);
            if (string.IsNullOrEmpty(descr))
            {
                descr = hba.EntryName;
            }
            var listItem = new ListItem(descr, hba.EntryName);
            listBox.Items.Add(listItem);
        }
    }

    /// <summary>
    /// IDs are derived from the mixer box's ID, e.g. ListBoxTubeSwitchMixer1 gives
    /// ListBoxTubeSwitchOutput1, ListBoxTubeSwitchInput1 and HiddenFieldTubeSwitchMixer1. Output
    /// and input lists are rebuilt from the selected mixer's Outputs and InputsSelectable
    /// subfolders, each starting with a blank item.
    /// </summary>
    protected void MixerChanged(object sender, EventArgs e)
    {
        var mixerListBox = (ListBox)sender;
        var outputListBox = (ListBox)mixerListBox.Parent.FindControl(mixerListBox.ID.Replace("Mixer", "Output"));
        ListBox inputListBox = null;
        if (mixerListBox.Parent.FindControl(mixerListBox.ID.Replace("Mixer", "Input")) != null)
        {
            inputListBox = (ListBox)mixerListBox.Parent.FindControl(mixerListBox.ID.Replace("Mixer", "Input"));
        }

        string selectedValue = string.Empty;
        if (mixerListBox.Parent.FindControl(mixerListBox.ID.Replace("ListBox", "HiddenField")) != null)
        {
            selectedValue = ((HiddenField)mixerListBox.Parent.FindControl(mixerListBox.ID.Replace("ListBox", "HiddenField"))).Value;
        }

        string outputPath = Path.Combine(Visi2Helper.HouseBasePath, "Actors", "MediaMixers", mixerListBox.SelectedValue, "Outputs");
        outputListBox.Items.Clear();
        outputListBox.Items.Add(string.Empty);

        // With no mixer selected, the output list keeps only its blank item.
        if (!string.IsNullOrEmpty(mixerListBox.SelectedValue) && Directory.Exists(outputPath))
        {
            foreach (string dir in Directory.GetDirectories(outputPath))
            {
                var outHba = new HouseBaseAccess(dir);
                string descr = outHba.ReadText("Description", outHba.EntryName);
                if (string.IsNullOrEmpty(descr))
                {
                    descr = outHba.EntryName;
                }
                var listItem = new ListItem(descr, outHba.EntryName);
                outputListBox.Items.Add(listItem);
            }
        }
        if (inputListBox != null)
        {
            inputListBox.Items.Clear();
            inputListBox.Items.Add(string.Empty);

        }

        string inputPath = Path.Combine(Visi2Helper.HouseBasePath, "Actors", "MediaMixers", mixerListBox.SelectedValue, "InputsSelectable");
        if (inputListBox != null && Directory.Exists(inputPath))
        {
            foreach (string dir in Directory.GetDirectories(inputPath))
            {
                var outHba = new HouseBaseAccess(dir);
                string descr = outHba.ReadText("Description", outHba.EntryName);
                if (string.IsNullOrEmpty(descr))
                {
                    descr = outHba.EntryName;
                }
                var listItem = new ListItem(descr, outHba.EntryName);
                inputListBox.Items.Add(listItem);
            }
        }
        if (!string.IsNullOrEmpty(selectedValue))
        {
            string[] parts = selectedValue.Split("/".ToCharArray());
            // The stored output and input are applied only on first load or when the stored mixer
            // is still the selected one. Example: stored "A/Out1/In2" and the user switches to
            // mixer B on postback, so both lists stay on their blank item.
            if (parts[0] == mixerListBox.SelectedValue || !IsPostBack)
            {
                // Missing segments select the blank item, e.g. "A/Out1" leaves the input blank.
                string outputStr = parts.Length >= 2 ? parts[1] : string.Empty;
                Visi2Helper.ListBoxSelectOrInsertValue(outputListBox, outputStr);
                string inputStr = parts.Length >= 3 ? parts[2] : string.Empty;
                if (inputListBox != null)
                {
                    Visi2Helper.ListBoxSelectOrInsertValue(inputListBox, inputStr);
                }
            }
        }
    }

    /// <summary>
    /// Maps slot numbers 1 to 6 to their mixer list boxes and returns null for any other number;
    /// InitMixers stops before asking for a seventh.
    /// </summary>
    private ListBox GetListBoxMixerByIndex(int index)
    {
        switch (index)
        {
            case 1:
                return ListBoxTubeSwitchMixer1;
            case 2:
                return ListBoxTubeSwitchMixer2;
            case 3:
                return ListBoxTubeSwitchMixer3;
            case 4:
                return ListBoxTubeSwitchMixer4;
            case 5:
                return ListBoxTubeSwitchMixer5;
            case 6:
                return ListBoxTubeSwitchMixer6;
            default:
                return null;
        }
    }

    private void InitTubeList()
    {
        // The "none" item has an empty value; a stored tube that is not in the list is reset to
        // empty so "none" is selected.
        ListBoxConnectedToTube.Items.Add(new ListItem(Resource.CHOICE_NONE, string.Empty));
        foreach (HBMediaTube tube in HBMediaTube.FindAllHauptzonen(null))
        {
            ListBoxConnectedToTube.Items.Add(new ListItem(tube.LocalizedDescription, tube.EntryName));
        }

        string value = _hba.ReadText("ConnectedToTube", string.Empty);
        if (ListBoxConnectedToTube.Items.FindByValue(value) == null)
        {
            value = string.Empty;
        }
        Visi2Helper.ListBoxSelectOrInsertValue(ListBoxConnectedToTube, value);
    }

    private void Save(object sender, EventArgs e)
    {
        _hba.WriteText("Description", TextBoxDescription.Text);
        SaveMixer();
        _hba.WriteText("ConnectedToTube", ListBoxConnectedToTube.SelectedValue);

        _hba.WriteOrDeleteText("Prg_Select", PrgSelect.Program);
        _hba.WriteOrDeleteText("Prg_UnSelect", PrgUnSelect.Program);
    }

    private void SaveMixer()
    {
        // Each slot adds one line, and an empty slot adds a blank line, so positions survive
        // reloading. Example: only slot 2 set gives "\r\nA/Out1\r\n\r\n\r\n\r\n\r\n".
        string content = String.Empty;
        content += GetMixerString(ListBoxTubeSwitchMixer1, true);
        content += GetMixerString(ListBoxTubeSwitchMixer2, true);
        content += GetMixerString(ListBoxTubeSwitchMixer3, true);
        content += GetMixerString(ListBoxTubeSwitchMixer4, true);
        content += GetMixerString(ListBoxTubeSwitchMixer5, true);
        content += GetMixerString(ListBoxTubeSwitchMixer6, true);
        // If all six slots are empty, only blank lines remain, so an empty string is written.
        _hba.WriteOrDeleteText("MixerSwitch", content.Trim().Length == 0 ? string.Empty : content);
    }

    /// <summary>
    /// Builds "mixer/output" and appends "/input" only when the slot has an input box with a value;
    /// the output part is written even when blank, e.g. "A/", which LoadMixer reads back as a blank
    /// output.
    /// </summary>
    private static string GetMixerString(ListBox listBoxMixer, bool addCrLfAndEnd = false)
    {
        var outputListBox = (ListBox)listBoxMixer.Parent.FindControl(listBoxMixer.ID.Replace("Mixer", "Output"));
        ListBox inputListBox = null;
        if (listBoxMixer.Parent.FindControl(listBoxMixer.ID.Replace("Mixer", "Input")) != null)
        {
            inputListBox = (ListBox)listBoxMixer.Parent.FindControl(listBoxMixer.ID.Replace("Mixer", "Input"));
        }
        if (!string.IsNullOrEmpty(listBoxMixer.SelectedValue))
        {
            string value = listBoxMixer.SelectedValue + "/" + outputListBox.SelectedValue;
            if (inputListBox != null && !string.IsNullOrEmpty(inputListBox.SelectedValue))
            {
                value += "/" + inputListBox.SelectedValue;
            }
            if (addCrLfAndEnd)
            {
                value += "\r\n";
            }
            return value;
        }
        return addCrLfAndEnd ? "\r\n" : string.Empty;
    }
}
