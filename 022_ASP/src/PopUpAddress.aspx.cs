/*
 * Runs a popup where the user picks or types an address and saves it to a file, then hands control
 * back to the page that opened it. Page_Init reads the query string, builds two HouseBaseAccess
 * instances (one for the target file's folder, one for the assistant folder named by
 * NextButtonCode), and fills the form through WriteHelp. The OK and Learn buttons write their
 * output, then register script that calls the opener's functioningRun with the functioning code
 * and closes the window. A timer refreshes the tutorial text on each tick.
 */
using System;
using System.Web.UI;
using System.Web.UI.WebControls;
using InterfacesAndClasses;
using System.IO;
using System.Web;
using System.Web.Profile;
using System.Web.UI.HtmlControls;

public partial class Panels_Computer_Assistants_Common_PopUpAddress : Visi2PageBase
{
    #region Protected controls

    protected new DefaultProfile Profile
    {
        get
        {
            return (DefaultProfile)(base.Context.Profile);
        }
    }

    protected new ASP.global_asax ApplicationInstance
    {
        get
        {
            return (ASP.global_asax)(base.Context.ApplicationInstance);
        }
    }

    /// <summary>
    /// Typed view of the master page, so that Page_Init can call SetDefaultButton on it.
    /// </summary>
    public new ASP.masterpages_popupmain_master Master
    {
        get
        {
            return (ASP.masterpages_popupmain_master)(base.Master);
        }
    }

    #endregion Protected controls

    #region Private fields

    /// <summary>
    /// Target file, taken from the FilePath query value, that ButtonOkClicked overwrites with the
    /// chosen address.
    /// </summary>
    private String filePath = String.Empty;

    /// <summary>
    /// Passed back to the opener's functioningRun after OK or Learn.
    /// </summary>
    private String functioningCode = String.Empty;

    /// <summary>
    /// Optional; names the folder under Panels/Computer_assistants that holds help texts and
    /// AddressList.txt.
    /// </summary>
    private String nextButtonCode = String.Empty;

    private HouseBaseAccess hbaFilePath = null;

    private HouseBaseAccess hbaPopUp = null;

    #endregion Private fields

    #region Methods

    protected void Page_Init(object sender, EventArgs e)
    {
        if(!String.IsNullOrEmpty(Request.QueryString["FilePath"]))
        {
            // The decoded path must lie inside the house base path, or the request is rejected
            // before any file access.
            filePath = Visi2Helper.UrlDecode(Request.QueryString["FilePath"]);
            if(!Visi2Helper.IsPathWithinHouseBasePath(filePath))
            {
                throw new ArgumentException("FilePath is invalid");
            }
            hbaFilePath = new HouseBaseAccess(Path.GetDirectoryName(filePath));
        }
        else
        {
            throw new ArgumentException("FilePath is missing");
        }

        if(!String.IsNullOrEmpty(Request.QueryString["FunctioningCode"]))
        {
            functioningCode = Visi2Helper.UrlDecode(Request.QueryString["FunctioningCode"]);
        }
        else
        {
            throw new ArgumentException("FunctioningCode is missing");
        }

        if(!String.IsNullOrEmpty(Request.QueryString["NextButtonCode"]))
        {
            nextButtonCode = Visi2Helper.UrlDecode(Request.QueryString["NextButtonCode"]);
        }

        ControlCollection title = PlaceHolderTitle.Controls;

        title.Add(new Literal { Text = "Choose an address" });

        // WriteHelp must run before the startup script below is built, because it creates
        // hbaPopUp, which that script reads.
        WriteHelp();

        Master.SetDefaultButton(ButtonOk);

        String startUpFunction = "functioning.controlFocus();";
        // On the first request the tutorial is shown if its text exists; otherwise the address tab
        // is activated. On postbacks only focus is set.
        if(!IsPostBack)
        {
            if(hbaPopUp.ExistsText(ReadTutorialCode()))
            {
                startUpFunction = "functioning.tutorialHelpShow();" + startUpFunction;
            }
            else
            {
                // Show the address textbox
                startUpFunction = startUpFunction + "functioning.elementTabActivate(" + "document.getElementById('" + TextBoxAddress.ClientID + "'));";
            }
        }

        ScriptManager.RegisterStartupScript(Page, Page.GetType(), "startUpFunction", startUpFunction, true);
    }

    protected void Page_Load(Object sender, EventArgs e)
    {
    }

