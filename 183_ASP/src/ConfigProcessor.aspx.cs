/*
 * Provides the edit page for one processor, looked up by the "Processor" query-string value.
 * Page_Load fills the form from the processor on the first request, and MasterOnSaveClicked copies
 * the form back into it when the master page's save event fires. Executing runs that same save
 * first, starts the processor's script and then reloads the page. Deleting removes the processor
 * and returns to the list page. Every handler uses the Processor field that Page_Load sets, so
 * Page_Load must run first on each request.
 */
using System;
using System.Text.RegularExpressions;
using System.Threading;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using ScriptRunner;
using HouseBaseData;
using HouseBaseData.Controls;

public class Panels_Computer_Assistants_Processors_ConfigProcessor : Visi2PageBase, System.Web.SessionState.IRequiresSessionState
{
    protected TextBox DescTextBox;
    protected ASP.usercontrols_config_configrowcontrol_ascx ConfigRowDescription;
    protected TextBox ScanRateTextBox;
    protected ASP.usercontrols_config_configrowcontrol_ascx ConfigRowScanRate;
    protected ASP.usercontrols_config_prgeditcontrol_ascx PrgEntry;
    protected ASP.usercontrols_button_ascx ButtonExecute;
    protected ASP.usercontrols_config_configrowcontrol_ascx ConfigRowPRG;
    protected TextBox TextBoxParamter1Desc;
    protected TextBox TextBoxParamter1Value;
    protected TextBox TextBoxParamter2Desc;
    protected TextBox TextBoxParamter2Value;
    protected TextBox TextBoxParamter3Desc;
    protected TextBox TextBoxParamter3Value;
    protected TextBox TextBoxParamter4Desc;
    protected TextBox TextBoxParamter4Value;
    protected TextBox TextBoxParamter5Desc;
    protected TextBox TextBoxParamter5Value;
    protected TextBox TextBoxParamter6Desc;
    protected TextBox TextBoxParamter6Value;
    protected TextBox TextBoxParamter7Desc;
    protected TextBox TextBoxParamter7Value;
    protected TextBox TextBoxParamter8Desc;
    protected TextBox TextBoxParamter8Value;
    protected TextBox TextBoxParamter9Desc;
    protected TextBox TextBoxParamter9Value;
    protected ASP.usercontrols_config_configrowcontrol_ascx ConfigRowParameter;
    protected TextBox TextBoxLongDesc;
    protected ASP.usercontrols_config_configrowcontrol_ascx ConfigRowLongDesc;
    protected ASP.usercontrols_button_ascx ButtonDelete;
    protected ASP.usercontrols_config_configrowcontrol_ascx ConfigRowDelete;
    protected ASP.usercontrols_config_configtabcontrol_ascx ProcessorTab;

    /// <summary>
    /// Looked up again on every request in Page_Load; the handlers read and change this object.
    /// </summary>
    public HBProcessor Processor;

    /// <summary>
    /// Hides the base Master property with the concrete master page type so SaveClicked can be
    /// reached without a cast at each use.
    /// </summary>
    public new ASP.masterpages_config_master Master
    {
        get { return (ASP.masterpages_config_master)base.Master; }
    }

    protected void Page_Load(object sender, EventArgs e)
    {
        // Checked before the processor is looked up or any control is touched.
        SecurityHelper.CheckRight("CallFunction_Regelkreise");

        // The query value is URL-decoded before the name lookup; no null check follows, so a
        // missing processor surfaces at the first member access.
        Processor = HBProcessor.FindByName(Visi2Helper.UrlDecode(Request.QueryString["Processor"]), "");
        // The appended client script returns false, so clicking Delete runs the confirmation
        // instead of posting back at once.
        ButtonDelete.OnClientClick += "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resources.Resource.CONFIG_PROCESSOR_MSG_CONFIRM_DELETE) + "'); return false;";

        // Event subscriptions are not kept between requests, so the handler is attached again on
        // every load, postbacks included.
        Master.SaveClicked += MasterOnSaveClicked;

        // Only the first GET fills the form; on a postback the controls keep the user's posted
        // values, which the save handler then reads.
        if (!IsPostBack)
        {
            DescTextBox.Text = Processor.Description;
            ScanRateTextBox.Text = Processor.IntervalInSec.ToString();
            PrgEntry.Program = Processor.Prg;
            TextBoxParamter1Desc.Text = Processor.Par1Desc;
            TextBoxParamter1Value.Text = Processor.Par1;
            TextBoxParamter2Desc.Text = Processor.Par2Desc;
            TextBoxParamter2Value.Text = Processor.Par2;
            TextBoxParamter3Desc.Text = Processor.Par3Desc;
            TextBoxParamter3Value.Text = Processor.Par3;
            TextBoxParamter4Desc.Text = Processor.Par4Desc;
            TextBoxParamter4Value.Text = Processor.Par4;
            TextBoxParamter5Desc.Text = Processor.Par5Desc;
            TextBoxParamter5Value.Text = Processor.Par5;
            TextBoxParamter6Desc.Text = Processor.Par6Desc;
            TextBoxParamter6Value.Text = Processor.Par6;
            TextBoxParamter7Desc.Text = Processor.Par7Desc;
            TextBoxParamter7Value.Text = Processor.Par7;
            TextBoxParamter8Desc.Text = Processor.Par8Desc;
            TextBoxParamter8Value.Text = Processor.Par8;
            TextBoxParamter9Desc.Text = Processor.Par9Desc;
            TextBoxParamter9Value.Text = Processor.Par9;
            TextBoxLongDesc.Text = Processor.LongDesc;
        }
    }

