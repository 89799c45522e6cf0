/*
 * Lists every subdirectory of the house base "Interface" folder as a table row showing its name,
 * description, active or deactivated state, an edit button and log controls. Page_Load checks
 * rights, removes the add and edit controls when those rights are missing, redirects if an
 * interface is named in the query string, and otherwise builds the rows. The rows are rebuilt on
 * every load, postbacks included, so the dynamic buttons and their click handlers exist again when
 * events fire. Each dynamic control's ID is a prefix plus the interface name, and the handlers
 * strip that prefix to recover the name.
 */
using HouseBaseData;
using InterfacesAndClasses;
using Resources;
using System;
using System.IO;
using System.Web;
using System.Web.Profile;
using System.Web.SessionState;
using System.Web.UI;
using System.Web.UI.HtmlControls;


public partial class Panels_Computer_Assistants_Interface_Interfaces : Visi2PageBase, IRequiresSessionState
{
  protected DefaultProfile Profile
  {
    get
    {
      return (DefaultProfile)Context.Profile;
    }
  }

  protected ASP.global_asax ApplicationInstance
  {
    get
    {
        return (ASP.global_asax)Context.ApplicationInstance;
    }
  }

  protected void Page_Load(object sender, EventArgs e)
  {
    // Viewing the page needs "Interface_Show"; the add and edit rights below only decide which
    // controls are kept.
    SecurityHelper.CheckRight("Interface_Show");
    if (!SecurityHelper.HasRight("Interface_Add"))
      ButtonNew.Parent.Controls.Remove(ButtonNew);
    if(!SecurityHelper.HasRight("Interface_Edit"))
    {
      // Without edit rights, the start/stop block is removed entirely, and the restart row is only
      // hidden.
      DivApplicationStartStop.Parent.Controls.Remove(DivApplicationStartStop);
      tr_restart.Attributes["style"] = "display:none";
    }
    Visi2Helper.SetLastAccessed(Page, Session);

    // goto config of a certain interface
    if (!string.IsNullOrEmpty(Request.QueryString["interface"]))
    {
      // BackAds tells the config page where to return. Response.Redirect with one argument ends
      // the response, so InitInterfaces is not reached.
      Response.Redirect("ConfigInterface.aspx"
        + "?interface=" + Visi2Helper.UrlEncode(Request.QueryString["interface"])
        + "&BackAds=Interfaces.aspx");
    }

    InitInterfaces();
  }

  private void InitInterfaces()
  {
    // Adds one row per interface directory.
    foreach (string interfaceDir in Directory.GetDirectories(Path.Combine(Visi2Helper.HouseBasePath, "Interface")))
    {
      InitInterface(interfaceDir);
    }
  }

  private void InitInterface(string directory)
  {
    InterfacesAndClasses.HouseBaseAccess hba = new InterfacesAndClasses.HouseBaseAccess(directory);
    HtmlTableRow tr = new HtmlTableRow();

    HtmlTableCell td = new HtmlTableCell();
    // InnerHtml is used, so stored text is HTML-encoded before display.
    td.InnerHtml = HttpUtility.HtmlEncode(hba.EntryName);
    tr.Cells.Add(td);

    td = new HtmlTableCell();
    td.InnerHtml = HttpUtility.HtmlEncode(hba.ReadText("Description", string.Empty));
    tr.Cells.Add(td);

    td = new HtmlTableCell();
    // A missing "Disabled" entry counts as false, so the interface shows as active in green.
    bool isDisabled = hba.ReadBooleanText("Disabled", "false");
    HtmlGenericControl div = new HtmlGenericControl("div");
    div.Attributes["style"] = "font-weight:bold;color:" 
      + (!isDisabled ? HouseBaseData.GlobalParameters.DefaultGreenColorAsHex : HouseBaseData.GlobalParameters.DefaultRedColorAsHex);
    div.InnerHtml = !isDisabled ? Resource.CONFIG_ACTIVE : Resource.DEACTIVATED;
    td.Controls.Add(div);
    tr.Cells.Add(td);
    
    td = new HtmlTableCell();
    // The lowercase comparison means "FileSystemInterface" in any casing never gets an edit
    // button.
    if(SecurityHelper.HasRight("Interface_Edit") 
      && hba.EntryName.ToLower() != "filesysteminterface")
      td.Controls.Add(CreateEditButton(hba));
    tr.Cells.Add(td);

    td = new HtmlTableCell();
    td.Attributes["style"] = "border-bottom:none;display:flex;width:160px";
    // The on/off toggle appears only if the interface reports "Analyzer_LogPossible". The show
    // button appears only if its log folder exists under the HousBaseRoot path, which is a
    // different root from HouseBasePath.
    if(hba.ReadBooleanText("Analyzer_LogPossible","false"))
      td.Controls.Add(CreateLogOnOffBool(hba));
    bool logDirExist = Directory.Exists(
      Path.Combine(InterfacesAndClasses.GlobalParameters.HousBaseRoot, "Log", "Analyzer_Log", "Interface_" +  hba.EntryName)); 
    if (logDirExist)
      td.Controls.Add(CreateShowLog(hba));
    tr.Cells.Add(td);

    PlaceHolderTableContent.Controls.Add(tr);
  }

