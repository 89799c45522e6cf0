/*
 * Edits one calendar entry held as a semicolon-separated row: date, then hour:minute, then a
 * function name, then up to five function parameters. Page_Init fills the hour, minute and
 * function lists, splits the row assigned through CsvRow, selects the matching values and keeps
 * the parameters URL-encoded in hidden fields. The CsvRow getter rebuilds a row from the current
 * selections, and ReadOnly switches the inputs and the delete button on or off. The parameter
 * button opens a popup that gets the hidden field values and their client IDs, and the delete
 * button raises DeleteClicked for the host. CsvRow should be assigned before initialization,
 * because Page_Init reads the stored row.
 */
using System;
using System.Linq;
using System.Web.UI;
using System.IO;
using System.Web;
using InterfacesAndClasses;

public partial class Panels_Computer_Assistants_Calendar_CalendarEntryControl : System.Web.UI.UserControl
{
    public event EventHandler DeleteClicked;


    #region Page loading

    /// <summary>
    /// Initialize control.
    /// </summary>
    /// <param name="sender">Sender of event.</param>
    /// <param name="e">Event arguments.</param>
    protected void Page_Init(object sender, EventArgs e)
    {
        // Hours are added in ascending order so that a list index equals its hour, which lets the
        // parsed hour below be used directly as SelectedIndex.
        for (int i = 0; i < 24; i++ )
        {
            ListBoxHour.Items.Add(new System.Web.UI.WebControls.ListItem(i.ToString("00")));
        }

        for (int i = 0; i < 60; i++)
        {
            ListBoxMinute.Items.Add(new System.Web.UI.WebControls.ListItem(i.ToString("00")));
        }

        InitFunctions();

        // Example: the row "d;07:45;Lamp;on" gives "07:45" at index 1, which selects hour index 7
        // and minute index 45; if a part fails to parse, TryParse leaves 0 and the first entry is
        // selected.
        if (CsvRowSplitted.Length > 1)
        {
            this.TextBoxDate.Text = CsvRowSplitted[0];
            {
                int hour;
                int.TryParse(
                    this.CsvRowSplitted[1].Substring(0, this.CsvRowSplitted[1].IndexOf(":")),
                    out hour);
                this.ListBoxHour.SelectedIndex = hour;
            }
            {
                int minute;
                int.TryParse(
                    this.CsvRowSplitted[1].Substring(this.CsvRowSplitted[1].IndexOf(":") + 1),
                    out minute);
                this.ListBoxMinute.SelectedIndex = minute;
            }
        }

        if (this.CsvRowSplitted.Length > 2)
        {
            // The function name is matched case-insensitively after trimming; an unknown name
            // leaves the list's default selection in place.
            var listItem = this.ListBoxFunctions.Items.Cast<System.Web.UI.WebControls.ListItem>().Where(w => w.Value.ToLower() == this.CsvRowSplitted[2].Trim().ToLower()).FirstOrDefault();
            if (listItem != null)
            {
                this.ListBoxFunctions.SelectedValue = listItem.Value;
            }
        }

        // Each parameter position is copied only when the row is long enough to contain it, so
        // missing trailing parameters keep the hidden field's existing value.
        if (this.CsvRowSplitted.Length >= 4)
        {
            this.HiddenFieldP1.Value = Visi2Helper.UrlEncode(this.CsvRowSplitted[3]);
        }
        if (this.CsvRowSplitted.Length >= 5)
        {
            this.HiddenFieldP2.Value = Visi2Helper.UrlEncode(this.CsvRowSplitted[4]);
        }
        if (this.CsvRowSplitted.Length >= 6)
        {
            this.HiddenFieldP3.Value = Visi2Helper.UrlEncode(this.CsvRowSplitted[5]);
        }
        if (this.CsvRowSplitted.Length >= 7)
        {
            this.HiddenFieldP4.Value = Visi2Helper.UrlEncode(this.CsvRowSplitted[6]);
        }
        if (this.CsvRowSplitted.Length >= 8)
        {
            this.HiddenFieldP5.Value = Visi2Helper.UrlEncode(this.CsvRowSplitted[7]);
        }

        // Index 0 is the empty placeholder or the no-functions note, so the parameter button shows
        // only when a real function is selected.
        this.ButtonParameter.Visible = this.ListBoxFunctions.SelectedIndex > 0;

        // The script key includes the ClientID so every instance of this control on a page
        // registers its own datepicker.
        ScriptManager.RegisterStartupScript(this, this.GetType(), "datepicker" + this.ClientID, "$('#" + TextBoxDate.ClientID + "').datepicker();", true);

    }


    protected void Page_Load(object sender, System.EventArgs e)
    {
        this.UpdateReadOnly();
    }

    /// <summary>
    /// Also called from the ReadOnly setter, so a change applies immediately and is applied again
    /// on every load.
    /// </summary>
    private void UpdateReadOnly()
    {
        this.ListBoxFunctions.Enabled = !ReadOnly;
        this.TextBoxDate.Enabled = !ReadOnly;
        this.ListBoxHour.Enabled = !ReadOnly;
        this.ListBoxMinute.Enabled = !ReadOnly;

        this.ButtonParameter.Visible = this.ListBoxFunctions.SelectedIndex > 0;
        this.ButtonDelete.Visible = !this.readOnly;
    }

