/*
 * Builds a status table with one row per subdirectory of the house base Config folder, showing
 * each entry's name, plugin text, running state and the controls the user's rights and the entry's
 * settings allow. Page_Load checks rights, removes controls the user may not use, may redirect on
 * a "pt" query value, and only then fills the table. Each row's control IDs are a fixed prefix
 * plus the entry name, and the click handlers strip that prefix to find the entry, so prefixes in
 * builders and handlers must match.
 */
using System;
using System.Collections.Generic;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.HtmlControls;

using System.IO;



using InterfacesAndClasses;
using System.Xml.XPath;


using System.Xml.Serialization;
using System.Web.Script.Serialization;

public partial class Panels_Computer_Assistants_Interface_Interfaces : Visi2PageBase
{
    protected void Page_Load(object sender, EventArgs e)
    {
        SecurityHelper.CheckRight(ClientRights.ComputerAssistantsInterface);

        if (!SecurityHelper.HasRight(ClientRights.ComputerAssistantsInterfaceEdit))
        {
            // Removing the button from its parent, instead of hiding it, keeps it from rendering
            // or raising a click.
            ButtonNew.Parent.Controls.Remove(ButtonNew);
        }

        if (!SecurityHelper.HasRight(ClientRights.ComputerAssistantsInterfaceHauseBaseManagerStartStopEdit))
        {
            DivApplicationStartStop.Parent.Controls.Remove(DivApplicationStartStop);
            // The restart row is only hidden by inline style, so it stays in the markup.
            tr_restart.Attributes["style"] = "display:none";
        }

        Visi2Helper.SetLastAccessed(Page, Session);

        if (!String.IsNullOrEmpty(Request.QueryString["pt"]))
        {
            // With Response.Redirect(string) the request ends here, so Visi2Panel does not run.
            Response.Redirect("../../../PanelTemplate.aspx?pt=" + Request.QueryString["pt"] + "&");
        }

        // Rows are rebuilt on every load, postbacks included, so the dynamic controls exist again
        // with the same IDs and their click events can fire.
        Visi2Panel();
    }

    private void Visi2Panel()
    {
        // GetDirectories returns full paths, one row each; an empty Config folder gives an empty
        // table.
        string[] directories = System.IO.Directory.GetDirectories(System.IO.Path.Combine(Visi2Helper.HouseBasePath, "Config"));
        foreach (string directory in directories)
        {
            InsertPanel(directory);
        }
    }

    private void InsertPanel(string path)
    {
        HouseBaseAccess hba = new HouseBaseAccess(path);
        HtmlTableRow tr = new HtmlTableRow();

        HtmlTableCell td = new HtmlTableCell();
        td.InnerHtml = hba.EntryName;
        tr.Cells.Add(td);

        td = new HtmlTableCell();
        td.InnerHtml = hba.ReadText("VisiPluginText", String.Empty);
        tr.Cells.Add(td);

        td = new HtmlTableCell();
        bool isRunning = hba.ReadBooleanText("VisiPluginIsRunning", "False");
        var statusImage = new HtmlGenericControl("img");
        statusImage.Attributes["class"] = "image";
        // The src attribute starts unset, so appending leaves just the file name, resolved
        // relative to this page.
        statusImage.Attributes["src"] += isRunning ? "status_running.png" : "status_down.png";
        statusImage.InnerHtml = isRunning ? "Running" : "Not Running";
        td.Controls.Add(statusImage);
        tr.Cells.Add(td);

        td = new HtmlTableCell();
        // ToLower makes the "monitor" exclusion case-insensitive, so that entry never gets an Edit
        // button.
        if (SecurityHelper.HasRight(ClientRights.ComputerAssistantsInterfaceEdit) && hba.EntryName.ToLower() != "monitor")
        {
            td.Controls.Add(ButtonEdit(hba));
        }
        tr.Cells.Add(td);

        td = new HtmlTableCell();
        td.Attributes["class"] = "right";

        // The switch shows unless HideIsActiveSwitch reads true; a missing value defaults to
        // false.
        if (!hba.ReadBooleanText("HideIsActiveSwitch", bool.FalseString))
        {
            td.Controls.Add(ShowIsActive(hba));
        }

        // The log button appears only when the entry has a HouseBaseManager subfolder.
        bool hasHauseBaseManager = System.IO.Directory.Exists(System.IO.Path.Combine(hba.HauseBasePath, "HouseBaseManager"));
        if (hasHauseBaseManager)
        {
            td.Controls.Add(ButtonShowLog(hba));
        }

        tr.Cells.Add(td);

        PlaceHolderTableContent.Controls.Add(tr);
    }

