/*
 * Lets a user create or edit a function whose settings are stored as named text values in a folder
 * under the house base. On the first request the form is filled from that folder, and sample call
 * URLs for HTTP and cloud access are built. On save, the edit right is checked and the input
 * validated. Each field is then written back under the same key it was read from, and the user is
 * sent to Functions.aspx. The function name text box is the shared state: GetHouseBaseAccess
 * builds the folder path from it and rejects any name that resolves outside the functions folder.
 */
using System;
using System.IO;
using System.Web;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.Security;
using System.Web.SessionState;
using System.Web.Configuration;
using InterfacesAndClasses;
using InterfacesAndClasses2;
using System.Collections.Generic;
using HouseBaseData.Controls.CloudSync;
using GlobalParameters = HouseBaseData.GlobalParameters;

public partial class Panels_Computer_Assistants_Functions_EditFunction : Visi2PageBase
{
    /// <summary>
    /// Subfolder under the house base path that holds one folder per function. Its leading and
    /// trailing backslashes let it be joined by plain string concatenation with the base path and
    /// the function name.
    /// </summary>
    public const string HBA_PATH = "\\Controls\\Functions\\Functions\\";

    /// <summary>
    /// The Save button is taken out of the control tree when the user lacks Function_Edit, so it is
    /// never rendered for them. Initialize runs only on the first request, because on a postback
    /// re-reading stored values would overwrite what the user typed.
    /// </summary>
    protected void Page_Load(object sender, EventArgs e)
    {
        if (!SecurityHelper.HasRight("Function_Edit"))
            ButtonSave.Parent.Controls.Remove(ButtonSave);

        Visi2Helper.SetLastAccessed(Page, Session);
        if (IsPostBack == false)
            Initialize();
    }
    /// <summary>
    /// Sets the title and row visibility and, for an existing function, loads every stored value
    /// into the form.
    /// </summary>
    private void Initialize()
    {
        // A "function" value of "new" selects create mode. "name" is the existing function's name
        // and becomes its folder name.
        string function = Request.QueryString["function"];
        string name = Request.QueryString["name"];

        bool isNew = function == "new";
        if (isNew == true)
        {
            // neue Function anlegen
            Titel.Text = Resources.Resource.CONFIG_FUNCTION_EDIT_FUNCTION_CREATE_NEW;
        }
        else
        {
            // bestehende Function laden und anzeigen
            Titel.Text = Resources.Resource.FUNCTION + " " + name;
        }

        // Visibility example: a local, non-cloud install shows the remote and HTTP rows only.
        // Cloud without sync shows only the cloud row. A synced house base shows all three rows.
        bool isSync = CloudDataStoreHelper.IsSyncedHouseBase(GlobalParameters.HouseBaseRoot);
        bool isCloud = CloudDataStoreHelper.IsCloud;
        
        TrRemoteFunction.Visible = !isCloud || isSync;
        TrHttpAccess.Visible = !isCloud || isSync;
        TrCloudRemoteFunction.Visible = isCloud || isSync;

        if (isNew == false)
        {
            TextBoxFunctionName.Text = name;
            // The name is locked for existing functions because it selects the storage folder.
            // Saving under another name would write to a different folder.
            TextBoxFunctionName.Enabled = false;

            // This must follow the assignment above, since GetHouseBaseAccess builds its path from
            // TextBoxFunctionName.Text.
            HouseBaseAccess hba = GetHouseBaseAccess();
            TextBoxDescription.Text = hba.ReadText("Description");
            TextBoxP1.Text = hba.ReadText("Par1_Description");
            TextBoxP2.Text = hba.ReadText("Par2_Description");
            TextBoxP3.Text = hba.ReadText("Par3_Description");
            TextBoxP4.Text = hba.ReadText("Par4_Description");
            TextBoxP5.Text = hba.ReadText("Par5_Description");
            Prg.Text = hba.ReadText("Prg");
            CheckBoxRemoteFunction.Checked = hba.ReadBooleanText("RemoteEnabled", "false");
            TextBoxRemoteKey.Text = hba.ReadText("RemoteKey");
            TextBoxPassword.Text = hba.ReadText("Password");
            TextBoxParametersCustomHtml.Text = hba.ReadText("ParametersCustomHtml");
            TextBoxParametersCustomWidth.Text = hba.ReadText("ParametersCustomWidth");
            TextBoxParametersCustomHeight.Text = hba.ReadText("ParametersCustomHeight");
            //Function Access
            CheckBoxHttpEnable.Checked = hba.ReadBooleanText("HttpEnabled", "false");
            TextBoxHttpSharingName.Text = hba.ReadText("HttpSharingName");
            TextBoxHttpPassword.Text = hba.ReadText("HttpPassword");
            TextBoxHttpIpAddresses.Text = hba.ReadText("HttpIpAddresses");

            // When the sharing name is empty, the placeholder is left as a hint. The password is
            // always substituted, so an empty password gives "password=&". Example: name "light",
            // password "x" gives "?name=light&password=x&p1=&p2=&p3=&p4=&p5=".
            string callString = "?name=<Freigabename>&password=<Passwort>&p1=&p2=&p3=&p4=&p5=";
            if (String.IsNullOrEmpty(TextBoxHttpSharingName.Text) == false)
                callString = callString.Replace("<Freigabename>", TextBoxHttpSharingName.Text);
            callString = callString.Replace("<Passwort>", TextBoxHttpPassword.Text);
            // Two sample URLs share one query string: one for the plain-text endpoint and one for
            // the XML endpoint.
            TextBoxHttpUrl.Text = Resources.Resource.CONFIG_FUNCTION_EDIT_FUNCTION_RETURN_VALUE_SIMPLE_TEXT + ":";
            TextBoxHttpUrl.Text += "http://<host>/M2M/Core-HTTP/CallFunction.aspx" + callString + "\n";
            TextBoxHttpUrl.Text += Resources.Resource.CONFIG_FUNCTION_EDIT_FUNCTION_RETURN_VALUE_XML + ":\n";
            TextBoxHttpUrl.Text += "http://<host>/M2M/Core-HTTP/CallFunction.asmx/XML" + callString;                
            
            // If the request has no host, the literal "<host>" placeholder stays in the text.
            if (!string.IsNullOrEmpty(Request.Url.Host))
                TextBoxHttpUrl.Text = TextBoxHttpUrl.Text.Replace("<host>", Request.Url.Host);

            //Cloud Function  Access
            CheckBoxCloudRemoteFunction.Checked = hba.ReadBooleanText("CloudRemoteFunctionEnabled", "false");
            TextBoxCloudRemoteFunctionPassword.Text = hba.ReadText("CloudRemoteFunctionPassword");
            HBCloudSync cloudSync = new HBCloudSync(GlobalParameters.HouseBaseRoot);
            // The cloud URL is built from the CloudRemoteFunctionsUrl app setting, the house base
            // GUID, the function name and the cloud password.
            TextBoxCloudRemoteFunctionUrl.Text = string.Format("{0}/Run/{1}/{2}?password={3}&p1=3&p2=&p3=&p4=&p5=",
                                                               WebConfigurationManager.AppSettings["CloudRemoteFunctionsUrl"], GetHouseBaseGuid(), TextBoxFunctionName.Text, TextBoxCloudRemoteFunctionPassword.Text);
            
        }
    }

