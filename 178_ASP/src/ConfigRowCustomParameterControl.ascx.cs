/*
 * Builds one editable row for a single configuration property and writes the edited value back.
 * Page_Load reads the property's description and current value from the directory and name given
 * by Filename, then fills PlaceHolder with one editor: an icon chooser with a program editor, a
 * list of options (optionally with a program editor), a program editor alone, or a plain text box.
 * SaveCustomProperty later inspects the controls in PlaceHolder to decide which value to store.
 * Filename must be set before Page_Load, because both methods derive the storage location from it.
 */
using System;
using System.IO;
using System.Linq;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using HouseBaseData;
using InterfacesAndClasses;
using InterfacesAndClasses2;
using ScriptRunner;

public partial class UserControls_Config_ConfigRowCustomParameterControl : UserControl
{
    /// <summary>
    /// Full path whose directory is the HouseBaseAccess root and whose name without extension is
    /// the key that is read and written; the full file name selects the description.
    /// </summary>
    private string _filename;
    private bool _isPrgAndHasOptions;
    private bool _isIconChooser;

    protected void Page_Load(object sender, EventArgs e)
    {
        InitCustomField();
    }

    protected bool IsPrgAndHasOptions
    {
        get { return _isPrgAndHasOptions; }
        set { _isPrgAndHasOptions = value; }
    }
    protected bool IsIconChooser
    {
        get { return _isIconChooser; }
        set { _isIconChooser = value; }
    }

    private void InitCustomField()
    {
        var fileName = Path.GetFileName(_filename);
        var fileNameWithoutExt = Path.GetFileNameWithoutExtension(_filename);
        var hba = new HouseBaseAccess(Path.GetDirectoryName(_filename));
        var hbPropDescription = hba.ReadDescription(fileName);
        var value = hba.ReadText(fileNameWithoutExt, string.Empty);

        ConfigRowCustomProperty.Title = hbPropDescription.ConfigPageEntry;
        ConfigRowCustomProperty.Subtitle = hbPropDescription.Description;

        // When the description names an extension that AddExt recognises, its editor replaces the
        // list and text editors entirely; an unrecognised extension falls through to them.
        if (!string.IsNullOrEmpty(hbPropDescription.ConfigPageExt)
            && AddExt(hbPropDescription.ConfigPageExt, value, fileNameWithoutExt))
        {
            return;
        }

        if (hbPropDescription.Options != null && hbPropDescription.Options.Count > 0)
        {
            // Rows = 1 renders the single-selection list as a one-line box.
            var listBox = new ListBox();
            listBox.ID = "ListBox_" + fileNameWithoutExt;
            listBox.Rows = 1;
            listBox.SelectionMode = ListSelectionMode.Single;
            listBox.Width = Unit.Pixel(400);
            foreach (var option in hbPropDescription.Options)
            {
                // Each option is labelled with its description followed by its key, so key "0"
                // with description "Off" shows as "Off (0)"; special keys are expanded by
                // AddKeyValuePairs instead.
                AddKeyValuePairs(option.Key, option.Description + " (" + option.Key + ")", listBox, hba.HauseBasePath);
            }
            // The stored value is passed to the helper only after all options exist, so it is
            // matched against the complete list.
            Visi2Helper.ListBoxSelectOrInsertValue(listBox, value);

            PlaceHolder.Controls.Add(listBox);

            if (hbPropDescription.IsPrg)
            {
                var prgEditControl = (UserControls_Config_PrgEditControl)LoadControl("~/UserControls/Config/PrgEditControl.ascx");
                prgEditControl.Desc = fileNameWithoutExt;
                prgEditControl.Program = value;
                prgEditControl.PrgReturnType = hbPropDescription.PrgReturnType;
                PlaceHolder.Controls.Add(new HtmlGenericControl("br"));
                PlaceHolder.Controls.Add(prgEditControl);
                // The extra "-1" entry is appended after the stored value was handled, so it marks
                // a program that matches no listed option.
                listBox.Items.Add(new ListItem("Benutzerdefiniert", "-1"));
                IsPrgAndHasOptions = true;
                // The script function names carry this control's ClientID, so several rows on one
                // page call different functions, each given the list and program box IDs.
                listBox.Attributes["onchange"] = "onListBoxChange" + ClientID + "('" + listBox.ClientID + "', '" + prgEditControl.ProgramTextBox.ClientID + "');";
                prgEditControl.ProgramTextBox.Attributes["onchange"] = "onPrgChange" + ClientID + "('" + listBox.ClientID + "', '" + prgEditControl.ProgramTextBox.ClientID + "');";
                // Typing, pasting and input all re-run the program box's onchange handler, so the
                // list reacts while the user edits rather than only on blur.
                prgEditControl.ProgramTextBox.Attributes["onkeyup"] = "this.onchange();";
                prgEditControl.ProgramTextBox.Attributes["onpaste"] = "this.onchange();";
                prgEditControl.ProgramTextBox.Attributes["oninput"] = "this.onchange();";
            }
        }
        else // edit field
        {
            if (hbPropDescription.IsPrg)
            {
                var prgEditControl = (UserControls_Config_PrgEditControl)LoadControl("~/UserControls/Config/PrgEditControl.ascx");
                // With no options, a program property gets only the program editor and a plain
                // property gets a text box preloaded with the stored value.
                prgEditControl.Program = hba.ReadText(fileNameWithoutExt, string.Empty);
                prgEditControl.Desc = fileNameWithoutExt;
                prgEditControl.PrgReturnType = hbPropDescription.PrgReturnType;
                PlaceHolder.Controls.Add(prgEditControl);
            }
            else
            {
                var textBox = new TextBox();
                textBox.ID = "TextBox_" + fileNameWithoutExt;
                textBox.Width = Unit.Pixel(400);
                textBox.Text = value;
                PlaceHolder.Controls.Add(textBox);
            }
        }
    }

