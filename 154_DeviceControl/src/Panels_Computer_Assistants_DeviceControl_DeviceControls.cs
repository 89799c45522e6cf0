/*
 * Shows a table of the device controls found as subdirectories of the HouseBase
 * Actors/DeviceControls folder, with each row giving the name, description, active state and an
 * edit button. Page_Load checks the user's rights, hides or removes controls the user may not use,
 * and can redirect straight to the edit page when a devicecontrol query value is given. Edit
 * buttons are built in code and route their clicks back to a single handler, which reads the entry
 * name from the button's ID. Restart handlers send a Restart command and queue an alert for the
 * browser.
 */
using System;
using System.Collections.Generic;
using System.Security.Policy;
using System.Web;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using HouseBaseData.Enum;
using HouseBaseData.Systems;
using InterfacesAndClasses;
using InterfacesAndClasses2;
using HouseBaseData.Systems.ProcessControl;
using System.IO;

// ReSharper disable once CheckNamespace
public class Panels_Computer_Assistants_DeviceControl_DeviceControls : Visi2PageBase
{
    protected PlaceHolder PlaceHolderTableContent;
    protected UserControls_Button ButtonNew;
    protected UserControls_Button ButtonRefresh;
    protected UserControls_Button ButtonRestartHBM;
    protected UserControls_Button ButtonRestartMS;
    protected HtmlTableRow tr_restart;

    protected void Page_Init(object sender, EventArgs e)
    {
    }

    protected void Page_Load(object sender, EventArgs e)
    {
        SecurityHelper.CheckRight(Configuration.DeviceControl, false, UserRightCategory.Show);

        // Without Edit rights, the New button is removed from its parent's control tree rather
        // than just hidden, so it is not rendered at all.
        if (!SecurityHelper.HasRight(Configuration.DeviceControl, false, UserRightCategory.Edit))
            ButtonNew.Parent.Controls.Remove(ButtonNew);

        if (!SecurityHelper.HasRight(Configuration.DeviceControl, false, UserRightCategory.Restart))
            tr_restart.Visible = false;

        //Basic Redirection, if Query String is used, then go for it
        if (!String.IsNullOrEmpty(Request.QueryString["devicecontrol"]))
            Response.Redirect("ConfigDeviceControl.aspx?devicecontrol=" + Request.QueryString["devicecontrol"] + "&BackAds=DeviceControls.aspx");

        // This runs on every request, including postbacks, because the edit buttons are created in
        // code and must exist again for their Click events to reach ButtonEditClicked.
        InitDeviceControls();

        // The message is URL-encoded before it goes into the single-quoted script argument, and
        // the trailing return false cancels the button's default postback in the browser.
        ButtonRestartHBM.OnClientClick += "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resources.Resource.MSG_CONFIRM_RESTART_HOUSEBASE_MANAGER) + "'); return false;"; 
        ButtonRestartMS.OnClientClick += "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resources.Resource.MSG_CONFIRM_RESTART_MEDIA_SERVER) + "'); return false;"; 
    }

    private void InitDeviceControls()
    {
        //get directories
        var directories = Directory.GetDirectories(
            Path.Combine(Visi2Helper.HouseBasePath, @"Actors", @"DeviceControls"));

        // Each directory becomes exactly one row, in the order GetDirectories returns them, so an
        // empty folder gives an empty table.
        foreach (string directory in directories)
        {
            InitDeviceControl(directory);
        }
    }

    private void InitDeviceControl(string directory)
    {
        var hba = new HouseBaseAccess(directory);

        var row = new HtmlTableRow();

        var cell = new HtmlTableCell(); 
        // Name and description are HTML-encoded because they come from stored data and are set as
        // raw InnerHtml.
        cell.InnerHtml = HttpUtility.HtmlEncode(hba.EntryName); 
        row.Cells.Add(cell); 

        cell = new HtmlTableCell(); 
        cell.InnerHtml = HttpUtility.HtmlEncode(hba.ReadText("Description", string.Empty)); 
        row.Cells.Add(cell); 

        cell = new HtmlTableCell(); 

        // The default "false" means an entry with no Disabled value is shown as active, in green.
        bool isDisable = hba.ReadBooleanText("Disabled", "false"); 

        var label = new HtmlGenericControl("div"); 
        label.Attributes["style"] = "font-weight:bold;color:";  label.Attributes["style"] += isDisable ? "red" : "green";  
        label.InnerHtml = isDisable ? Resources.Resource.DEACTIVATED : Resources.Resource.CONFIG_ACTIVE; 
        cell.Controls.Add(label); 

        row.Cells.Add(cell); 

        cell = new HtmlTableCell(); 
        cell.Controls.Add(CreateEditButton(hba)); 
        row.Cells.Add(cell);

        PlaceHolderTableContent.Controls.Add(row);
    }