    private void InitFunctions()
    {
        // Every subdirectory of this folder is offered as one function, listed by its folder name.
        String functions = Path.Combine(Visi2Helper.HouseBasePath, "Controls" ,"Functions","Functions");

        if (!Directory.Exists(functions))
        {
            this.ListBoxFunctions.Items.Add("- " + Resources.Resource.NO_FUNCTIONS + " -");
            return;
        }

        // The empty first item stands for no function and is what the SelectedIndex > 0 checks
        // exclude.
        this.ListBoxFunctions.Items.Add(String.Empty);

        foreach (String function in Directory.GetDirectories(functions))
        {
            String functionName = Path.GetFileName(function);
            if (!String.IsNullOrEmpty(functionName))
                this.ListBoxFunctions.Items.Add(functionName);
        }
    }

    private String[] CsvRowSplitted
    {
        get
        {
            // The stored row is split again on every access rather than cached.
            return this.csvRow.Split(";".ToCharArray());
        }
    }

    public String CsvRow
    {
        get
        {
            {
                // Example: date "d", 07, 45, function "Lamp", P1 "on" and other parameters empty
                // gives "d;07:45;Lamp;on;;;;", trimmed to "d;07:45;Lamp;on"; with no function
                // chosen the row stays "d;07:45;;".
                String result = this.TextBoxDate.Text + ";"
                                + this.ListBoxHour.SelectedValue + ":"
                                + this.ListBoxMinute.SelectedValue + ";"
                                + this.ListBoxFunctions.SelectedValue + ";";

                if (this.ListBoxFunctions.SelectedIndex > 0)
                {
                    result += Visi2Helper.UrlDecode(this.HiddenFieldP1.Value) + ";";
                    result += Visi2Helper.UrlDecode(this.HiddenFieldP2.Value) + ";";
                    result += Visi2Helper.UrlDecode(this.HiddenFieldP3.Value) +  ";";
                    result += Visi2Helper.UrlDecode(this.HiddenFieldP4.Value) + ";";
                    result += Visi2Helper.UrlDecode(this.HiddenFieldP5.Value);
                    // Removes all trailing semicolons, so empty trailing parameters disappear and
                    // the length checks in Page_Init skip them on the next load.
                    result = result.TrimEnd(";".ToCharArray());
                }

                return result;
            }
        }
        set
        {
            this.csvRow = value;
        }
    }

    private String csvRow;

    public bool ReadOnly
    {
        get { return readOnly; }
        set 
        { 
            readOnly = value;
            this.UpdateReadOnly();
        }
    }

    private bool readOnly;

    #endregion
    #region Events

    protected void ButtonParameterClicked(Object sender, EventArgs e)
    {
        // The hidden fields' client IDs are passed so the popup can write edited parameter values
        // back into this control, and the read-only flag is passed so the popup can honour it.
        String url = "../../../Computer/Assistants/Calendar/PopUpEditFunctionParameters.aspx?function=" + Visi2Helper.UrlEncode(this.ListBoxFunctions.SelectedValue) +
                            "&dateandtime=" + Visi2Helper.UrlEncode(this.TextBoxDate.Text + " " + this.ListBoxHour.SelectedValue + ":" + this.ListBoxMinute.SelectedValue) +
                            "&p1=" + Visi2Helper.UrlEncode(this.HiddenFieldP1.Value) +
                            "&p2=" + Visi2Helper.UrlEncode(this.HiddenFieldP2.Value) +
                            "&p3=" + Visi2Helper.UrlEncode(this.HiddenFieldP3.Value) +
                            "&p4=" + Visi2Helper.UrlEncode(this.HiddenFieldP4.Value) +
                            "&p5=" + Visi2Helper.UrlEncode(this.HiddenFieldP5.Value) +
                            "&p1id=" + this.HiddenFieldP1.ClientID +
                            "&p2id=" + this.HiddenFieldP2.ClientID +
                            "&p3id=" + this.HiddenFieldP3.ClientID +
                            "&p4id=" + this.HiddenFieldP4.ClientID +
                            "&p5id=" + this.HiddenFieldP5.ClientID +
                            "&readonly=" + this.ReadOnly;

        HouseBaseAccess hrd = new HouseBaseAccess(Path.Combine(Visi2Helper.HouseBasePath, "Controls","Functions","Functions", this.ListBoxFunctions.SelectedValue));
        int width = 530;
        int height = 330;

        // The popup defaults to 530 by 330 unless the selected function's folder supplies custom
        // parameter dimensions.
        if (hrd.Exists())
        {
            width = hrd.ReadIntegerText("ParametersCustomWidth", 530);
            height = hrd.ReadIntegerText("ParametersCustomHeight", 330);
        }

        String jsString = "showPopUp('" + url + "', " + width.ToString() + ", " + height.ToString() + ");";

        // The key is fixed and registered on the page, so within one request a second registration
        // from another entry is ignored.
        ScriptManager.RegisterStartupScript(this.Page, this.Page.GetType(), "popupeditfunctionparams", jsString, true);
    }

    protected void ListBoxFunctionsIndexChanged(Object sender, EventArgs e)
    {
        this.ButtonParameter.Visible = this.ListBoxFunctions.SelectedIndex > 0;
        this.UpdateReadOnly();
    }

    protected void ButtonDeleteClicked(Object sender, EventArgs e)
    {
        // The event is raised with this control as sender so the host can tell which entry should
        // be removed.
        if (DeleteClicked != null)
            DeleteClicked(this, e);
    }

    #endregion

}
