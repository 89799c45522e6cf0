/*
 * Edits the configuration of a panel page, with behaviour chosen by the string in
 * Daten.globalObjectTyp. On the first load, type 8192 hides the F3 and PDA F3 pickers, and before
 * rendering Page_PreRender either fills the pickers and default labels (8192) or shows radix data
 * (512, 1024). When Save is pressed, Save_Click walks the form's direct child controls, turns
 * their values into a list of ControlData records and hands them to SubmitConfiguration.
 * SubmitConfiguration first asks the database whether the panel may be saved and then writes each
 * record as XML through a stored procedure. ReadControlElements fills the shared controlElements
 * list, which both the save path and PreRender read for type 8192.
 */
using System;
using System.Data;
using System.Data.SqlClient;
using System.Drawing;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using SELTAVEL;
using System.Text;
using System.Collections.Generic;
using HB_Base_Kit;

public partial class Panels_Computer_Video_EditConfig : System.Web.UI.Page
{
    protected void Page_Load(object sender, EventArgs e)
    {
        // Runs only on the first request, so a postback leaves the visibility chosen here to the
        // page's view state.
        if (!IsPostBack)
        {
            HBData.GetInformation();
            if (Daten.globalObjectTyp == "8192")
            {
                LabelF3.Visible = false;
                ListBoxPanelF3.Visible = false;
                LabelPda.Visible = false;
                ListBoxPanelPdaF3.Visible = false;
            }
        }
    }
    /// <summary>
    /// Records start with Save itself set to "true", so the stored configuration always contains at
    /// least that one entry even when the form yields nothing else.
    /// </summary>
    protected void Save_Click(object sender, EventArgs e)
    {
        List<ControlData> listControlData = new List<ControlData>();
        ControlData MyControlData;
        Control MyControl;
        bool ShortcutProcessed = false;

        MyControl = Save;
        MyControlData = new ControlData();
        MyControlData.AddRecord(Daten.globalControlElementId, MyControl.ID, "true");
        // Each record is passed to the ControlData constructor before being listed, and a new
        // ControlData is started for the next record.
        listControlData.Add(new ControlData(MyControlData));

        // Loads controlElements before the loop, because the shortcut matching below needs it; for
        // other object types the list stays empty and every Button_ control falls back to
        // "Return".
        if (Daten.globalObjectTyp == "8192")
            ReadControlElements();

        // Only the direct children of MyForm are visited, so controls nested inside other
        // containers are not saved.
        foreach (Control control in MyForm.Controls)
        {
            if (control is HtmlInputHidden || control is TextBox || control is CheckBox || control is ListBox)
            {
                MyControlData = new ControlData();
                // A checkbox is recorded only when it is checked, so an unchecked box sends no
                // record at all rather than "False".
                if (control is CheckBox)
                {
                    CheckBox MyCheck = (CheckBox)control;
                    if (MyCheck.Checked)
                    {
                        MyControlData.AddRecord(Daten.globalControlElementId, MyCheck.ID, MyCheck.Checked.ToString());
                        listControlData.Add(new ControlData(MyControlData));
                        MyControlData = new ControlData();
                    }
                }
                else
                {
                    MyControlData.AddRecord(Daten.globalControlElementId, control.ID, getValueString(control));
                    listControlData.Add(new ControlData(MyControlData));
                    MyControlData = new ControlData();
                }

                // Both "Button_XX" controls and hidden inputs also get a shortcut, label and
                // action record; characters 7 and 8 of the ID name the key, so "Button_F3" gives
                // "F3".
                if (control.ID.Substring(0, 7) == "Button_" || control is HtmlInputHidden)
                {
                    ShortcutProcessed = false;
                    
                    if (controlElements.Count > 0)
                    {
                        foreach (string[] element in controlElements)                    
                        {
                            // A control matches an element whose id equals that two-character key,
                            // unless the element's looked-up description is "CheckPunktWindow";
                            // the first match wins because of the break.
                            if (element[0] == control.ID.Substring(7,2) && element[1] != "CheckPunktWindow")
                            {
                                ShortcutProcessed = true;
                                // A matched F3 key is stored as "F0", while any other match stores
                                // the element id, for example "F4" for Button_F4.
                                if (control.ID.Substring(7,2) == "F3")
                                    MyControlData.AddRecord(Daten.globalControlElementId, control.ID, "F0");
                                else
                                    MyControlData.AddRecord(Daten.globalControlElementId, control.ID, element[0]);
                                listControlData.Add(new ControlData(MyControlData));
                                break;
                            }
                        }
                    }
                    // Hidden inputs with no match add nothing here; only Button_ controls fall
                    // back to the value "Return".
                    if (control.ID.Substring(0, 7) == "Button_" && !ShortcutProcessed)
                    {
                        MyControlData.AddRecord(Daten.globalControlElementId, control.ID, "Return");
                        listControlData.Add(new ControlData(MyControlData));
                    }
                    MyControlData = new ControlData();
                    // Stores the label under the ID with "Button" replaced by "Label", so
                    // Button_F3 becomes Label_F3, while a hidden input keeps its own ID.
                    MyControlData.AddRecord(Daten.globalControlElementId, control.ID.ToString().Replace("Button", "Label"), getValueString2(control));
                    listControlData.Add(new ControlData(MyControlData));

                    HtmlInputHidden MyHidden = new HtmlInputHidden();
                    MyControlData = new ControlData();
                    // The action for F3 is taken from the hidden input named "Action_" plus the
                    // text of Prg_F3; with several names joined by "|", each is looked up in turn
                    // and only the last one's value is kept, so "A|B" stores the value of Action_B
                    // under Action_F3.
                    if (control.ID == "Button_F3")
                    {
                        if (Prg_F3.Text.Contains("|"))
                        {
                            string tempString = Prg_F3.Text;
                            List<string> sMeasureSplit = HBData.splitString(tempString, '|');
                            foreach (string sSplit in sMeasureSplit)
                            {
                                MyHidden.Value = (this.FindControl("Action_" + sSplit) as HtmlInputHidden).Value;
                            }
                        }
                        else
                        {
                            MyHidden.Value = (this.FindControl("Action_" + Prg_F3.Text) as HtmlInputHidden).Value;
                        }
                        MyControlData.AddRecord(Daten.globalControlElementId, (control.ID.Replace("Button", "Action")), MyHidden.Value);
                        listControlData.Add(new ControlData(MyControlData));
                    }
                    // Same lookup as for F3, using Prg_F4 and storing the result under Action_F4.
                    if (control.ID == "Button_F4")
                    {
                        if (Prg_F4.Text.Contains("|"))
                        {
                            string tempString = Prg_F4.Text;
                            List<string> sMeasureSplit = HBData.splitString(tempString, '|');
                            foreach (string sSplit in sMeasureSplit)
                            {
                                MyHidden.Value = (this.FindControl("Action_" + sSplit) as HtmlInputHidden).Value;
                            }
                        }
                        else
                        {
                            MyHidden.Value = (this.FindControl("Action_" + Prg_F4.Text) as HtmlInputHidden).Value;
                        }
                        MyControlData.AddRecord(Daten.globalControlElementId, (control.ID.Replace("Button", "Action")), MyHidden.Value);
                        listControlData.Add(new ControlData(MyControlData));
                    }
                }
            }
        }
        // forceSave is always true from this page, so the database call receives ForceSave = 1.
        SubmitConfiguration(Daten.globalPanelId, listControlData, true);
        // When the object type is 8192, the reload script below gets its own key, beside "saved".
        RegisterStartupScript("saved", "<script>alert('saved')</script>");
        if (Daten.globalObjectTyp == "8192")
        {
            string script = "<script language=\"javascript\">" + "top.main_left.location.href=\"../../controller.aspx?P1=" + Daten.globalPanelId + "&P12=" + Daten.globalPageId + "&P99=Y\";";
            script = script + "top.frames['main_right'].location.replace('EditConfig.aspx?P99=Y&P1=" + Daten.globalPanelId + "&P3=" + Daten.globalObjectId + "&P12=" + Daten.globalPageId + "');</script>";
            RegisterStartupScript("reload", script);
        }
    }
    /// <summary>
    /// Returns the value that each supported control type would submit, and an empty string for any
    /// other control; for a ListBox this is the selected item's value, not its text.
    /// </summary>
    protected string getValueString(Control _Control)
    {
        string _value = "";

        if (_Control is TextBox)
        {
            _value = (_Control as TextBox).Text;
        }
        if (_Control is HtmlInputHidden)
        {
            _value = (_Control as HtmlInputHidden).Value;
        }
        if (_Control is CheckBox)
        {
            _value = (_Control as CheckBox).Checked.ToString();
        }
        if (_Control is ListBox)
        {
            _value = (_Control as ListBox).SelectedValue;
        }

        return _value;
    }

