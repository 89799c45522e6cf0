/*
 * Edits one external-source node named by the Node query parameter. Page_Init builds the node
 * accessor, checks that the decoded path lies under the house base, hooks the master page's Save
 * event and fills the tube and mixer lists on every request. Page_Load fills the description and
 * bound programs only on first display. Six mixer slots each pair a mixer list with a sibling
 * input list and optional output and hidden-field controls, found by swapping the ID prefix, and
 * MixerChanged reloads the inputs and outputs for the chosen mixer. Save writes the fields back
 * and rebuilds MIXER_CONFIG.cfg with one mixer;input[;output] line per filled slot.
 */
using System;
using System.IO;
using System.Text;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using InterfacesAndClasses;

public partial class Panels_Computer_Media_Config_ConfigExternalSource : Visi2PageBase
{
    /// <summary>
    /// Accessor for the node being edited; it is set in Page_Init and then read by every fill, load
    /// and save step.
    /// </summary>
    private HouseBaseAccess hbaThis;
    protected void Page_Init(object sender, EventArgs e)
    {
        // Handle the query string node parameter


        if (!(string.IsNullOrEmpty(Request.QueryString["Node"])))
        {
            hbaThis = new HouseBaseAccess(
                Visi2Helper.UrlDecode(
                  Request.QueryString["Node"]));
            // Rejects a Node value that resolves outside the house base, for example one with ..\
            // segments, before anything under it is read or written.
            if (!IsInsideHouseBase(hbaThis.HauseBasePath))
                throw new HttpException(400, "Invalid node");
        }
        // The lists are filled during Init on each request, so their items are present again
        // before posted selections are applied.
        Master.SaveClicked += Save;
        FillTubes();
        FillMixers();
    }
    /// <summary>
    /// Both paths are made absolute with exactly one trailing separator before the case-insensitive
    /// prefix test, so C:\Base\Node matches C:\Base\ while a sibling C:\BaseX\ does not; an empty
    /// base or path counts as the current directory.
    /// </summary>
    private static bool IsInsideHouseBase(string path)
    {
        char[] separators = { Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar };
        string basePath = Path.GetFullPath(string.IsNullOrEmpty(Visi2Helper.HouseBasePath) ? "." : Visi2Helper.HouseBasePath).TrimEnd(separators) + Path.DirectorySeparatorChar;
        string fullPath = Path.GetFullPath(string.IsNullOrEmpty(path) ? "." : path).TrimEnd(separators) + Path.DirectorySeparatorChar;
        return fullPath.StartsWith(basePath, StringComparison.OrdinalIgnoreCase);
    }
    protected void Page_Load(object sender, EventArgs e)
    {
        // Loaded only on first display, so that values edited before a postback are not
        // overwritten before Save reads them.
        if (!IsPostBack)
        {
            ConfigTab.Tab = hbaThis.EntryName;
            ConfigTab.Title = "External Source " + hbaThis.EntryName + " configuration";

            LiteralNodeName.Text = hbaThis.EntryName;
            TextBoxDescription.Text = hbaThis.ReadText("DESCRIPTION", string.Empty);
            PrgSelect.Program = hbaThis.ReadText("PROGRAMBOUND_SELECT", string.Empty);
            PrgUnSelect.Program = hbaThis.ReadText("PROGRAMBOUND_UNSELECT", string.Empty);
        }
    }
    private void FillMixers()
    {
        InitListBox(ListBoxTubeSwitchMixer1);
        InitListBox(ListBoxTubeSwitchMixer2);
        InitListBox(ListBoxTubeSwitchMixer3);
        InitListBox(ListBoxTubeSwitchMixer4);
        InitListBox(ListBoxTubeSwitchMixer5);
        InitListBox(ListBoxTubeSwitchMixer6);

        // Lines of the node's MIXER_CONFIG.cfg fill slots 1 to 6 in file order; lines after the
        // sixth are ignored, and if the file is missing every slot keeps just its empty entry.
        if (File.Exists(Path.Combine(hbaThis.HauseBasePath, "MIXER_CONFIG.cfg")))
        {
            int mixerIndex = 1;
            foreach (string line in File.ReadAllLines(Path.Combine(hbaThis.HauseBasePath, "MIXER_CONFIG.cfg"), Encoding.GetEncoding("iso-8859-1")))
            {
                if (mixerIndex > 6)
                    return;
                SetupMixerTubeSwitch(line, GetMixer(mixerIndex++));
            }
        }
    }
    /// <summary>
    /// Stores the raw line in the slot's hidden field, when that field exists, so MixerChanged can
    /// restore the input and output from it. It then passes the first ;-separated field to
    /// ListBoxSelectOrInsertValue and calls MixerChanged directly to fill the sibling lists.
    /// </summary>
    private void SetupMixerTubeSwitch(string line, ListBox usedMixerList)
    {
        if (usedMixerList.Parent.FindControl(usedMixerList.ID.Replace("ListBoxTubeSwitchMixer", "HiddenFieldTubeSwitchMixer")) != null)
        {
            HiddenField hfTubeSwitch = (HiddenField)usedMixerList.Parent.FindControl(usedMixerList.ID.Replace("ListBoxTubeSwitchMixer", "HiddenFieldTubeSwitchMixer"));
            hfTubeSwitch.Value = line;
        }
        // An empty line leaves the slot without a mixer and its input list untouched.
        if (!string.IsNullOrEmpty(line))
        {
            string[] line2 = line.Split(';');

            Visi2Helper.ListBoxSelectOrInsertValue(usedMixerList, line2[0]);
            MixerChanged(usedMixerList, null);
        }
    }
    /// <summary>
    /// Resets the list to one empty item, meaning no mixer, followed by one item per subfolder of
    /// MEDIA\MIXER, shown by its READABLENAME and valued by its folder name.
    /// </summary>
    private static void InitListBox(ListBox usedMixerList)
    {
        usedMixerList.Items.Clear();
        usedMixerList.Items.Add(string.Empty);

        string pathMediaPath = Path.Combine(Visi2Helper.HouseBasePath, "MEDIA", "MIXER");
        if (!Directory.Exists(pathMediaPath))
            return;
        foreach (string mixerPathName in Directory.GetDirectories(pathMediaPath))
        {
            HouseBaseAccess hbaMixer = new HouseBaseAccess(mixerPathName);

            // Readable name
            string readableName = hbaMixer.ReadText("READABLENAME", hbaMixer.EntryName);
            // A READABLENAME that is present but empty falls back to the folder name.
            if (string.IsNullOrEmpty(readableName))
                readableName = hbaMixer.EntryName;

            ListItem mixerItem = new ListItem(readableName, hbaMixer.EntryName);
            // Combo mit Einträgen füllen
            usedMixerList.Items.Add(mixerItem);
        }
    }

