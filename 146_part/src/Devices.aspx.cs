/*
 * Builds the device list page: after the rights checks in Page_Load, each HBCloudDevice from
 * FindAll becomes one table row with its name, description, a colour-coded last-online time and a
 * button cell. The button cell gets a logging toggle when the device reads Analyzer_LogPossible as
 * true, and a show-log button when an analyzer log directory exists for it. Created controls carry
 * the device's EntryName in a data-entryname attribute, which the click handlers read back to know
 * which device to act on. Turning the toggle writes Analyzer_LogOn for that device and then starts
 * a postback so the rows are rebuilt.
 */
using System;
using System.Web.UI;
using System.IO;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Collections.Generic;
using HouseBaseData;
using HouseBaseData.Controls.Devices;
using Resources;
using InterfacesAndClasses;

public partial class Panels_Computer_Assistants_Devices_Devices : Visi2PageBase
{
    /// <summary>
    /// Rows are built dynamically on every request, postbacks included, so the toggle and button
    /// controls exist again when their click events are raised.
    /// </summary>
    protected void Page_Load(object sender, EventArgs e)
    {
        // The Device_Show check runs before any redirect or rendering.
        SecurityHelper.CheckRight("Device_Show");

        if (!SecurityHelper.HasRight("Device_Add"))
        {
            // Removing the new button from its parent's control collection takes it out of the
            // rendered page rather than just disabling it.
            this.ButtonNew.Parent.Controls.Remove(this.ButtonNew);
        }

        Visi2Helper.SetLastAccessed(Page, Session);

        // A device query parameter skips the list and goes straight to that device's properties
        // with Devices.aspx as the return address; the redirect ends the response, so InitDevices
        // only runs when no device is given.
        if (!string.IsNullOrEmpty(Request.QueryString["device"]))
        {
            // Wenn man ein Gerät ausgewählt hat kommt man direkt zu den Eigenschaften.
            Response.Redirect("ConfigDevice.aspx?device=" + Request.QueryString["device"] + "&BackAds=Devices.aspx");
        }

        InitDevices();
    }

    private void InitDevices()
    {
        // Rows appear in the order FindAll returns the devices.
        foreach (HBCloudDevice cloudDevice in HBCloudDevice.FindAll())
        {
            InitDevice(cloudDevice);
        }
    }


    /// <summary>
    /// Initialisiert eine Zeile für ein CloudDevice.
    /// </summary>
    /// <param name="cloudDevice"></param>
    private void InitDevice(HBCloudDevice cloudDevice)
    {
        HtmlTableRow row = new HtmlTableRow();

        HtmlTableCell nameCell = new HtmlTableCell();
        nameCell.InnerHtml = cloudDevice.ToString();
        row.Cells.Add(nameCell);

        HtmlTableCell descriptionCell = new HtmlTableCell();
        descriptionCell.InnerHtml = cloudDevice.Description;
        row.Cells.Add(descriptionCell);
            
        HtmlTableCell lastOnlineCell = new HtmlTableCell();
        // A LastOnline of DateTime.MinValue is shown as "---" and gets no colour.
        if (cloudDevice.LastOnline == DateTime.MinValue)
        {
            lastOnlineCell.InnerHtml = "---";
        }
        else
        {
            HtmlGenericControl div = new HtmlGenericControl("div");
            // The style starts as "color:" and exactly one colour name is appended below, giving
            // for example "color:green".
            div.Attributes["style"] = "color:";
            div.InnerHtml = cloudDevice.LastOnline.ToString("dd.MM.yyyy HH:mm:ss");
            lastOnlineCell.Controls.Add(div);

            DateTime lastOnlineTime = cloudDevice.LastOnline;
            // Age thresholds in minutes: up to 10 is green, up to 60 orange, anything older red; a
            // device last seen 25 minutes ago fails the first test and passes the second, so it
            // shows orange.
            if (DateTime.Now.Subtract(lastOnlineTime).TotalMinutes <= 10)
            {
                div.Attributes["style"] += "green";
            }
            else if (DateTime.Now.Subtract(lastOnlineTime).TotalMinutes <= 60)
            {
                div.Attributes["style"] += "orange";
            }
            else
            {
                div.Attributes["style"] += "red";
            }
        }
        row.Cells.Add(lastOnlineCell);

        HtmlTableCell buttonSection = new HtmlTableCell();
        buttonSection.Attributes["style"] = "width:160px";

        // Analyzer Logging
        if (cloudDevice.ReadBooleanText("Analyzer_LogPossible", false))
        {
            // LogOn/off
            buttonSection.Controls.Add(CreateLogOnOffBool(cloudDevice));
        }

        // Und wenn es ein Log gibt kann man es auch anzeigen.
        bool showLog = Directory.Exists(Path.Combine(InterfacesAndClasses.GlobalParameters.HousBaseRoot, "Log", "Analyzer_Log", "Controls_Devices_" + cloudDevice.EntryName));

        // Only the existence of the directory
        // HousBaseRoot/Log/Analyzer_Log/Controls_Devices_<EntryName> is checked, so an empty log
        // directory still shows the button.
        if (showLog)
        {
            buttonSection.Controls.Add(CreateShowLog(cloudDevice));
        }

        row.Cells.Add(buttonSection);
        

        PlaceHolderTableContent.Controls.Add(row);
    }