    /// <summary>
    /// Returns an empty string for anything but a hidden input, and a hidden value of two
    /// characters or fewer is returned unchanged.
    /// </summary>
    protected string getValueString2(Control _Control)
    {
        string _value = "";

        if (_Control is HtmlInputHidden)
        {
            _value = (_Control as HtmlInputHidden).Value;
            if (_value.Length > 2)
            {
                if (_value.Substring(0, 1) == "&__")
                {
                    int index = _value.IndexOf(Convert.ToChar(38), 1);
                    _value = _value.Substring(1, index);
                }
                // Takes four characters starting 32 past the start of "EditPointer.aspx?P99=" (a
                // 21-character marker), so a marker found at index 10 yields characters 42 to 45.
                _value = _value.Substring(_value.IndexOf("EditPointer.aspx?P99=") + 32, 4);
            }
        }

        return _value;
    }

    /// <summary>
    /// Makes one database call to check or prepare the save, then one call for each ControlData
    /// record, closing the connection after each call and reopening it when globalConnectionOpen
    /// reports it closed.
    /// </summary>
    protected void SubmitConfiguration(int panelId, List<ControlData> listControlData, bool forceSave)
    {
        if (globalConnectionOpen == false)
        {
            OpenDB();
        }

        int forceSaveFlag = 0;
        if (forceSave)
        {
            forceSaveFlag = 1;
        }

        SqlCommand cmd = new SqlCommand("PT_SUBMIT_PANEL_CONFIG", globalConnection);
        cmd.CommandType = CommandType.StoredProcedure;
        cmd.Parameters.AddWithValue("@iPanelId", panelId);
        cmd.Parameters.AddWithValue("@iProfileId", Daten.globalActiveProfileId);
        cmd.Parameters.AddWithValue("@ForceSave", forceSaveFlag);

        // The session must hold an int under "SessionId"; the cast fails on a missing or
        // differently typed entry.
        int sessionId = (int)HttpContext.Current.Session["SessionId"];
        cmd.Parameters.AddWithValue("@iSessionId", sessionId);

        SqlParameter returnParam = cmd.Parameters.Add("@RETURN_VALUE", SqlDbType.Int);
        returnParam.Direction = ParameterDirection.Output;

        SqlParameter outputParam = cmd.Parameters.Add("@oStatus", SqlDbType.Int);
        outputParam.Direction = ParameterDirection.Output;

        cmd.ExecuteNonQuery();
        globalConnection.Close();

        // A status of 1 from PT_SUBMIT_PANEL_CONFIG stops the save: the message is shown and none
        // of the control records are written.
        int status = (int)outputParam.Value;
        if (status == 1)
        {
            String MessageText = GetGlobalResourceObject("Resource", "MESSAGE_CFG_JMP_F3").ToString();
            // The message text is used as the script key as well as the alert text.
            RegisterStartupScript(MessageText,
                        "<script>alert('" + MessageText + "')</script>");
            return;
        }

        foreach (ControlData cd in listControlData)
        {
            if (globalConnectionOpen == false)
            {
                OpenDB();
            }

            cmd = new SqlCommand("PT_SET_PANEL_CONTROL_PROPERTIES2", globalConnection);
            cmd.CommandType = CommandType.StoredProcedure;
            cmd.Parameters.AddWithValue("@iPanelId", panelId);

            StringBuilder sb = new StringBuilder();
            // Each record's properties become one XML document in the seltavel namespace, with
            // names and values passed through sqlDBValue and the key written as ControlId.
            sb.Append("<controlProperties xmlns='urn:www.seltavel.com'>");
            foreach (string key in cd.GetKeys())
            {
                string storedValue = sqlDBValue(cd.ControlPropertyValueGet(key));
                string storedKey = sqlDBValue(cd.ControlPropertyNameGet(key));
                sb.Append("<controlProperty ");
                sb.Append("ControlId='" + key + "' ");
                sb.Append("ControlPropertyName='" + storedKey + "' ");
                sb.Append("ControlPropertyValue='" + storedValue + "'");
                sb.Append("/>");
            }
            sb.Append("</controlProperties>");

            cmd.Parameters.AddWithValue("@ControlProperties", sb.ToString());

            int profileId = Daten.globalActiveProfileId;
            cmd.Parameters.AddWithValue("@iProfileId", profileId);

            status = (int)cmd.ExecuteNonQuery();
            globalConnection.Close();
        }

        // The request goes on: Save_Click then registers the saved alert and, for type 8192, the
        // reload of both frames.
    }