    /// <summary> 
    /// Erzeugt Editbutton für eine Zeile
    /// </summary>
    /// <param name="hba"> </param>
    /// <returns>The asp button</returns>
    private UserControls_Button CreateEditButton(HouseBaseAccess hba)
    {
        var button = (UserControls_Button)LoadControl("~/UserControls/Button.ascx");
        // The ID must stay unique among rows, and it is the only link back to the entry, since the
        // click handler strips the "Edit" prefix from it.
        button.ID = "Edit" + hba.EntryName;
        button.Width = 40;
        button.Height = 30;
        button.Symbol = "tmi-settings";
        button.SymbolColor = "blue";
        button.SymbolSize = 15;
        button.Click += ButtonEditClicked;
        button.Tooltip = Resources.Resource.CONFIG_DEVICE_CONTROL_EDIT;
       
        return button;
    }
    protected void ButtonEditClicked(object sender, EventArgs e)
    {
        // The ID is read from the sender's parent, which is expected to be the button control
        // named in CreateEditButton. For example, "EditGarage" gives "Garage".
        string name = ((Control)sender).Parent.ID.Substring("Edit".Length);

        // The current raw URL is passed as BackAds so the edit page can return here.
        Response.Redirect("ConfigDeviceControl.aspx?devicecontrol=" + Visi2Helper.UrlEncode(name) +
                          "&BackAds=" + Visi2Helper.UrlEncode(Request.RawUrl));
    }

    protected void ButtonNewClicked(object sender, EventArgs e)
    {
        // This checks a separate named right, independent of the Edit right that decides whether
        // the New button is shown.
        SecurityHelper.CheckRight("DeviceControl_Add", null);

        string popupCode = "top.showMainPopUp('../../Computer/Assistants/DeviceControl/PopUpNewDeviceControl.aspx', 500, 280);";

        // The popup is opened by a startup script in the top frame once the postback response has
        // loaded.
        ScriptManager.RegisterStartupScript(Page, GetType(), String.Empty, popupCode, true);
    }

    /// <summary>
    /// Smarthome Manager neustarten aka ausschalten, da er vom WD automatisch neu gestartet wird
    /// </summary>
    /// <param name="sender"> </param>
    /// <param name="e"> </param>
    protected void ButtonRestartHBMClicked(object sender, EventArgs e)
    {
        //stop HouseBase manager
        new HBHouseBaseManager { Command = "Restart" };
        // The alert is queued as a startup script, so it appears only after the postback that sent
        // the restart command completes.
        ScriptManager.RegisterStartupScript(Page, GetType(), string.Empty, "altavioAlert('" + Visi2Helper.UrlEncode(Resources.Resource.MSG_HOUSEBASE_MANAGER_WILL_REBOOT_SHORTLY) + "');", true);
    }

    /// <summary>
    /// Mediaserver neustarten 
    /// </summary>
    /// <param name="sender"> </param>
    /// <param name="e"> </param>
    protected void ButtonRestartMSClicked(object sender, EventArgs e)
    {
        //stop Mediaserver
        new HBMediaServer { Command = "Restart" };
        ScriptManager.RegisterStartupScript(Page, GetType(), string.Empty, "altavioAlert('" + Visi2Helper.UrlEncode(Resources.Resource.MSG_MEDIA_SERVER_WILL_REBOOT_SHORTLY) + "');", true);
    }

    /// <summary>
    ///aktualisierung
    /// </summary>
    /// <param name="sender"> </param>
    /// <param name="e"> </param>
    protected void ButtonRefreshClicked(object sender, EventArgs e)
    {

    }
}