    /// <summary>
    /// Erzeugt den Edit-Button.
    /// </summary>
    /// <returns></returns>
    private UserControls_Button CreateEditButton(HBCloudDevice cloudDevice)
    {
        // The ID includes EntryName so each device's button is distinct, and ButtonEditClicked
        // reads data-entryname from the sender's parent to find the device.
        UserControls_Button button = (UserControls_Button)LoadControl("~/UserControls/Button.ascx");
        button.ID = "Edit" + cloudDevice.EntryName;
        button.Attributes["data-entryname"] = cloudDevice.EntryName;
        button.Width = 50;
        button.Height = 28;
        button.Symbol = "tmi-settings";
        button.SymbolColor = "Blue";
        button.SymbolSize = 13;
        button.Color = "000000";
        button.Click += new EventHandler(ButtonEditClicked);
        button.Tooltip = Resource.CONFIG_INTERFACE_BUTTON_EDIT_TOOLTIP;
        return button;
    }

    /// <summary>
    /// Erzeugt den Schalter für das Logging.
    /// </summary>
    /// <returns></returns>
    private Control CreateLogOnOffBool(HBCloudDevice cloudDevice)
    {
        HtmlGenericControl toggleSection = new HtmlGenericControl("div");
        toggleSection.Attributes["style"] = "float:left";

        // LoadControl instantiates the ascx markup; the data-entryname set here is what
        // EnableDisableLog uses to find the device.
        UserControls_Config_BoolControl boolControl = (UserControls_Config_BoolControl)LoadControl("~/UserControls/Config/BoolControl.ascx");
        boolControl.Attributes["data-entryname"] = cloudDevice.EntryName;
        boolControl.OnWidth = 40;
        boolControl.OffWidth = 40;
        boolControl.OnTextSize = "13";
        boolControl.OffTextSize = "13";
        boolControl.Click += new EventHandler(BoolControlOnClick);

        // The toggle starts at the stored Analyzer_LogOn value, and false when the device has
        // none.
        UpdateLogOnOffButton(boolControl, cloudDevice);

        toggleSection.Controls.Add(boolControl);

        return toggleSection;
    }


    private void BoolControlOnClick(object sender, EventArgs eventArgs)
    {
        // The cast relies on this handler being attached only to BoolControl instances in
        // CreateLogOnOffBool.
        UserControls_Config_BoolControl boolControl = (UserControls_Config_BoolControl)sender;
        EnableDisableLog(boolControl);
    }

