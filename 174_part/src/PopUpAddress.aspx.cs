/*
 * A pop-up page that edits one address, stored as the text of a file under the house-base folder,
 * and can also offer a list of known addresses and a learn command taken from an interface folder.
 * Page_Init reads and checks the query string, then InitAddress fills the controls and sets up
 * both house-base accessors. The OK button writes the text box back to the file, while the learn
 * button writes a command into the interface folder instead. Both then hide the pop-up and post
 * back the calling control named in the query string, and a timer keeps the learn help text
 * current.
 */
using System;
using System.IO;
using System.Web.UI.WebControls;
using InterfacesAndClasses;

public partial class Panels_Computer_Assistants_Common_PopUpAddress :
    Visi2PageBase
{
    #region Private Fields

    private string _filename = string.Empty;

    private HouseBaseAccess _hba;

    private string _controlId = string.Empty;

    private string _interface = string.Empty;

    private HouseBaseAccess _hbaInterface;

    #endregion

    #region Profiles

    protected System.Web.Profile.DefaultProfile Profile
    {
        get
        {
            return Context.Profile as System.Web.Profile.DefaultProfile;
        }
    }

    #endregion 
    #region ApplicationInstance

    protected ASP.global_asax ApplicationInstance
    {
        get
        {
            return Context.ApplicationInstance as ASP.global_asax;
        }
    }

    #endregion
    #region Initialize Stuff

    protected void Page_Init(
        object sender,
        EventArgs e)
    {
        // Get HouseBase-Path.
        if (!string.IsNullOrEmpty(Request.QueryString["filename"]))
        {
            this._filename = Visi2Helper.UrlDecode(Request.QueryString["filename"]);

            // IsInsideFolder resolves both paths to full form first, so relative segments in the
            // decoded file name are resolved before the prefix comparison.
            if (!IsInsideFolder(Visi2Helper.HouseBasePath, this._filename))
            {
                throw new ArgumentException("The filename is not inside the house base folder.", "filename");
            }

            // The accessor is rooted at the file's directory; later reads use the file name
            // without extension inside it.
            this._hba = new HouseBaseAccess(Path.GetDirectoryName(this._filename));
        }
        else
        {
            throw new ArgumentException(Resources.Resource.POPUP_MSG_ERROR_QUERY_MISSING_FILENAME);
        }

        // Get controlId.
        if (!string.IsNullOrEmpty(Request.QueryString["controlid"]))
        {
            this._controlId = Visi2Helper.UrlDecode(Request.QueryString["controlid"]);
        }
        else
        {
            throw new ArgumentException(Resources.Resource.POPUP_MSG_ERROR_QUERY_MISSING_CONTROL_ID);
        }

        if (!string.IsNullOrEmpty(Request.QueryString["interface"]))
        {
            this._interface = Visi2Helper.UrlDecode(Request.QueryString["interface"]);

            string interfaceFolder = Path.Combine(Visi2Helper.HouseBasePath, "Interface");

            if (!IsInsideFolder(interfaceFolder, Path.Combine(interfaceFolder, this._interface)))
            {
                throw new ArgumentException("The interface is not inside the interface folder.", "interface");
            }
        }

        // Add Title to PlacholderTitle.
        this.PlaceHolderTitle.Controls.Add(new System.Web.UI.WebControls.Literal() { Text = Resources.Resource.CONFIG_ADDESS_CHANGE_ADDESS });

        // This must run before the IsPostBack block below, because InitAddress is where
        // _hbaInterface is created.
        this.InitAddress();

        // Set ButtonOk as Default.
        this.Master.SetDefaultButton(this.ButtonOk);

        string script = "initTabs();";

        // The startup script is registered on every request, but the tab choice and focus are
        // added only on the first load: tab 2 when learn help exists, otherwise the address box
        // gets focus.
        if (!this.IsPostBack)
        {
            if (
                this._hbaInterface.ExistsText(
                    this.GetHelpLearnFilename()))
            {
                script = "selectedTab = 2; " + script;
            }
            else
            {
                // Focus for PostBack not possible! So this javascript is ok.
                script += " $('#" + this.TextBoxAddress.ClientID + "').focus(); tabChanged();";
            }

        }

        System.Web.UI.ScriptManager.RegisterStartupScript(
            this.Page,
            this.Page.GetType(),
            "init_tabs",
            script,
            true);
    }

    protected void Page_Load(
        object sender,
        EventArgs e)
    {
    }

    private void InitAddress()
    {
        // With no interface given, Path.Combine leaves this pointing at the Interface folder
        // itself.
        this._hbaInterface = new HouseBaseAccess(Path.Combine(Visi2Helper.HouseBasePath, "Interface", this._interface));

        // Stops early only when no interface was given and that folder is missing. A blank
        // interface with an existing folder still reads help and the address from there.
        if (string.IsNullOrWhiteSpace(this._interface) && !this._hbaInterface.Exists())
        {
            return;
        }

        if (this._hbaInterface.ExistsText("Help_Address"))
        {
            this.LabelHelpAddress.Text = this._hbaInterface.ReadText("Help_Address");
        }

        this.TextBoxAddress.Text = this._hba.ReadText(Path.GetFileNameWithoutExtension(this._filename));

        string addressListFile = Path.Combine(Visi2Helper.HouseBasePath, "Interface", this._interface, "AddressList.txt");

        if (!string.IsNullOrWhiteSpace(this._interface) && (System.IO.File.Exists(addressListFile)))
        {
            // Clearing the inline style on the tab item lets it show once an address list is
            // present.
            this.li_tabAddressList.Attributes["style"] = string.Empty;

            foreach (string line in File.ReadAllLines(addressListFile))
            {
                // Each line is "value;text", e.g. "12;Kitchen" lists as "Kitchen (12)" with value
                // "12". Lines with fewer than two fields are skipped, and extra fields are
                // ignored.
                string[] words = line.Split(';');

                if (words.Length >= 2)
                {
                    string text = words[1] + " (" + words[0] + ")";
                    this.ListBoxAddressList.Items.Add(new System.Web.UI.WebControls.ListItem(text, words[0].Trim()));
                }
            }

            // Passes the currently stored address, so the list matches what the text box already
            // shows.
            Visi2Helper.ListBoxSelectOrInsertValue(
                this.ListBoxAddressList,
                this._hba.ReadText(Path.GetFileNameWithoutExtension(this._filename)));
        }

        if (this._hbaInterface.ExistsText(this.GetHelpLearnFilename()))
        {
            this.li_tabLearn.Attributes["style"] = string.Empty;
            // The timer only runs while learn help exists, so TimerTick fires only in that case.
            this.TimerHelpLearn.Enabled = true;
            this.UpdateHelpLearnText();
        }
        else
        {
            this.TimerHelpLearn.Enabled = false;
        }
    }

    #endregion
    #region Events

    protected void ButtonOkClicked(
        object sender,
        EventArgs e)
    {
        if (this.Page.IsValid)
        {
            // Writes the raw text box content to the validated file path, replacing its contents.
            HouseBaseData.IOAccess.FileWriteAllText(
                this._filename,
                this.TextBoxAddress.Text);

            System.Web.UI.ScriptManager.RegisterStartupScript(
                this,
                this.GetType(),
                string.Empty,
                "parent.hidePopUp(); parent.__doPostBack('" + System.Web.HttpUtility.JavaScriptStringEncode(this._controlId) + "', '');",
                true);
        }
    }
    #region Validation

    protected void CustomValidation(object source, System.Web.UI.WebControls.ServerValidateEventArgs e)
    {
        // This server validator always passes, so it never blocks ButtonOkClicked on its own.
        e.IsValid = true;
    }

    #endregion

    protected void Changed(object sender, EventArgs e)
    {
        // Copies the trimmed first field of the chosen list line into the editable text box.
        this.TextBoxAddress.Text = this.ListBoxAddressList.SelectedValue;
    }

    protected void ButtonLearnClicked(object sender, EventArgs e)
    {
        // The command names the directory that holds the address file, e.g. "Learn|<dir>", and is
        // written as the "Command" text in the interface folder.
        string cmdLearn = "Learn|" + _hba.HauseBasePath;

        this._hbaInterface.WriteText("Command", cmdLearn);

        System.Web.UI.ScriptManager.RegisterStartupScript(
            this,
            this.GetType(),
            string.Empty,
            "parent.hidePopUp(); parent.__doPostBack('" + System.Web.HttpUtility.JavaScriptStringEncode(this._controlId) + "', '');",
            true);
    }

    private void UpdateHelpLearnText()
    {
        this.LabelHelpLearn.Text = this._hbaInterface.ReadText(this.GetHelpLearnFilename());
    }

    protected void TimerTick(object sender, object e)
    {
        // Re-reads the learn help on each tick, so changes to that text show up while the pop-up
        // stays open.
        this.UpdateHelpLearnText();
    }

    private static bool IsInsideFolder(string baseFolder, string path)
    {
        // An empty base counts as the current directory. Trailing separators are trimmed so
        // "C:\Base\" and "C:\Base" compare equal.
        string fullBase = Path.GetFullPath(string.IsNullOrEmpty(baseFolder) ? "." : baseFolder)
            .TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar);
        string fullPath = Path.GetFullPath(path)
            .TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar);

        // Appending a separator before StartsWith stops "C:\BaseX\file" from matching the base
        // "C:\Base", while the base folder itself still matches through the equality test.
        return string.Equals(fullPath, fullBase, StringComparison.OrdinalIgnoreCase)
            || fullPath.StartsWith(fullBase + Path.DirectorySeparatorChar, StringComparison.OrdinalIgnoreCase);
    }

    private string GetHelpLearnFilename()
    {
        // The group is the name of the grandparent of the address file's directory, e.g. for a
        // directory ...\Actors\Room\Lamp it is "Actors".
        string groupName = new DirectoryInfo(this._hba.HauseBasePath).Parent.Parent.Name;

        // Any group other than Actors, compared without regard to case, falls through to the
        // sensor help.
        if (string.Equals("Actors", groupName, StringComparison.InvariantCultureIgnoreCase))
        {
            return "Help_Learn_Actors";
        }

        return "Help_Learn_Sensors";
    }

    #endregion
    #region MasterPage

    public MasterPages_PopUpMain Master
    {
        get { return ((MasterPages_PopUpMain)base.Master); }
    }
    #endregion
}
