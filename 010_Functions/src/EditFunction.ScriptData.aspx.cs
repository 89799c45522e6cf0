/*
 * Code-behind for a page that edits one entry of the global script data. On the first request
 * Page_Load loads the script data, reads settings from XMLDefFile, takes an ID from the query
 * string and fills the form through EditIDIndex. The ID is kept in view state across postbacks, so
 * ButtonSaveClicked knows which entry to write. A zero ID means a new entry, and the save handler
 * then derives the next ID from the loaded data. Saving reloads the data, writes every form field
 * into the entry, saves, calls NotifyModuleInstances and returns to FunctionList.aspx.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.HtmlControls;
using InterfacesAndClasses;
using System.Data.Odbc;
using System.Collections.Generic;
using HouseBaseData;
using System.Xml.Serialization;

public partial class Panels_Computer_Assistants_Functions_EditFunction : System.Web.UI.Page
{
    /// <summary>
    /// The ID being edited is stored in view state so that it survives the postback from the save
    /// button. It reads as 0 when nothing is stored, and the save handler treats 0 as a new entry.
    /// </summary>
    private int IDinScriptEdit
    {
        get { return ViewState["IDinScriptEdit"] != null ? (int)ViewState["IDinScriptEdit"] : 0; }
        set { ViewState["IDinScriptEdit"] = value; }
    }
    private ScriptsDataType Data = null;

    #region Webseiten Initialisierung

    /// <summary>
    /// Everything runs only on the first request. On postbacks the controls keep their values, and
    /// IDinScriptEdit comes back from view state.
    /// </summary>
    protected void Page_Load(object sender, EventArgs e)
    {
        try {
            if (!IsPostBack) {
                #region Lade alle globalen Skriptdaten
                // ---------------------------------------------------------------------------------
                Scriptdata_Load();
                #endregion

                ProjectFile Settings = new ProjectFile();
                // The style is applied and the ID is read only when Deserialize returns 0.
                // ShowHide still runs if settings fail to load.
                if (Settings.Deserialize(XMLDefFile) == 0) {
                    setPageStyle(Settings.Style);
                    
                    // ---------------------------------------------------------------------------------
                    
                    String[] a;
                    if (Request.QueryString != null) {
                        // The whole query string is split on '=', so any single parameter name is
                        // accepted. For example, "ID=7" gives ["ID","7"] and sets the ID to 7. A
                        // string with two parameters gives three parts and is ignored, leaving the
                        // ID at 0.
                        a = Request.QueryString.ToString().Split('=');
                        if (a.Length == 2) {
                            // Convert.ToInt16 throws on non-numeric text. The outer catch then
                            // logs the error and the form stays empty.
                            IDinScriptEdit = Convert.ToInt16(a[1]);
                        }
                    }

                    if (IDinScriptEdit > 0) {
                        EditIDIndex(IDinScriptEdit);
                    }
                }

                ShowHide();
            }
        }
        catch (Exception Exc) {
            // Exceptions are logged here and the page still renders, so a failed load is not
            // reported to the user except through the logger.
            EventLogger.LogAndSendMessage("Module 'Funktionenverwaltung'", "Page Load!", Exc.Message, Exc.StackTrace);
        }
    }

    #endregion

    #region Interface-Button - Zuruck

    protected void ButtonBackClicked(Object Sender, EventArgs e)
    {
        try {
            Response.Redirect("FunctionList.aspx");
        }
        catch (Exception Exc) {
            EventLogger.LogAndSendMessage("Module 'Funktionenverwaltung'", "Funktions panel --> ButtonBackClicked!", Exc.Message, Exc.StackTrace);
        }
    }

    #endregion

    #region Interface-Button - Speichern

    /// <summary>
    /// The data is loaded again before saving, so any changes written between page load and this
    /// click are the base for this save.
    /// </summary>
    protected void ButtonSaveClicked(Object Sender, EventArgs e)
    {
        try {
            // ---------------------------------------------------------------------------------
            Scriptdata_Load();

            if (IDinScriptEdit == 0) {
                // For a new entry, the ID is taken from the two-element result of
                // Scriptdata_Value(0, "ID"). A first element of 0 gives ID 1. Otherwise the second
                // element plus one is used, so ["1","12"] gives ID 13.
                String[] Value1 = Scriptdata_Value(0, "ID");
                if (Value1.Length == 2) {
                    switch (Convert.ToInt16(Value1[0])) {

                        case 0:
                            IDinScriptEdit = 1;
                            break;

                        default:
                            IDinScriptEdit = Convert.ToInt16(Value1[1])+1;
                            break;
                    }
                }
                else {
                    // A result that does not have two elements ends the save without writing
                    // anything and returns to the list.
                    Response.Redirect("FunctionList.aspx");
                    return;
                }
            }

            // lIndex is resolved after the ID is final, so a new entry is looked up by the ID just
            // assigned.
            Int32 lIndex = Scriptdata_FindID(IDinScriptEdit);

            // ---------------------------------------------------------------------------------
            // Bewertung der Eingabefelder
            TextBoxFunctionName.Text = TextBoxFunctionName.Text.Trim();
            // The name is trimmed first, so a name made only of spaces also gets the placeholder
            // text.
            if (TextBoxFunctionName.Text == "") TextBoxFunctionName.Text = "Kein Funktionsname!";

            // ---------------------------------------------------------------------------------
            // Werte übernehmen

            TextBoxFunctionName.Text = RemoveHoseChar(TextBoxFunctionName.Text);

            // Every field is written to the same index, including the ID itself. The Edit value is
            // set to "1" on each save.
            Scriptdata_SetValue(lIndex, ScriptsDataType.List.Edit, "1");
            Scriptdata_SetValue(lIndex, ScriptsDataType.List.ID, IDinScriptEdit.ToString());
            Scriptdata_SetValue(lIndex, ScriptsDataType.List.Name, TextBoxFunctionName.Text);
            Scriptdata_SetValue(lIndex, ScriptsDataType.List.Description, TextBoxDescription.Text);
            Scriptdata_SetValue(lIndex, ScriptsDataType.List.CustomP1, TextBoxP1.Text);
            Scriptdata_SetValue(lIndex, ScriptsDataType.List.CustomP2, TextBoxP2.Text);
            Scriptdata_SetValue(lIndex, ScriptsDataType.List.CustomP3, TextBoxP3.Text);
            Scriptdata_SetValue(lIndex, ScriptsDataType.List.CustomP4, TextBoxP4.Text);
            Scriptdata_SetValue(lIndex, ScriptsDataType.List.CustomP5, TextBoxP5.Text);
            Scriptdata_SetValue(lIndex, ScriptsDataType.List.Program, Prg.Text);
            Scriptdata_SetValue(lIndex, ScriptsDataType.List.RemoteFunction, CheckBoxRemoteFunction.Checked);
            Scriptdata_SetValue(lIndex, ScriptsDataType.List.RemoteKey, TextBoxRemoteKey.Text);
            Scriptdata_SetValue(lIndex, ScriptsDataType.List.RemotePassword, TextBoxPassword.Text);
            Scriptdata_SetValue(lIndex, ScriptsDataType.List.HttpAccessEnable, CheckBoxHttpEnable.Checked);
            Scriptdata_SetValue(lIndex, ScriptsDataType.List.HttpAccessSharingname, TextBoxHttpSharingName.Text);
            Scriptdata_SetValue(lIndex, ScriptsDataType.List.HttpAccessPassword, TextBoxHttpPassword.Text);
            Scriptdata_SetValue(lIndex, ScriptsDataType.List.HttpAccessAllowedIp, TextBoxHttpIpAddresses.Text);
            Scriptdata_SetValue(lIndex, ScriptsDataType.List.CloudRemoteFunction, CheckBoxCloudRemoteFunction.Checked);
            Scriptdata_SetValue(lIndex, ScriptsDataType.List.CloudRemoteFunctionPassword, TextBoxCloudRemoteFunctionPassword.Text);
            Scriptdata_SetValue(lIndex, ScriptsDataType.List.ParametersCustomHtml, TextBoxParametersCustomHtml.Text);
            Scriptdata_SetValue(lIndex, ScriptsDataType.List.ParametersCustomHeight, TextBoxParametersCustomHeight.Text);
            Scriptdata_SetValue(lIndex, ScriptsDataType.List.ParametersCustomWidth, TextBoxParametersCustomWidth.Text);

            // ---------------------------------------------------------------------------------
            Scriptdata_Save();
            NotifyModuleInstances();
            Response.Redirect("FunctionList.aspx");
        }
        catch (Exception Exc) {
            EventLogger.LogAndSendMessage("Module 'Funktionenverwaltung'", "Funktions panel --> ButtonSaveClicked!", Exc.Message, Exc.StackTrace);
        }
    }

    #endregion

    #region Präambel Privater Funktionen

    /// <summary>
    /// Each lookup passes a default as its third argument and uses element [1] of the returned
    /// array. The sizes fall back to "0" and the check boxes to "false".
    /// </summary>
    private void EditIDIndex(Int32 lID)
    {
        TextBoxFunctionName.Text = Scriptdata_Value(lID, ScriptsDataType.List.Name, "")[1];
        TextBoxDescription.Text = Scriptdata_Value(lID, ScriptsDataType.List.Description, "")[1];
        TextBoxP1.Text = Scriptdata_Value(lID, ScriptsDataType.List.CustomP1, "")[1];
        TextBoxP2.Text = Scriptdata_Value(lID, ScriptsDataType.List.CustomP2, "")[1];
        TextBoxP3.Text = Scriptdata_Value(lID, ScriptsDataType.List.CustomP3, "")[1];
        TextBoxP4.Text = Scriptdata_Value(lID, ScriptsDataType.List.CustomP4, "")[1];
        TextBoxP5.Text = Scriptdata_Value(lID, ScriptsDataType.List.CustomP5, "")[1];
        Prg.Text = Scriptdata_Value(lID, ScriptsDataType.List.Program, "")[1];
        TextBoxParametersCustomHtml.Text = Scriptdata_Value(lID, ScriptsDataType.List.ParametersCustomHtml, "")[1];
        TextBoxParametersCustomHeight.Text = Scriptdata_Value(lID, ScriptsDataType.List.ParametersCustomHeight, "0")[1];
        TextBoxParametersCustomWidth.Text = Scriptdata_Value(lID, ScriptsDataType.List.ParametersCustomWidth, "0")[1];
        // Convert.ToBoolean accepts only "true" or "false", ignoring case. Other stored text
        // throws, and the exception reaches the catch in Page_Load.
        CheckBoxRemoteFunction.Checked = Convert.ToBoolean(Scriptdata_Value(lID, ScriptsDataType.List.RemoteFunction, "false")[1]);
        TextBoxRemoteKey.Text = Scriptdata_Value(lID, ScriptsDataType.List.RemoteKey, "")[1];
        TextBoxPassword.Text = Scriptdata_Value(lID, ScriptsDataType.List.RemotePassword, "")[1];
        CheckBoxHttpEnable.Checked = Convert.ToBoolean(Scriptdata_Value(lID, ScriptsDataType.List.HttpAccessEnable, "false")[1]);
        TextBoxHttpSharingName.Text = Scriptdata_Value(lID, ScriptsDataType.List.HttpAccessSharingname, "")[1];
        TextBoxHttpPassword.Text = Scriptdata_Value(lID, ScriptsDataType.List.HttpAccessPassword, "")[1];
        TextBoxHttpIpAddresses.Text = Scriptdata_Value(lID, ScriptsDataType.List.HttpAccessAllowedIp, "")[1];
        CheckBoxCloudRemoteFunction.Checked = Convert.ToBoolean(Scriptdata_Value(lID, ScriptsDataType.List.CloudRemoteFunction, "false")[1]);
        TextBoxCloudRemoteFunctionPassword.Text = Scriptdata_Value(lID, ScriptsDataType.List.CloudRemoteFunctionPassword, "")[1];

        // The display-only call string joins the processed project name and the ID with a '+'. It
        // is rebuilt from lID on each edit load, is not saved, and is never set for a new entry.
        TextBoxCloudRemoteFunctionUrl.Text = "POST https://cloud.vendor.example/api/function/call/" + RemoveHoseChar(ProjectName) + "+" + lID + " Httpbody: {\"request\":{\"password\":\"\",\"inputs\":[true,true,true,true,true]}}";
    }

    #endregion

    /// <summary>
    /// This ties the visibility of the three option rows to their check boxes. It is called only on
    /// the first request in this code.
    /// </summary>
    private void ShowHide()
    {
        try {
            ScriptRunner.ShowHide(TrRemoteFunction, CheckBoxRemoteFunction);
            ScriptRunner.ShowHide(TrHttpAccess, CheckBoxHttpEnable);
            ScriptRunner.ShowHide(TrCloudRemoteFunction, CheckBoxCloudRemoteFunction);
        }
        catch (Exception Exc) {
            // A failure is shown to the user through LiteralValidation and also logged. Earlier
            // messages are kept because the text is appended.
            LiteralValidation.Text += Exc.Message + "<br>";
            EventLogger.LogAndSendMessage("Module 'Eventmanager'", "ShowHide", Exc.Message, Exc.StackTrace);
        }
    }

}