    private void WriteHelp()
    {
        // With an empty NextButtonCode this points at the Computer_assistants folder itself.
        hbaPopUp = new HouseBaseAccess(Path.Combine(Visi2Helper.HouseBasePath, "Panels", "Computer_assistants", nextButtonCode));

        if(String.IsNullOrWhiteSpace(nextButtonCode) && !hbaPopUp.Exists())
        {
            // When there is no next button, don't do the rest of the initilization
            return;
        }

        if(hbaPopUp.ExistsText("ComputerAssistantsCommonPopUpAddressHelpAddress"))
        {
            LabelHelpAddress.Text = hbaPopUp.ReadText("ComputerAssistantsCommonPopUpAddressHelpAddress", String.Empty);
        }

        // Prefills the current address from the text stored under the target file's name without
        // extension, in that file's folder.
        TextBoxAddress.Text = hbaFilePath.ReadText(Path.GetFileNameWithoutExtension(filePath), string.Empty);

        String file = Path.Combine(Visi2Helper.HouseBasePath, "Panels", "Computer_assistants", nextButtonCode, "AddressList.txt");

        if(!String.IsNullOrWhiteSpace(nextButtonCode) && File.Exists(file))
        {
            li_tabAddressList.Attributes["class"] = string.Empty;

            // Each line is "value;label". For "12 Main St;Home" the list shows "Home [12 Main St]"
            // with value "12 Main St"; lines with fewer than two fields are skipped.
            foreach(String line in File.ReadAllLines(file))
            {
                String[] lineSplit = line.Split(';');
                if(lineSplit.Length >= 2)
                {
                    String text = lineSplit[1] + " [" + lineSplit[0] + "]";

                    ListBoxAddressList.Items.Add(new ListItem(text, lineSplit[0].Trim()));
                }
            }

            // Selects the stored address in the list, or inserts it if it is not among the lines
            // read.
            Visi2Helper.ListBoxSelectOrInsertValue(ListBoxAddressList, hbaFilePath.ReadText(Path.GetFileNameWithoutExtension(filePath), string.Empty));
        }

        if(hbaPopUp.ExistsText(ReadTutorialCode()))
        {
            li_tabLearn.Attributes["class"] = string.Empty;

            { // Initial assignment
                ReadHelpLearn();
            }
        }
    }

    protected void ButtonOkClicked(Object sender, EventArgs e)
    {
        if(Page.IsValid)
        {
            // Save address
            File.WriteAllText(filePath, TextBoxAddress.Text);

            // The functioning code is JavaScript-encoded so that it can sit inside the
            // single-quoted call.
            String startUpFunction = "if(window.opener != null && window.opener.functioning != null && window.opener.functioning.functioningRun != null) { window.opener.functioning.functioningRun('" + HttpUtility.JavaScriptStringEncode(functioningCode) + "'); } window.close();";

            ScriptManager.RegisterStartupScript(this, GetType(), string.Empty, startUpFunction, true);
        }
    }

    protected void CustomValidation(Object source, ServerValidateEventArgs e)
    {
        // Always accepts, so Page.IsValid depends only on the other validators.
        e.IsValid = true;
    }

    protected void Changed(object sender, EventArgs e)
    {
        // Copies the list choice into the textbox, which is what OK saves.
        TextBoxAddress.Text = ListBoxAddressList.SelectedValue;
    }

    #region Learn functions

    protected void ButtonLearnClicked(object sender, EventArgs e)
    {
        String text = "set HousebasePath=" + hbaFilePath.HauseBasePath;

        // Stores the file folder's base path as a "set" line under the Notepad text in the
        // assistant folder.
        hbaPopUp.WriteText("Notepad", text);

        String startUpFunction = "if(window.opener != null && window.opener.functioning != null && window.opener.functioning.functioningRun != null) { window.opener.functioning.functioningRun('" + HttpUtility.JavaScriptStringEncode(functioningCode) + "'); } window.close();";

        ScriptManager.RegisterStartupScript(this, GetType(), string.Empty, startUpFunction, true);
    }

    private void ReadHelpLearn()
    {
        LabelHelpLearn.Text = hbaPopUp.ReadText(ReadTutorialCode(), string.Empty);
    }

    protected void TimerTick(object sender, object e)
    {
        ReadHelpLearn();
    }

    private string ReadTutorialCode()
    {
        DirectoryInfo di = new DirectoryInfo(hbaFilePath.HauseBasePath);
        // Compares the grandparent of the target file's folder with "house_extender", ignoring
        // case. For a folder under house_extender/X/, the key becomes
        // "Computer_AssistantsCommonPopUpAddressHelpLearn"; for any other folder the "Computer_"
        // prefix is left off.
        bool extended = di.Parent.Parent.Name.ToLower() == "house_extender";
        return (extended ? "Computer_" : string.Empty) + "AssistantsCommonPopUpAddressHelpLearn";
    }

    #endregion /Learn functions

    #endregion Methods
}