    /// <summary>
    /// Writes every form field into the processor. Fields other than the scan rate are copied as
    /// entered without checks.
    /// </summary>
    private void MasterOnSaveClicked(object sender, EventArgs eventArgs)
    {
        Processor.Description = DescTextBox.Text;

        int Interval;
        // A failed parse leaves IntervalInSec unchanged, but the remaining fields are still saved.
        if (int.TryParse(ScanRateTextBox.Text, out Interval))
        {
            Processor.IntervalInSec = Interval;
        }
        else
        {
            //tries to get number by removing letters
            Match match = Regex.Match(ScanRateTextBox.Text, @"\d*");
            // \d* matches digits only at the start of the text, so "10s" gives "10" and an
            // interval of 10. A digit run too long for int, such as "99999999999", fails here.
            if (int.TryParse(match.Value, out Interval))
            {
                Processor.IntervalInSec = Interval;
            }
            else
            {
                // The message is formatted with Int32.MaxValue and shown in the browser through a
                // startup script.
                string errorMessage = String.Format(Resources.Resource.CONFIG_MSG_ERR_NUMBER_TOO_LARGE, Int32.MaxValue);
                ScriptManager.RegisterStartupScript(Page, GetType(), "alert", "altavioAlert('" + Visi2Helper.UrlEncode(errorMessage) + "');", true);
            }
        }

        Processor.Prg = PrgEntry.Program;
        Processor.Par1Desc = TextBoxParamter1Desc.Text;
        Processor.Par1 = TextBoxParamter1Value.Text;
        Processor.Par2Desc = TextBoxParamter2Desc.Text;
        Processor.Par2 = TextBoxParamter2Value.Text;
        Processor.Par3Desc = TextBoxParamter3Desc.Text;
        Processor.Par3 = TextBoxParamter3Value.Text;
        Processor.Par4Desc = TextBoxParamter4Desc.Text;
        Processor.Par4 = TextBoxParamter4Value.Text;
        Processor.Par5Desc = TextBoxParamter5Desc.Text;
        Processor.Par5 = TextBoxParamter5Value.Text;
        Processor.Par6Desc = TextBoxParamter6Desc.Text;
        Processor.Par6 = TextBoxParamter6Value.Text;
        Processor.Par7Desc = TextBoxParamter7Desc.Text;
        Processor.Par7 = TextBoxParamter7Value.Text;
        Processor.Par8Desc = TextBoxParamter8Desc.Text;
        Processor.Par8 = TextBoxParamter8Value.Text;
        Processor.Par9Desc = TextBoxParamter9Desc.Text;
        Processor.Par9 = TextBoxParamter9Value.Text;
        Processor.LongDesc = TextBoxLongDesc.Text;
    }

    /// <summary>
    /// After deleting, the page redirects to the list page instead of showing the removed
    /// processor.
    /// </summary>
    protected void DeleteClicked(object sender, EventArgs e)
    {
        Processor.Delete();
        Response.Redirect("Processors.aspx");
    }

    /// <summary>
    /// Saving first means the script starts with the values currently in the form, not the last
    /// saved ones.
    /// </summary>
    protected void ButtonExecute_OnClick(object sender, EventArgs e)
    {
        //1st save
        MasterOnSaveClicked(this, EventArgs.Empty);

        //2nd start
        ScriptRunnerWrapper.RunScript(Processor, null, "ProceedProcessor \"" + Processor.EntryName + "\"", null, double.MinValue);
        // Waits 1.5 seconds, then redirects to the same URL as a fresh GET, so Page_Load fills the
        // form again with the processor's current values.
        Thread.Sleep(1500);
        Response.Redirect(Request.RawUrl);
    }
}