    /// <summary>
    /// Returns true only for an extension with the "icon" function, after adding an icon chooser, a
    /// line break and a program editor, in that order; SaveCustomProperty relies on that third
    /// position.
    /// </summary>
    private bool AddExt(string configPageExt, string value, string filenameWithoutExt)
    {
        if (configPageExt.HasFunction("icon"))
        {
            IsIconChooser = true;
            var iconChooser = (UserControls_Config_IconChooserControl) LoadControl("~/UserControls/Config/IconChooserControl.ascx");
            UpdateIconTextBox(iconChooser.IconTextBox, value);
            PlaceHolder.Controls.Add(iconChooser);

            var prgEditControl = (UserControls_Config_PrgEditControl) LoadControl("~/UserControls/Config/PrgEditControl.ascx");
            prgEditControl.Program = value;
            prgEditControl.Desc = filenameWithoutExt;
            PlaceHolder.Controls.Add(new HtmlGenericControl("br"));
            PlaceHolder.Controls.Add(prgEditControl);
            // Changing the icon box calls a per-instance script that receives both the icon box
            // and program box IDs.
            iconChooser.IconTextBox.Attributes["onchange"] = "onIconChange" + ClientID + "('" + iconChooser.IconTextBox.ClientID + "', '" + prgEditControl.ProgramTextBox.ClientID + "');";
            return true;
        }

        return false;
    }

    /// <summary>
    /// Evaluates the stored value as a script and shows the result only if it appears in the house
    /// base icon list; any failure leaves the box unchanged.
    /// </summary>
    private void UpdateIconTextBox(TextBox iconTextBox, string value)
    {
        try
        {
            var icon = ScriptRunnerWrapper.EvalString(value);
            var iconList = SmartIconHelper.GetIconListFromHouseBase();
            if (iconList.Contains(icon))
            {
                iconTextBox.Text = icon;
            }
        }
        catch (Exception)
        {
            // ignore
        }
    }

