/*
 * Fills a configuration tab for one house-base node: its name, description, enabled flag and type,
 * links to docs and tools found in the template and node "Config" folders, and a module status
 * summary built from "is=*.txt" files. Assigning HouseBase stores the node and runs updateTab at
 * once, so the Show…/HideDuplicate flags must be set first: rows for false flags are removed from
 * the control tree and are not restored. Page_Load picks one start/stop panel to drive a 10-second
 * postback heartbeat and refreshes the visible panels. Save writes the description and disabled
 * flag back to the node.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Xml.Linq;
using System.Web.SessionState;

using Visi2_InterfacesAndClasses;
using Visi2.Helper;
using InterfacesAndClasses;
using InterfacesAndClasses2;

public partial class UserControls_Config_ConfigTabCommon : System.Web.UI.UserControl
{
	/// <summary>
	/// Node being shown; null until HouseBase is assigned. updateTab does nothing while it is null,
	/// but Save and the button handlers use it without a check.
	/// </summary>
	private HouseBaseAccess hba = null;
	/// <summary>
	/// By default only the house base manager start/stop row stays. Each false flag removes its row
	/// in updateTab, and each true flag adds a tab parameter in ButtonRenameNodeClicked.
	/// </summary>
	private bool showHouseBaseManagerStartStop = true;
	private bool showMediaManagerStartStop = false;
	private bool showVideoServerStartStop = false;
	private bool showAccAndSecStartStop = false;
	private bool hideDuplicate = false;

	protected void Page_Init(object sender, EventArgs e)
	{
		// Has an effect only if HouseBase was assigned before init, because updateTab returns at
		// once while hba is null.
		updateTab();
	}

	protected void Page_Load(object sender, EventArgs e)
	{
		if (!IsPostBack)
		{
			// Takes the first true flag in the order house base manager, media, video,
			// acc-and-sec. For example, with media and video both true, the media panel drives the
			// heartbeat.
			UpdatePanel up = showHouseBaseManagerStartStop ? ((UserControls_Config_ApplicationStartStopControl)HouseBaseManagerStartStop).UpdatePanel :
							 showMediaManagerStartStop ? ((UserControls_Config_ApplicationStartStopControl)MediaServerStartStop).UpdatePanel :
							 showVideoServerStartStop ? ((UserControls_Config_ApplicationStartStopControl)VideoServerStartStop).UpdatePanel :
							 showAccAndSecStartStop ? ((UserControls_Config_ApplicationStartStopControl)AccAndSecStartStop).UpdatePanel : null;
			// Registered only on the first request. The script posts back the chosen panel every
			// 10000 ms.
			if (up != null)
			{
				//gui update heart beat
				ScriptManager.RegisterStartupScript(Page, Page.GetType(), "upscriptid", "startIntervall(setInterval(function() {__doPostBack('" + up.ClientID + "','') }, 10000));", true);
			}
		}
		// Every shown panel is refreshed on each load, including the heartbeat postbacks.
		if (showHouseBaseManagerStartStop)
		{
			((UserControls_Config_ApplicationStartStopControl)HouseBaseManagerStartStop).UpdatePanel.Update();
		}
		if (showMediaManagerStartStop)
		{
			((UserControls_Config_ApplicationStartStopControl)MediaServerStartStop).UpdatePanel.Update();
		}
		if (showVideoServerStartStop){
			((UserControls_Config_ApplicationStartStopControl)VideoServerStartStop).UpdatePanel.Update();
		}
		if (showAccAndSecStartStop){
			((UserControls_Config_ApplicationStartStopControl)AccAndSecStartStop).UpdatePanel.Update();
		}
		if (hideDuplicate)
		{
			// Removed from its parent rather than hidden, so it is not rendered at all.
			ConfigRowDuplicateNode.Parent.Controls.Remove(ConfigRowDuplicateNode);
		}
		// Chooses the video server variant by the process-control node's entry name, compared
		// lower-cased, so "Video_HW" also matches. The subtitle is rewritten by plain substring
		// replacement in each branch.
		if (Visi2Helper.GetProcessControlVideoServerHba().EntryName.ToLower() == "video_hw")
		{
			VideoServerStartStop.ApplicationType = "VideoServerHw";
			ConfigRowVideoServerStartStop.Title = "Video HW Server";
			ConfigRowVideoServerStartStop.Subtitle = ConfigRowVideoServerStartStop.Subtitle.Replace("yiApp.exe", "Video_HW.exe");
		}
		else
		{
			VideoServerStartStop.ApplicationType = "VideoServer";
			ConfigRowVideoServerStartStop.Title = "Video Server";
			ConfigRowVideoServerStartStop.Subtitle = ConfigRowVideoServerStartStop.Subtitle.Replace("yiApp_HW.exe", "yiApp.exe");
		}
	}


	private void updateTab()
	{
		if (hba == null) return;

		ControlConfigTab.Title = "Allgemein für " + HouseBaseHelper.GetDescriptionOrEntryName(hba);
		LiteralNodeName.Text = hba.EntryName;		
		TextBoxDescription.Text = hba.ReadText("Description", string.Empty);
        // Stored as "Disabled", so the shown enabled value is its negation. A missing value falls
        // back to "false", which shows as enabled.
        BoolEnabled.BoolValue = !hba.ReadBooleanText("Disabled", "false");

		updateDocsAndTools();
		updateStatus();
        
		if (!hba.ExistsText("Type"))
		{
			ConfigRowType.Visible = false;
		}
		else
		{
			// Reads through the HouseBase property, which returns the same hba object.
			LabelType.Text = HouseBase.ReadText("Type", string.Empty);
		}
        
		// The row is removed for users without the right. The click handler checks the right again
		// on the server.
		if (!SecurityHelper.HasRight("canShowHousebaseLink", null))
		{
			ConfigRowHouseBaseBrowser.Parent.Controls.Remove(ConfigRowHouseBaseBrowser);
		}

		if (!showHouseBaseManagerStartStop) 
		{
			ConfigRowHouseBaseManagerStartStop.Parent.Controls.Remove(ConfigRowHouseBaseManagerStartStop);			
		}

		if (!showMediaManagerStartStop)
		{
			ConfigRowMediaServerStartStop.Parent.Controls.Remove(ConfigRowMediaServerStartStop);
		}

		if (!showVideoServerStartStop)
		{
			ConfigRowVideoServerStartStop.Parent.Controls.Remove(ConfigRowVideoServerStartStop);
		}

		if (!showAccAndSecStartStop)
		{
			ConfigRowAccAndSecStartStop.Parent.Controls.Remove(ConfigRowAccAndSecStartStop);
		}
	}


	//load docs and tools
	private void updateDocsAndTools()
	{     
		// Holds full paths. Template files come first, then node files whose exact path is not
		// already listed.
		List<string> docsFiles = new List<string>();       

		//get doc files in template folder     
		string templateName = HouseBase.ReadText("TemplateName", string.Empty);
		string templateFolder = System.IO.Path.Combine(Visi2Helper.TemplatePath, templateName, "Config");
		if (!string.IsNullOrEmpty(templateName) && System.IO.Directory.Exists(templateFolder))
		{
			foreach (string actualFile in System.IO.Directory.GetFiles(templateFolder))
			{
				docsFiles.Add(actualFile);
			}

		}
		//get doc files in housebase folder     
		string hausebaseFolder = System.IO.Path.Combine(HouseBase.HauseBasePath, "Config");
		if (System.IO.Directory.Exists(hausebaseFolder))
		{
			foreach (string actualFile in System.IO.Directory.GetFiles(hausebaseFolder))
			{

				// The comparison is on full paths, so a file with the same name in both folders is
				// listed twice.
				if (!docsFiles.Contains(actualFile))
				{
					docsFiles.Add(actualFile);
				}
			}
		}

		//hide if no docus
		if (docsFiles.Count == 0)
		{
			ConfigRowDocsAndTools.Visible = false;
			return;
		}

		//show the docs in gui
		foreach (string actualFile in docsFiles)
		{
			// Skips entries whose path has no file-name part.
			if (string.IsNullOrEmpty(System.IO.Path.GetFileName(actualFile))) continue;

			// By default the file opens through QuickView with its path URL-encoded.
			string fileUri = "QuickView.aspx?Path=" + Visi2Helper.UrlEncode(actualFile);
			string guiCaption = System.IO.Path.GetFileName(actualFile);
			string extension = System.IO.Path.GetExtension(actualFile);
			// ".link" files are read as ini files. The "URL" key under "ShortCut" becomes the
			// target, and the caption drops the extension, so "Manual.link" shows as "Manual".
			if (extension != null && extension.ToLower() == ".link")
			{
				try
				{
					//read link description
					IniHelper iniHelper = new IniHelper(actualFile);
					fileUri = iniHelper.IniReadValue("ShortCut", "URL");
					// An empty URL is treated like a read failure: the catch falls back to the
					// QuickView link with an "ERROR -- " caption.
					if (string.IsNullOrEmpty(fileUri)) throw (new Exception("Error"));
					guiCaption = System.IO.Path.GetFileNameWithoutExtension(actualFile);
				}
				catch (Exception)
				{
					fileUri = "QuickView.aspx?Path=" + Visi2Helper.UrlEncode(actualFile);
					guiCaption = "ERROR -- " + System.IO.Path.GetFileName(actualFile);
				}
			}
			HyperLink hyperlink = new HyperLink();
			hyperlink.NavigateUrl = fileUri;
			hyperlink.Text = guiCaption;
            // Each link opens in a new browser window.
            hyperlink.Target = "_blank";
			PlaceHolderDocsAndTools.Controls.Add(hyperlink);
			PlaceHolderDocsAndTools.Controls.Add(new Literal() { Text = "<br />" });			
		}
		
	}

	//load vis2 modules status
	private void updateStatus()
	{
		LabelStatus.Text = string.Empty;

		// Status files are named "is=<module>.txt" in the node folder. Substring(3) strips "is=",
		// so "is=cp.txt" gives "cp". The status keys use this raw name, before it is translated to
		// a display name.
		foreach (string statusFile in System.IO.Directory.GetFiles(HouseBase.HauseBasePath, "is=*.txt"))
		{
			//read vis2 module name
			string moduleName = System.IO.Path.GetFileNameWithoutExtension(statusFile).Substring(3);

			//read module status
			string plcStatus = HouseBase.ReadText("ModuleStatus." + moduleName, string.Empty);
			string vis2Status = HouseBase.ReadText("ModuleStatusVis2." + moduleName, string.Empty);

			//gui name for known modules
			switch (moduleName.ToLower())
			{
				case "connectionstate":
					moduleName = "Verbindung";
					break;
				case "cp":
					moduleName = "Safety Controller";
					break;
				case "input":
					moduleName = "Eingänge";
					break;
				case "safety":
					moduleName = "Ausgänge";
					break;
			}

			//write status row
			LabelStatus.Text += moduleName + ": " + plcStatus;
			// The Vis2 status is appended only when it is present and differs from the PLC status.
			// For example, plc "Run" and vis2 "Stop" for cp give "Safety Controller: Run <-
			// Stop)".
			if (!string.IsNullOrWhiteSpace(vis2Status) && plcStatus != vis2Status)
			{
				LabelStatus.Text += " <- " + vis2Status + ")";
			}
			LabelStatus.Text += "<br />";
		}

		//write error if module don`t starting ...
		if (HouseBase.ExistsText("ModuleStartingError") && !string.IsNullOrWhiteSpace(HouseBase.ReadText("ModuleStartingError", string.Empty)))
		{
			// The starting and terminating error texts are checked separately, so both can appear.
			LabelStatus.Text += "Fehlermeldung: " + HouseBase.ReadText("ModuleStartingError", string.Empty) + ".<br />";
		}

		//write error if module terminating ...
		if (HouseBase.ExistsText("ModuleTerminatingError") && !string.IsNullOrWhiteSpace(HouseBase.ReadText("ModuleTerminatingError", string.Empty)))
		{
			LabelStatus.Text += "Fehlermeldung: " + HouseBase.ReadText("ModuleTerminatingError", string.Empty) + ".<br />";
		}

		//write empty when there are no modules running
		if (string.IsNullOrWhiteSpace(LabelStatus.Text))
		{
			// Shown only when there were no status files and no error texts.
			LabelStatus.Text = "Status nicht verfügbar";
		}

		//update module status in gui
		UpdatePanelStatus.Update();
	}

	/// <summary>
	/// The setter runs the full updateTab, including row removal, so the flags should be set before
	/// it.
	/// </summary>
	public HouseBaseAccess HouseBase
	{
		set
		{
			hba = value;
			updateTab();
		}
		get
		{
			return hba;
		}
	}

	public string Tab
	{
		get
		{
			return ControlConfigTab.Tab;
		}
		set
		{
			ControlConfigTab.Tab = value;
		}
	}

	public string Title
	{
		get
		{
			return ControlConfigTab.Title;
		}
		set
		{
			ControlConfigTab.Title = value;
		}
	}

	public string Subtitle
	{
		get
		{
			return ControlConfigTab.Subtitle;
		}
		set
		{
			ControlConfigTab.Subtitle = value;
		}
	}

	public bool ShowHouseBaseManagerStartStop
	{
		get
		{
			return showHouseBaseManagerStartStop;
		}
		set
		{
			showHouseBaseManagerStartStop = value;
		}
	}

	public bool ShowMediaManagerStartStop
	{
		get
		{
			return showMediaManagerStartStop;
		}
		set
		{
			showMediaManagerStartStop = value;
		}
	}

	public bool ShowVideoServerStartStop
	{
		get
		{
			return showVideoServerStartStop;
		}
		set
		{
			showVideoServerStartStop = value;
		}
	}

	public bool ShowAccAndSecStartStop
	{
		get
		{
			return showAccAndSecStartStop;
		}
		set
		{
			showAccAndSecStartStop = value;
		}
	}
	public bool HideDuplicate
	{
		get
		{
			return hideDuplicate;
		}
		set
		{
			hideDuplicate = value;
		}
	}
	
	/// <summary>
	/// Exposes the inner tab control. Tab, Title and Subtitle pass straight through to it.
	/// </summary>
	public UserControls_Config_ConfigTabControl ControlConfigTab
	{
		get
		{
			return ConfigTabCommon;
		}
	}

	//save user input (config tab values ...)
	public void Save()
	{
		// The description is always written. "Disabled" is written only when its row is visible,
		// as the inverted bool's ToString ("True"/"False").
		hba.WriteText("Description", TextBoxDescription.Text);
        if (ConfigRowDisabled.Visible)
        {
            hba.WriteText("Disabled", (!BoolEnabled.BoolValue).ToString());
        }
	}

	//Request - rename node clicked, open sec-dialog
	protected void ButtonRenameNodeClicked(object sender, EventArgs e)
	{
		string pathPara = "Path=" + Visi2Helper.UrlEncode(hba.HauseBasePath);
		// Forwards the Screen parameter of the current request to the rename dialog, if there is
		// one.
		string screenPara = Request.QueryString["Screen"];
		if (!string.IsNullOrEmpty(screenPara))
		{
			pathPara += "&Screen=" + Visi2Helper.UrlEncode(screenPara);
		}

		//get config tab to sec. dialog
		string tabPara = string.Empty;
				
		// Adds one tab parameter per true flag, so several true flags give repeated "&tab="
		// values.
		if (showHouseBaseManagerStartStop)
		{
			tabPara += "&tab=CONFIGTAB_START";
		}

		if (showMediaManagerStartStop)
		{
			tabPara += "&tab=CONFIGTAB_DEVICESTARTSTOP";
		}

		if (showVideoServerStartStop)
		{
			tabPara += "&tab=CONFIGTAB_VIDEOSERVERSTARTSTOP";
		}

		if (showAccAndSecStartStop)
		{
			tabPara += "&tab=CONFIGTAB_ACCANDSEC";
		}

		// Registered as a startup script, so the popup opens when the postback response loads.
		string jscript = "popupOpen('" + "Rename.aspx?" + pathPara + tabPara + "','Name',555,500);return false;";
		ScriptManager.RegisterStartupScript(this.Page, this.Page.GetType(), "runsecdialog", jscript, true);
	}

	//Request - removeNode clicked
	protected void ButtonDeleteNodeClicked(object sender, EventArgs e)
	{
		try
		{
            // Deletes the node folder recursively. On success it clears the session cache and asks
            // the parent page to reload. Any exception shows an alert instead.
            System.IO.Directory.Delete(hba.HauseBasePath, true);
			//clear cached content
			Session["EncUploadFileAccessnames"] = null;
			ScriptManager.RegisterStartupScript(this.Page, this.GetType(), string.Empty, "parent._ng.manualPageReloadByDelete();", true);
		}
		catch
		{
			ScriptManager.RegisterStartupScript(this.Page, this.GetType(), "removetosecdialog", "alert('Datenpunkt konnte nicht gelöscht werden, weil Dateien außerhalb des Visualisierungssystem existieren.');", true);
		}
	}

	//Request - duplicateNode clicked, open sec-dialog
	protected void ButtonDuplicateNodeClicked(object sender, EventArgs e)
	{
		string pathPara = "Path=" + Visi2Helper.UrlEncode(hba.HauseBasePath);
 
		string jscript = "popupOpen('" + "Copy.aspx?" + pathPara + "','Name',555,300);return false;";
		ScriptManager.RegisterStartupScript(this.Page, this.Page.GetType(), "runsecdialog", jscript, true);
	}

	protected void ButtonShowHouseBaseBrowserClicked(object sender, EventArgs e)
	{
		// The right is checked again here, so a hidden row cannot be bypassed by posting the event
		// directly.
		if (SecurityHelper.HasRight("canShowHousebaseLink", null))
		{
			var uri = "config.aspx?path=" + Visi2Helper.UrlEncode(hba.HauseBasePath);
			Response.Redirect(uri);
		}  
	}

	protected void ButtonUpdateStatusClicked(object sender, EventArgs e)
	{
        // Rebuilds the status label. updateStatus itself calls Update on UpdatePanelStatus.
        updateStatus();
	}
}