  private UserControls_Button CreateEditButton(InterfacesAndClasses.HouseBaseAccess hba)
  {
    UserControls_Button button = (UserControls_Button)LoadControl("~/UserControls/Button.ascx");
    // The "Edit" prefix plus the entry name is what ButtonEditClicked parses back into the
    // interface name.
    button.ID = "Edit" + hba.EntryName;
    button.Attributes["data-entryname"] = hba.EntryName;
    button.Width = 50;
    button.Height = 28;
    button.Symbol = "tmi-settings";
    button.SymbolColor = "Blue";
    button.SymbolSize = 13;
    button.Color = "4F5D65";
    button.Click += new EventHandler(ButtonEditClicked);
    button.Tooltip = Resource.CONFIG_INTERFACE_BUTTON_EDIT_TOOLTIP;
    return button;
  }

  private Control CreateLogOnOffBool(InterfacesAndClasses.HouseBaseAccess hba)
  {
    HtmlGenericControl div = new HtmlGenericControl("div");
    div.Attributes["style"] = "margin:4px";
    UserControls_Config_BoolControl boolControl = (UserControls_Config_BoolControl)LoadControl("~/UserControls/Config/BoolControl.ascx");
    // EnableDisableLog strips the "LogOnOff" prefix to find the interface again.
    boolControl.ID = "LogOnOff" + hba.EntryName;
    boolControl.OnWidth = 70;
    boolControl.OffWidth = 70;
    boolControl.OnTextSize = "13";
    boolControl.OffTextSize = "13";
    boolControl.Click += new EventHandler(BoolControlOnClick);
    // The toggle starts from the stored "Analyzer_LogOn" value, which defaults to off.
    UpdateLogOnOffButton(boolControl,hba);
    div.Controls.Add(boolControl);
    return div;
  }

  private void BoolControlOnClick (object sender, EventArgs eventArgs)
  {
    EnableDisableLog(((UserControls_Config_BoolControl)sender));
  }

  private void UpdateLogOnOffButton(UserControls_Config_BoolControl boolControl, InterfacesAndClasses.HouseBaseAccess hba)
  {
    bool bEnabled = hba.ReadBooleanText("Analyzer_LogOn", "false");
    boolControl.BoolValue = bEnabled;
  }

  private Control CreateShowLog(InterfacesAndClasses.HouseBaseAccess hba)
  {
    HtmlGenericControl div = new HtmlGenericControl("div");
    div.Attributes["style"] = "margin: 4px";
    UserControls_Button button = (UserControls_Button)LoadControl("~/UserControls/Button.ascx");
    button.ID = "ShowLog" + hba.EntryName;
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

  private void EnableDisableLog (UserControls_Config_BoolControl boolControl)
  {
    // For example, the ID "LogOnOffKnx" yields "Knx", which is then opened under
    // HouseBasePath/Interface.
    string interfaceName = boolControl.ID.Substring("LogOnOff".Length);
    InterfacesAndClasses.HouseBaseAccess hba
      = new InterfacesAndClasses.HouseBaseAccess(Path.Combine(Visi2Helper.HouseBasePath, "Interface", interfaceName));
    // The value is stored as bool.ToString(), which is "True" or "False".
    hba.WriteText("Analyzer_LogOn", boolControl.BoolValue.ToString());

    // Refresh last update
    ScriptManager.RegisterStartupScript(UpdatePanel, typeof(string), "manualPostBack", "__doPostBack('UpdatePanel', '');", true);
  }

  protected void ButtonShowLogClicked(object sender, EventArgs e)
  {
    // The name comes from the parent's ID after the "ShowLog" prefix.
    string interfaceName = ((Control)sender).Parent.ID.Substring("ShowLog".Length);
    Response.Redirect("/Visi2/Panels/Computer/Assistants/AnalyzerLog/ShowAnalyzerLog.aspx" 
      + "?interface=" + Visi2Helper.UrlEncode(interfaceName) );
  }

  protected void ButtonEditClicked(object sender, EventArgs e)
  {
    SecurityHelper.CheckRight("Interface_Edit");
    // For example, a parent ID of "EditCloud" gives "Cloud", which goes to the cloud config page
    // instead of the generic one.
    string interfaceName = ((Control)sender).Parent.ID.Substring("Edit".Length);
    // The current URL is passed so the config page can return here.
    string urlParameter = "BackAds=" + Visi2Helper.UrlEncode(Request.Url.ToString());  
    if (!string.IsNullOrEmpty(interfaceName) && interfaceName.ToLower() == "cloud")
    {
      Response.Redirect("/Visi2/Panels/Computer/Assistants/Cloud/ConfigCloud.aspx?" + urlParameter);
      return;
    }
      Response.Redirect("ConfigInterface.aspx" + "?" +
        "interface=" + Visi2Helper.UrlEncode(interfaceName) + "&" + urlParameter);
  }

  protected void ButtonNewClicked(object sender, EventArgs e)
  {
    SecurityHelper.CheckRight("Interface_Add");
    // The popup opens in the top-level window, with a size of 500 by 280.
    string jsCmd = "top.showMainPopUp('../../Computer/Assistants/Interface/PopUpNewInterface.aspx', 500, 280);";
    ScriptManager.RegisterStartupScript(this, GetType(), string.Empty, jsCmd, true);
  }
}