    /// <summary>
    /// Returns the GUID from the session when it is present and not empty. Otherwise it reads the
    /// GUID from the house base root.
    /// </summary>
    private string GetHouseBaseGuid()
    {
        string guid = GlobalParameters.GetFromSession("HouseBaseGuid");
        if (String.IsNullOrEmpty(guid))
        {
            HBCloudSync hbcSync = new HBCloudSync(GlobalParameters.HouseBaseRoot);
            return hbcSync.HouseBaseGuid;
        }
        else
        {
            return guid;
        }
    }
    protected void ButtonBackClicked(object sender, EventArgs e)
    {
        Response.Redirect("Functions.aspx");
    }
    protected void ButtonSaveClicked(object sender, EventArgs e)
    {

        // The right is checked again at save time, because removing the button in Page_Load only
        // affects what is rendered.
        SecurityHelper.CheckRight("Function_Edit");

        if (ValidateInput() == false)
            return;

        // Keys match those read in Initialize. Check box states are stored through
        // bool.ToString(), as "True" or "False".
        HouseBaseAccess hba = GetHouseBaseAccess();
        hba.WriteText("Description", TextBoxDescription.Text);
        hba.WriteText("Par1_Description", TextBoxP1.Text);
        hba.WriteText("Par2_Description", TextBoxP2.Text);
        hba.WriteText("Par3_Description", TextBoxP3.Text);
        hba.WriteText("Par4_Description", TextBoxP4.Text);
        hba.WriteText("Par5_Description", TextBoxP5.Text);
        hba.WriteText("Prg", Prg.Text);
        hba.WriteText("RemoteEnabled", CheckBoxRemoteFunction.Checked.ToString());
        hba.WriteText("RemoteKey", TextBoxRemoteKey.Text);
        hba.WriteText("Password", TextBoxPassword.Text);
        hba.WriteText("ParametersCustomHtml", TextBoxParametersCustomHtml.Text);
        hba.WriteText("ParametersCustomWidth", TextBoxParametersCustomWidth.Text);
        hba.WriteText("ParametersCustomHeight", TextBoxParametersCustomHeight.Text);

        hba.WriteText("HttpEnabled", CheckBoxHttpEnable.Checked.ToString());
        hba.WriteText("HttpSharingName", TextBoxHttpSharingName.Text);
        hba.WriteText("HttpPassword", TextBoxHttpPassword.Text);
        hba.WriteText("HttpIpAddresses", TextBoxHttpIpAddresses.Text);

        hba.WriteText("CloudRemoteFunctionEnabled", CheckBoxCloudRemoteFunction.Checked.ToString());
        hba.WriteText("CloudRemoteFunctionPassword", TextBoxCloudRemoteFunctionPassword.Text);

        Response.Redirect("Functions.aspx");
    }

