/*
 * Edits one choice of a status definition, loaded from a file under the house base Controls/Status
 * directory and picked by the Status and Choice query-string values. Page_Init loads the status
 * and the choice, Page_Load fills the form and sets which rows show, and the master page's save
 * event copies the form back into the choice. The icon list holds two modes, "iconset" and
 * "custom", and the mode selected there decides both which selector is shown and which control
 * supplies the stored symbol.
 */
using System;
using System.IO;
using System.Web;
using System.Web.UI.WebControls;
using HouseBaseData;
using HouseBaseData.Controls.Status;
using System.Text;
using Resources;

public partial class Panels_Computer_Assistants_Status_ConfigStatusChoice : Visi2PageBase
{
    private string _choiceName;
    /// <summary>
    /// Set in Page_Init, so Page_Load and the save handler, which run later in the same request,
    /// can use it.
    /// </summary>
    private HBStatus _status;
    private HBChoice _choice;

    protected void Page_Init(object sender, EventArgs e)
    {
        var statusFile = HttpUtility.UrlDecode(Request.QueryString["Status"]);
        _status = new HBStatus(GetStatusFilePath(statusFile));

        // IIS encodas twice querry string
        _choiceName = HttpUtility.UrlDecode(Request.QueryString["Choice"], Encoding.Default);
        _choice = _status.FindChoiceByName(_choiceName);

        // Appends a client-side handler that passes the icon text box's client ID to the wizard
        // script.
        ButtonIconChooserAssistant.OnClientClick += "return top.showStringExpressionWizard(" + ButtonIconChooser.IconTextBox.ClientID + ");";
    }

    private static string GetStatusFilePath(string statusFile)
    {
        var statusDir = Path.Combine(Visi2Helper.HouseBasePath, "Controls", "Status");
        var filePath = Path.Combine(statusDir, statusFile);

        // The trailing separator makes the prefix check match whole folders: with base
        // "C:\hb\Controls\Status\", a resolved path in "C:\hb\Controls\StatusOld\" fails, while a
        // plain "...\Status" prefix would pass it.
        var baseFull = Path.GetFullPath(statusDir).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar)
                       + Path.DirectorySeparatorChar;
        var fileFull = Path.GetFullPath(filePath);
        // A name such as "..\..\x" resolves outside the status folder and ends the request with
        // 400.
        if (!fileFull.StartsWith(baseFull, StringComparison.OrdinalIgnoreCase))
        {
            throw new HttpException(400, "Invalid status file.");
        }

        return filePath;
    }

    protected void Page_Load(object sender, EventArgs e)
    {
        // Event handlers do not persist between requests, so the subscription is made on every
        // load.
        Master.SaveClicked += MasterOnSaveClicked;

        ConfigTabTimeSwitch.Tab = Resource.CONFIG_STATUS + ": " + _status.LocalizedDisplayName;
        ConfigTabTimeSwitch.Title = _choiceName + " " + Resource.EDIT_ITEM;

        // Filled only on the first request so that values the user posted back are not replaced by
        // the stored ones.
        if (!IsPostBack)
        {
            TextBoxName.Text = _choice.EntryName;
            TextBoxDescription.Text = _choice.Description;
            TextBoxIndex.Text = _choice.Index.ToString();
            PrgChoice.ProgramTextBox.Text = _choice.Program;
            ButtonIconChooser.IconTextBox.Text = _choice.Symbol;
            InitIconDropDown();
        }

        // Fix for status list only
        if (_status.IsFixed && !_status.ProMode)
        {
            ConfigRowName.Visible = false;
            ConfigRowDescription.Visible = false;
            ConfigRowIndex.Visible = false;
        }
    }

    private void InitIconDropDown()
    {
        // Fill the drop down list box
        ListBoxSmartIcon.Items.Add(new ListItem(Resource.CONFIG_VISU_CHOICE_USER_DEFINED, "iconset"));
        ListBoxSmartIcon.Items.Add(new ListItem(Resource.CONFIG_VISU_CHOICE_USER_DEFINED_OLD, "custom"));
        
        // Distinguish the two types of stored symbols
        var s = _choice.Symbol;
        // Quotes are stripped before the check, so a stored "\"tmi-alert\"" is compared as
        // tmi-alert.
        var symText = s.Replace("\"", "");   // just the symbol text e.g tmi-alert

        // Symbols starting with "tmi-" and empty symbols count as icon-set icons, and anything
        // else goes to the custom text box.
        if (symText.StartsWith("tmi-") || string.IsNullOrWhiteSpace(symText))
        {
            SymbolSelector.SelectedIconValue = symText;
            s = "iconset";
        }
        else
        {
            s = "custom";
        }

        // Set the selected value
        Visi2Helper.ListBoxSelectOrInsertValue(ListBoxSmartIcon, s);
        // Dis- or enable the icon selector
        UpdateSmartIcon();
    }

    protected void ListBoxSmartIcon_OnSelectedIndexChanged(object sender, EventArgs e)
    {
        UpdateSmartIcon();
    }

    private void UpdateSmartIcon()
    {
        // Dis- or enable the icon selector
        var smartIcon = ListBoxSmartIcon.SelectedValue.Equals("iconset", StringComparison.CurrentCultureIgnoreCase);

        if (smartIcon)
        {
            SymbolSelecterDiv.Visible = true;
            oldIconSelecterDiv.Visible = false;
            iconPopUp.LoadIcons();
        }
        else
        {
            oldIconSelecterDiv.Visible = true;
            SymbolSelecterDiv.Visible = false;
        }
    }

    private void MasterOnSaveClicked(object sender, EventArgs e)
    {
        _choice.Description = TextBoxDescription.Text;
        _choice.Program = PrgChoice.ProgramTextBox.Text;
        _choice.Index = _choice.Index; //we dont want to overwrite the index
        var smartIcon = ListBoxSmartIcon.SelectedValue.Equals("iconset", StringComparison.CurrentCultureIgnoreCase);
        
        // Save the correct symbol
        if (smartIcon)
        {
            _choice.Symbol = SymbolSelector.SelectedIconValue;
        }
        else
        {
            _choice.Symbol = ButtonIconChooser.IconTextBox.Text;
        }

        // We may need to convert index to int (it may contain prg)
        var i = _choice.Index;
        // The index changes only when the text parses as an integer; "3" sets 3, while non-numeric
        // text leaves the stored index as it was.
        if (int.TryParse(TextBoxIndex.Text, out i))
        {
            _choice.Index = i;
        }
    }   
}