    private UserControls_Button ButtonEdit(HouseBaseAccess hba)
    {
        UserControls_Button button = (UserControls_Button)LoadControl("~/usercontrols/Button.ascx");
        // For entry "Alpha" the ID is "ButtonEditAlpha", which ButtonEditClicked cuts back to
        // "Alpha".
        button.ID = "ButtonEdit" + hba.EntryName;
        button.Width = 50;
        button.Height = 28;
        button.Text = "Edit";
        button.TextSize = "15";
        button.Color = "#008200";
        button.Click += new EventHandler(ButtonEditClicked);
        button.Tooltip = "Edit this Interface";
        return button;
    }

    private UserControls_Config_BoolControl ShowIsActive(HouseBaseAccess hba)
    {
        UserControls_Config_BoolControl boolControl = (UserControls_Config_BoolControl)LoadControl("~/usercontrols/Config/BoolControl.ascx");
        boolControl.ID = "ButtonIsActive" + hba.EntryName;
        boolControl.OnWidth = 40;
        boolControl.OffWidth = 40;
        boolControl.OnTextSize = "12";
        boolControl.OffTextSize = "12";
        boolControl.Click += new EventHandler(Port_Clicked);
        SetBoolStateVisi2Property(boolControl, hba);
        return boolControl;
    }

    private void Port_Clicked(object sender, EventArgs e)
    {
        ButtonIsActiveClicked((UserControls_Config_BoolControl)sender);
    }

    private void SetBoolStateVisi2Property(UserControls_Config_BoolControl button, HouseBaseAccess hba)
    {
        // A missing VisiPluginIsActive value shows the switch as off.
        bool bValue = hba.ReadBooleanText("VisiPluginIsActive", bool.FalseString);
        button.BoolValue = bValue;
    }

    private UserControls_Button ButtonShowLog(HouseBaseAccess hba)
    {
        UserControls_Button button = (UserControls_Button)LoadControl("~/usercontrols/Button.ascx");
        button.ID = "ButtonShowLog" + hba.EntryName;
        button.Width = 70;
        button.Height = 28;
        button.Text = "ShowLog";
        button.TextSize = "12";
        button.Color = "#1E90FF";
        button.Click += new EventHandler(ButtonShowLogClicked);
        button.Tooltip = "Show Log of this Interface";
        return button;
    }

    private void ButtonIsActiveClicked(UserControls_Config_BoolControl sender)
    {
        // "ButtonIsActiveAlpha" yields "Alpha", and the config path is rebuilt from it under
        // Config.
        string hbName = sender.ID.Substring("ButtonIsActive".Length);
        HouseBaseAccess hba = new HouseBaseAccess(System.IO.Path.Combine(Visi2Helper.HouseBasePath, "Config", hbName));

        // Stores the value the switch holds after the click as "True" or "False".
        hba.WriteText("VisiPluginIsActive", sender.BoolValue.ToString());

        // Registered on the UpdatePanel so the RefreshPage script also runs after a partial
        // postback.
        ScriptManager.RegisterStartupScript(UpdatePanel, typeof(string), "Refresh", "RefreshPage();", true);
    }

    protected void ButtonShowLogClicked(object sender, EventArgs e)
    {
        string hbName = ((UserControls_Button)sender).ID.Substring("ButtonShowLog".Length);
        // Unlike ButtonEditClicked, this checks no right and passes no returnurl.
        Response.Redirect("Interfaces_edit.aspx?name=" + Visi2Helper.UrlEncode(hbName));
    }

    protected void ButtonEditClicked(object sender, EventArgs e)
    {
        SecurityHelper.CheckRight(ClientRights.ComputerAssistantsInterfaceEdit);

        string hbName = ((UserControls_Button)sender).ID.Substring("ButtonEdit".Length);
        // The current URL is encoded so the edit page can send the user back here.
        string ReturnUrl = "&returnurl=" + Visi2Helper.UrlEncode(Request.Url.ToString()); ;
        Response.Redirect("Interfaces_edit.aspx?name=" + Visi2Helper.UrlEncode(hbName) + ReturnUrl);
    }

    protected void ButtonNewClicked(object sender, EventArgs e)
    {
        SecurityHelper.CheckRight(ClientRights.ComputerAssistantsInterfaceEdit);

        string sScript = @"Page_ClientValidate('redirect');";

        ScriptManager.RegisterStartupScript(this, this.GetType(), String.Empty, sScript, true);
    }
}