    private void UpdateLogOnOffButton(UserControls_Config_BoolControl boolControl, HBCloudDevice cloudDevice)
    {
        // Nur zum anzeigen lesen
        bool logOn = cloudDevice.ReadBooleanText("Analyzer_LogOn", false);
        boolControl.BoolValue = logOn;
    }

    /// <summary>
    /// Erzeugt den Button zum Anzeigen des Logs des Gerätes.
    /// </summary>
    /// <returns></returns>
    private Control CreateShowLog(HBCloudDevice cloudDevice)
    {
        HtmlGenericControl div = new HtmlGenericControl("div");
        div.Attributes["style"] = "float:left;margin-left:5px;";

        UserControls_Button button = (UserControls_Button)LoadControl("~/UserControls/Button.ascx");
        button.Attributes["data-entryname"] = cloudDevice.EntryName;
        button.Width = 70;
        button.Height = 28;
        button.Text = Resource.BUTTON_SHOW;
        button.TextSize = "13";
        button.Color = "Blue";
        button.TextColor = "000000";
        button.Click += new EventHandler(ButtonShowLogClicked);
        button.Tooltip = Resource.BUTTON_SHOW_LOG_TOOLTIP;

        div.Controls.Add(button);
        return div;
    }

    private void EnableDisableLog(UserControls_Config_BoolControl boolControl)
    {
        // Wird an das CloudDevice weitergeleitet das es selber verarbeitet
        // Falls der Server nicht läuft kann das nicht funktionieren. 
        string entryName = boolControl.Attributes["data-entryname"];
        // The setting is written under HouseBasePath/Controls/Devices/<entryName>, a different
        // root from the HousBaseRoot used for the log directory check.
        HouseBaseAccess hbDeviceAccess = new HouseBaseAccess(Path.Combine(Visi2Helper.HouseBasePath, "Controls", "Devices", entryName));
        // BoolValue is stored via Boolean.ToString as "True" or "False"; the startup script that
        // follows posts back the UpdatePanel so the rows are rebuilt from the stored value.
        hbDeviceAccess.WriteText("Analyzer_LogOn", boolControl.BoolValue.ToString());
        // Die Seite einmal neu laden ...
        ScriptManager.RegisterStartupScript(this.UpdatePanel, typeof(string), "manualPostBack", "__doPostBack('UpdatePanel', '');", true);
    }

    protected void ButtonShowLogClicked(object sender, EventArgs e)
    {
        Control userControlButton = (Control)sender;
        // The entry name is taken from the sender's parent, the Button user control that holds the
        // data-entryname attribute.
        UserControl parent = (UserControl)userControlButton.Parent;
        string entryName = parent.Attributes["data-entryname"];

        // The entry name is URL-encoded before being placed in the log page's query string.
        Response.Redirect("/Visi2/Panels/Computer/Assistants/AnalyzerLog/ShowAnalyzerLog.aspx?device=" + Visi2Helper.UrlEncode(entryName));
    }

    protected void ButtonEditClicked(object sender, EventArgs e)
    {
        // Device_Edit is checked at click time, not when the edit button is created.
        SecurityHelper.CheckRight("Device_Edit");

        Control button = (Control)sender;
        UserControls_Button parent = (UserControls_Button)button.Parent;
        string entryName = parent.Attributes["data-entryname"];
        // Wenn wir Edit kommen wollen wir auch wieder genau hierhin zurück.

        string backAds = "&BackAds=" + Visi2Helper.UrlEncode(Request.Url.ToString());
        // BackAds carries the encoded current URL so the configuration page can return to this
        // exact address.
        Response.Redirect("ConfigDevice.aspx?device=" + Visi2Helper.UrlEncode(entryName) + backAds);
    }

    protected void ButtonNewClicked(object sender, EventArgs e)
    {
        // Device_Add is checked again at click time, independent of whether Page_Load removed the
        // button.
        SecurityHelper.CheckRight("Device_Add");

        string alert = "altavioAlert('TODO');";
        ScriptManager.RegisterStartupScript(this, GetType(), string.Empty, alert, true);
    }


}