    /// <summary>
    /// Each entry holds the control element id, its description looked up for the current language
    /// and its type id, in that order; Save_Click and PreRender read positions 0 and 1.
    /// </summary>
    public List<string[]> controlElements = new List<string[]>();
    /// <summary>
    /// Each entry pairs a control element id with its script, filled in the same pass as
    /// controlElements.
    /// </summary>
    public List<string[]> actionElements = new List<string[]>();

    // Save_Click (before PreRender) and PreRender both need the page's elements; they are read
    // once per request.
    private void ReadControlElements()
    {
        // An already filled list is reused, so a second call in the same request makes no database
        // call.
        if (controlElements.Count > 0) return;
        if (globalConnectionOpen == false) OpenDB();
        using (SqlCommand cmd = new SqlCommand(
        "PT_GET_PANEL_CONTROL_ELEMENTS",
        globalConnection))
        {
            cmd.CommandType = CommandType.StoredProcedure;
            cmd.Parameters.AddWithValue("@iPageId", Daten.globalPageId);
            cmd.Parameters.AddWithValue("@iLanguage", Daten.globalLanguage);
            using (SqlDataReader myReader = cmd.ExecuteReader())
            {
                while (myReader.Read())
                {
                    string key1;
                    // Translates the element's description key into the current language; the key
                    // returned through key1 is not used.
                    string Result0 = HBData.LookupWord("Beschreibung.PageId", Daten.globalLanguage, myReader["ControlElementDescriptionKey"].ToString(), out key1);
                    string[] newElement = { myReader["ControlElementId"].ToString(), Result0 ,myReader["ControlElementTypeId"].ToString()};

                    controlElements.Add(newElement);
                    string[] actionElement = { myReader["ControlElementId"].ToString(), myReader["ControlElementScript"].ToString() };
                    actionElements.Add(actionElement);
                }

            }

        }
    }
    
    
    /// <summary>
    /// Runs after any click handler, so for type 8192 it reuses the elements that Save_Click may
    /// already have loaded.
    /// </summary>
    protected void Page_PreRender(object sender, EventArgs e)
    {
        switch (Daten.globalObjectTyp)
        {
            case "4096":
                break;
            case "8196":
                Label1.Visible = false;
                TextBox1.Visible = false;
                break;
            case "512":
            case "1024":
                // Types 512 and 1024 always read the configuration of control element 4004 and
                // overwrite Daten.globalControlElementId with that id.
                Daten.globalControlElementId = 4004;
                if (globalConnectionOpen == false) OpenDB();
                globalReader = ReadData(Daten.globalControlElementId);
                string cfg_inhalt;
                HBData.GetControlConfigData(Daten.globalControlElementId, globalReader, out cfg_inhalt);
                LabelRadix.Text = HBData.DisplayRadix(-1, cfg_inhalt);
                LabelRadixDate.Text = DateTime.Now.ToShortDateString();
                globalConnection.Close();
                break;

            case "8192":
                ReadControlElements();
                if (controlElements.Count > 0)
                {
                    foreach (string[] element in controlElements)
                    {
                        // All four pickers get the same items, showing the translated description
                        // and submitting the element id.
                        ListBoxPanelF3.Items.Add(new ListItem(element[1], element[0]));
                        ListBoxPanelF4.Items.Add(new ListItem(element[1], element[0]));
                        ListBoxPanelPdaF3.Items.Add(new ListItem(element[1], element[0]));
                        ListBoxPanelPdaF4.Items.Add(new ListItem(element[1], element[0]));
                    }

                }
                String[] arrButton = { "F3","F4"};
                
                foreach (String but in arrButton)
                {
                    // Controls for each key are found by names built from it; the label is
                    // searched recursively inside MyForm, while the others are searched with
                    // FindControl on the page.
                    Control c =  this.FindControl("Button" + but);
                    Control c2 = HBData.FindControlRecursive(this.MyForm, "Label_" + but);
                    Control c3 = this.FindControl("Prg_" + but);
                    Control c4 = this.FindControl("Action_" + but);
                    ContentPlaceHolder Placeholder = (ContentPlaceHolder)this.Master.FindControl("ContentPlaceHolder2"); 

                    // Reflection reads Text, so the label may be any control type with a string
                    // Text property; an empty label takes the button's text and a grey background,
                    // lighter for an enabled button.
                    if ((string)c2.GetType().GetProperty("Text").GetValue(c2, null) == "")
                    {
                        if (c is UserControls_Button)
                        {
                            UserControls_Button userButton = (UserControls_Button)c;
                            string colorButton = "#8D8D8D";
                            if (userButton.Enabled == false )
                                colorButton = "gray";
                            c2.GetType().GetProperty("Text").SetValue(c2, userButton.Text, null);
                            c2.GetType().GetProperty("BackColor").SetValue(c2, ColorTranslator.FromHtml(colorButton), null);
                        }

                    }
                    // An empty program field defaults to "Return", matching the value Save_Click
                    // stores for an unmatched button.
                    if ((string)c3.GetType().GetProperty("Text").GetValue(c3, null) == "")
                    {
                        c3.GetType().GetProperty("Text").SetValue(c3, "Return", null);

                    }
                    if ((string)c4.GetType().GetProperty("Value").GetValue(c4, null) == "")
                    {
                        c4.GetType().GetProperty("Value").SetValue(c4, "", null);

                    }
                }

                // Calls HBData.GetInformation again after the pickers and labels are filled.
                HBData.GetInformation();

                break;
            default:
                break;
        }

    }

}