    /// <summary>
    /// Adds list entries for one option; keys starting with a load command expand into many entries
    /// from the file system, any other key adds one entry. On any exception a single error entry is
    /// added instead.
    /// </summary>
    private void AddKeyValuePairs(string key, string value, ListBox listBox, string path)
    {
        try
        {
            if (key.StartsWith("#DIR.REL#")
                || key.StartsWith("#DIR.HB#")
                || key.StartsWith("#FILE.REL#")
                || key.StartsWith("#FILE.HB#")
                || key.StartsWith("#DIRECTLINK#"))
            {
                // The command runs from the first '#' to the second: for "#DIR.REL#sub\*" the
                // search in "DIR.REL#sub\*" finds '#' at 7, so the length is 9 and loadCommand is
                // "#DIR.REL#".
                var loadCommand = key.Substring(0, key.Substring(1).IndexOf("#") + 2);
                var searchStr = string.Empty;
                var s = key.Substring(loadCommand.Length);
                var path2 = string.Empty;
                var relPath = string.Empty;

                if (loadCommand == "#DIRECTLINK#")
                {
                    // The remainder must be "root:sub"; with no ':' parts[1] throws and the catch
                    // adds the error entry. Each entry's value is "root:sub:" followed by the
                    // subfolder's entry name.
                    var parts = s.Split(':');
                    var hbRootFolder = parts[0].Trim();
                    var hbSubFolder = parts[1].Trim();
                    relPath = Path.Combine(Visi2Helper.HouseBasePath, hbRootFolder, hbSubFolder);

                    foreach (var dir in Directory.GetDirectories(relPath))
                    {
                        var hba = new HouseBaseAccess(dir);
                        var name = Path.GetFileName(dir);
                        if (hba.ExistsText("Description"))
                        {
                            var desc = hba.ReadText("Description", string.Empty);
                            if (!String.IsNullOrEmpty(desc))
                            {
                                name = desc + " (" + name + ")";
                            }
                        }

                        var li = new ListItem(name, hbRootFolder + ":" + hbSubFolder + ":" + hba.EntryName);
                        listBox.Items.Add(li);
                    }
                    return;
                }

                // A path before the last backslash is kept with its trailing backslash; "sub\*"
                // gives folder "sub\" and pattern "*".
                if (s.Contains(@"\"))
                {
                    searchStr = s.Substring(s.LastIndexOf('\\') + 1);
                    path2 = s.Substring(0, s.LastIndexOf('\\') + 1);
                }
                else
                {
                    searchStr = s;
                }

                // ".REL#" resolves against the option list's own house base path, ".HB#" against
                // the house base root.
                if (loadCommand.EndsWith(".REL#"))
                {
                    relPath = path + @"\" + path2;
                }
                else if (loadCommand.EndsWith(".HB#"))
                {
                    relPath = Visi2Helper.HouseBasePath + @"\" + path2;
                }

                // A folder that does not exist adds no entries and no error.
                if (Directory.Exists(relPath))
                {
                    if (loadCommand.StartsWith("#DIR"))
                    {
                        foreach (var dir in Directory.GetDirectories(relPath, searchStr))
                        {
                            var hba = new HouseBaseAccess(dir);
                            var name = Path.GetFileName(dir);
                            // Folders with a non-empty Description show it before the folder name,
                            // as in "Kitchen (Room1)".
                            if (hba.ExistsText("Description"))
                            {
                                var desc = hba.ReadText("Description", string.Empty);
                                if (!String.IsNullOrEmpty(desc))
                                {
                                    name = desc + " (" + name + ")";
                                }
                            }

                            var li = new ListItem(name, hba.EntryName);
                            listBox.Items.Add(li);
                        }
                    }
                    else if (loadCommand.StartsWith("#FILE"))
                    {
                        foreach (var file in Directory.GetFiles(relPath, searchStr))
                        {
                            // File entries use the name without extension for both label and
                            // value.
                            var li = new ListItem(Path.GetFileNameWithoutExtension(file),
                                Path.GetFileNameWithoutExtension(file));
                            listBox.Items.Add(li);
                        }
                    }
                }
            }
            else
            {
                var li = new ListItem(value, key);
                listBox.Items.Add(li);
            }
        }
        catch (Exception)
        {
            listBox.Items.Add(Resources.Resource.CONFIG_CHOICE_ERROR_READING_OPTIONS);
        }
    }

    /// <summary>
    /// Takes the value from the first control in PlaceHolder, chosen by its type; an empty
    /// PlaceHolder writes nothing.
    /// </summary>
    public void SaveCustomProperty()
    {
        if (PlaceHolder.Controls.Count == 0)
        {
            return;
        }

        string customPropertyValue = string.Empty;
        Control control = PlaceHolder.Controls[0];
        if (control is UserControls_Config_IconChooserControl)
        {
            customPropertyValue = ((UserControls_Config_IconChooserControl)control).Picture;
        }
        else if (control is UserControls_Config_PrgEditControl)
        {
            customPropertyValue = ((UserControls_Config_PrgEditControl)control).Program;
        }
        else if (control is TextBox)
        {
            customPropertyValue = ((TextBox)control).Text;
        }
        else if (control is ListBox)
        {
            customPropertyValue = ((ListBox)control).SelectedValue;
        }
        
        // Exactly three controls ending in a program editor occur for both the icon layout and the
        // list-with-program layout, so the program text is saved instead of the first control's
        // value.
        if (PlaceHolder.Controls.Count == 3 && PlaceHolder.Controls[2] is UserControls_Config_PrgEditControl)
        {
            customPropertyValue = ((UserControls_Config_PrgEditControl)PlaceHolder.Controls[2]).Program;
        }

        var hba = new HouseBaseAccess(Path.GetDirectoryName(_filename));
        var fileNameWithoutExt = Path.GetFileNameWithoutExtension(_filename);

        hba.WriteText(fileNameWithoutExt, customPropertyValue);
    }

    public string Filename
    {
        set
        {
            _filename = value;
        }

        get
        {
            return _filename;
        }
    }
}