    /// <summary>
    /// Validierung
    /// </summary>
    private bool ValidateInput()
    {
        // Collects every failing rule as a message followed by "<br/>". The input counts as valid
        // only if no message was added.
        LiteralValidation.Text = string.Empty;

        if (string.IsNullOrEmpty(TextBoxFunctionName.Text))
            LiteralValidation.Text += Resources.Resource.CONFIG_FUNCTION_EDIT_FUNCTION_MSG_ERROR_FUNCTION_NAME_EMPTY + "<br/>";
        else
        {
            // For a new function, an existing folder with the same name means the name is already
            // taken.
            if (Request.QueryString["function"] == "new" && Directory.Exists(GetHouseBaseAccess().HauseBasePath))
                LiteralValidation.Text += Resources.Resource.CONFIG_FUNCTION_EDIT_FUNCTION_MSG_ERROR_FUNCTION_NAME_EXISTS + "<br/>";
        }

        // Trim makes a key made only of spaces count as empty.
        if (CheckBoxRemoteFunction.Checked && string.IsNullOrEmpty(TextBoxRemoteKey.Text.Trim()))
            LiteralValidation.Text += Resources.Resource.CONFIG_FUNCTION_EDIT_FUNCTION_MSG_ERROR_FUNCTION_REMOTE_KEY_EMPTY + "<br/>";
        if (CheckBoxHttpEnable.Checked && string.IsNullOrEmpty(TextBoxHttpSharingName.Text.Trim()))
            LiteralValidation.Text += Resources.Resource.CONFIG_FUNCTION_EDIT_FUNCTION_MSG_ERROR_FUNCTION_ACCESS_NAME_EMPTY + "<br/>"; ;

        // The validation row is shown only when there are messages and is hidden otherwise.
        tr_validation.Attributes["style"] = !string.IsNullOrEmpty(LiteralValidation.Text) ? string.Empty : "display:none";
        return string.IsNullOrEmpty(LiteralValidation.Text);
    }

    /// <summary>
    /// Gets tle hausbase access to the crrent function
    /// </summary>
    private HouseBaseAccess GetHouseBaseAccess()
    {
        // GetFullPath resolves ".." segments, so a name such as "..\\x" ends up outside the
        // functions folder and is rejected with HTTP 400.
        string functionPath = Visi2Helper.HouseBasePath + HBA_PATH + TextBoxFunctionName.Text;
        string fullBasePath = Path.GetFullPath(Visi2Helper.HouseBasePath + HBA_PATH);
        // The trailing separator stops a sibling folder whose name merely starts with the same
        // text, such as "FunctionsX", from passing the prefix test.
        if (!fullBasePath.EndsWith(Path.DirectorySeparatorChar.ToString()))
            fullBasePath += Path.DirectorySeparatorChar;
        string fullFunctionPath = Path.GetFullPath(functionPath);
        if (!fullFunctionPath.StartsWith(fullBasePath, StringComparison.OrdinalIgnoreCase))
            throw new HttpException(400, "Invalid function name.");
        // The access object gets the path as built, not the normalized full path.
        return new HouseBaseAccess(functionPath);
    }
}