    /// <summary>
    /// Runs for a mixer-list event and also directly from SetupMixerTubeSwitch; the sender's ID
    /// locates the sibling input list, the optional output list and the optional hidden field
    /// holding the saved line.
    /// </summary>
    protected void MixerChanged(object sender, EventArgs e)
    {
        ListBox lbSender = (ListBox)sender;
        ListBox lbInput = (ListBox)lbSender.Parent.FindControl(lbSender.ID.Replace("ListBoxTubeSwitchMixer", "ListBoxTubeSwitchInput"));
        ListBox lbOutput = null;
        if (lbSender.Parent.FindControl(lbSender.ID.Replace("ListBoxTubeSwitchMixer", "ListBoxTubeSwitchOutput")) != null)
        {
            lbOutput = (ListBox)lbSender.Parent.FindControl(lbSender.ID.Replace("ListBoxTubeSwitchMixer", "ListBoxTubeSwitchOutput"));
        }
        string hfVal=string.Empty;
        if (lbSender.Parent.FindControl(lbSender.ID.Replace("ListBoxTubeSwitchMixer", "HiddenFieldTubeSwitchMixer")) != null)
        {
            hfVal = ((HiddenField)lbSender.Parent.FindControl(lbSender.ID.Replace("ListBoxTubeSwitchMixer", "HiddenFieldTubeSwitchMixer"))).Value;
        }
        string mixerPathNew = Path.Combine(Visi2Helper.HouseBasePath, "MEDIA", "MIXER", lbSender.SelectedValue, "TUBE_SWITCH","INPUT");
        lbInput.Items.Clear();
        lbInput.Items.Add(string.Empty);
        // With no mixer selected, the input list keeps only its empty entry.
        if (!string.IsNullOrEmpty(lbSender.SelectedValue) && Directory.Exists(mixerPathNew))
        {
            foreach (string mixerPathName in Directory.GetDirectories(mixerPathNew))
            {
                HouseBaseAccess hbaMixer = new HouseBaseAccess(mixerPathName);

                // Readable name
                string readableName = hbaMixer.ReadText("READABLENAME", hbaMixer.EntryName);
                if (string.IsNullOrEmpty(readableName))
                    readableName = hbaMixer.EntryName;

                lbInput.Items.Add(new ListItem(readableName, hbaMixer.EntryName));
            }
        }
        if (lbOutput != null)
        {
            lbOutput.Items.Clear();
            lbOutput.Items.Add(string.Empty);
        }
        string mixerPathOutputNew = Path.Combine(Visi2Helper.HouseBasePath, "MEDIA", "MIXER", lbSender.SelectedValue, "TUBE_SWITCH", "OUTPUT");

        if (lbOutput != null && Directory.Exists(mixerPathOutputNew))
        {
            foreach (string mixerPathName in Directory.GetDirectories(mixerPathOutputNew))
            {
                HouseBaseAccess hbaMixer = new HouseBaseAccess(mixerPathName);

                // Readable name
                string readableName = hbaMixer.ReadText("READABLENAME", hbaMixer.EntryName);
                if (string.IsNullOrEmpty(readableName))
                    readableName = hbaMixer.EntryName;

                lbOutput.Items.Add(new ListItem(readableName, hbaMixer.EntryName));
            }
        }
        // The saved input and output are reapplied only on first display or when the saved mixer
        // equals the current selection. For example, with a saved line MixA;In2;Out1, switching to
        // MixB on a postback leaves the new lists unselected.
        if (!string.IsNullOrEmpty(hfVal))
        {
            string [] line2 = hfVal.Split(';');
            if(line2[0]==lbSender.SelectedValue || !IsPostBack)
            {
                // read tube
                string tubeInput = line2.Length >= 2 ? line2[1] : string.Empty;
                Visi2Helper.ListBoxSelectOrInsertValue(lbInput, tubeInput);
                // read optional output tube
                string tubeOutput = line2.Length >= 3 ? line2[2] : string.Empty;
                if (lbOutput != null)
                {
                    Visi2Helper.ListBoxSelectOrInsertValue(lbOutput, tubeOutput);
                }
            }
        }
    }
    /// <summary>
    /// Maps slot numbers 1 to 6 to their mixer lists and returns null for any other number;
    /// FillMixers stops before asking for slot 7.
    /// </summary>
    private ListBox GetMixer(int index)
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
    /// <summary>
    /// Starts with a "-" item whose value is empty, meaning no tube, then adds the sorted tubes. A
    /// stored CONNECTED_TO_TUBE value that is not among them is shown as "-".
    /// </summary>
    private void FillTubes()
    {
        ListBoxConnectedToTube.Items.Add(new ListItem("-", string.Empty));
        foreach (HouseBaseAccess hbaTube in Visi2Helper.GetSortedMediaTubesHauptzonen())
        {
            // Readable name
            string readableName = hbaTube.ReadText("READABLENAME", hbaTube.EntryName);
            if (string.IsNullOrEmpty(readableName.Trim()))
                readableName = hbaTube.EntryName;
            // Combo mit Einträgen füllen
            ListBoxConnectedToTube.Items.Add(new ListItem(readableName, hbaTube.EntryName));
        }
        // Select chosen one
        string selTube = hbaThis.ReadText("CONNECTED_TO_TUBE", string.Empty);
        // Fall back to none if it is not found, then select it
        if (ListBoxConnectedToTube.Items.FindByValue(selTube) == null)
            selTube = string.Empty;
        Visi2Helper.ListBoxSelectOrInsertValue(ListBoxConnectedToTube, selTube);
    }
    /// <summary>
    /// Handler for the master page's SaveClicked. It writes the description, rebuilds the mixer
    /// configuration, writes the selected tube and passes both bound programs to WriteOrDeleteText.
    /// </summary>
    private void Save(object sender, EventArgs e)
    {
        // Description
        hbaThis.WriteText("DESCRIPTION", TextBoxDescription.Text);
        // Update MIXER_CONFIG.cfg
        UpdateMixerState();
        // Tubes input schreiben
        hbaThis.WriteText("CONNECTED_TO_TUBE", ListBoxConnectedToTube.SelectedValue);

        // Program if selected
        hbaThis.WriteOrDeleteText("PROGRAMBOUND_SELECT", PrgSelect.Program);
        hbaThis.WriteOrDeleteText("PROGRAMBOUND_UNSELECT", PrgUnSelect.Program);
    }
    /// <summary>
    /// Concatenates the lines for slots 1 to 6, each ending with a newline; unfilled slots add
    /// nothing. If only slots 1 and 3 are filled, the file holds two lines, and on reload slot 3's
    /// mixer appears in slot 2.
    /// </summary>
    private void UpdateMixerState()
    {
        string lineCfg = string.Empty;
        lineCfg = lineCfg + UpdateEachConfigLine(ListBoxTubeSwitchMixer1, true);
        lineCfg = lineCfg + UpdateEachConfigLine(ListBoxTubeSwitchMixer2, true);
        lineCfg = lineCfg + UpdateEachConfigLine(ListBoxTubeSwitchMixer3, true);
        lineCfg = lineCfg + UpdateEachConfigLine(ListBoxTubeSwitchMixer4, true);
        lineCfg = lineCfg + UpdateEachConfigLine(ListBoxTubeSwitchMixer5, true);
        lineCfg = lineCfg + UpdateEachConfigLine(ListBoxTubeSwitchMixer6, true);
        hbaThis.WriteOrDeleteText("MIXER_CONFIG.cfg", lineCfg);
    }
    /// <summary>
    /// Builds mixer;input and appends ;output only when an output list exists and has a value, for
    /// example MixA;In2;Out1. When no mixer is selected it returns an empty string, whatever the
    /// input list shows.
    /// </summary>
    private static string UpdateEachConfigLine(ListBox usedMixerList, bool newline = false)
    {
        ListBox inputList = (ListBox)usedMixerList.Parent.FindControl(usedMixerList.ID.Replace("ListBoxTubeSwitchMixer", "ListBoxTubeSwitchInput"));
        ListBox outputList = null;
        if (usedMixerList.Parent.FindControl(usedMixerList.ID.Replace("ListBoxTubeSwitchMixer", "ListBoxTubeSwitchOutput")) != null)
            outputList = (ListBox)usedMixerList.Parent.FindControl(usedMixerList.ID.Replace("ListBoxTubeSwitchMixer", "ListBoxTubeSwitchOutput"));

        if (!string.IsNullOrEmpty(usedMixerList.SelectedValue))
        {
            // An empty input selection still yields a trailing separator, for example MixA;.
            string lineCfg = usedMixerList.SelectedValue + ";" + inputList.SelectedValue;
            if (outputList != null && !string.IsNullOrEmpty(outputList.SelectedValue))
                lineCfg = lineCfg + ";" + outputList.SelectedValue;
            if (newline) lineCfg += System.Environment.NewLine;
            return lineCfg;
        }
        else
        {
            return string.Empty;
        }
    }
}
