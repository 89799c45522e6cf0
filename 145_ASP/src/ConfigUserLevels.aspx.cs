/*
 * Builds a page that lists one security-level row per configurable item (maps, assistants, panels,
 * audio tubes, videos, info panels, services, calendars and cameras) and provides per-category
 * buttons that delete stored user-right files. Page_Load first checks the caller's right. InitData
 * then loads the shared row user control once per item, binds it to a UserRight looked up by
 * category name plus entry name, and adds it to that tab's placeholder. Each reset handler removes
 * matching entries from the UserRights folder under the house base path. It then redirects to the
 * same URL so the rows are rebuilt from what remains.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.IO;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;

using HouseBaseData;
using HouseBaseData.Actors;
using HouseBaseData.Maps;
using HouseBaseData.Panel;

using InterfacesAndClasses;

public partial class Panels_Computer_Assistants_Security_ConfigUserLevels : Visi2PageBase
{
	protected void Page_Load(object sender, EventArgs e)
	{
		// The right check comes before any row is built, and before any reset handler can run on
		// this request.
		SecurityHelper.CheckRight("Security_Edit_UserRights", null);
		// InitData runs on every request, postbacks included, because dynamically added controls
		// must be recreated each time for their posted values and events to be restored.
		InitData();

		// Appended to any existing client script. The trailing "return false" stops the browser's
		// own submit, so the click only goes through altavioConfirm.
		ButtonGeneralReset.OnClientClick = ButtonGeneralReset.OnClientClick + "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resources.Resource.CONFIG_USER_LEVEL_MSG_GENREAL_RESET) + "'); return false;";
		// Same pattern as the line above, each button with its own localized message.
		ButtonMapsReset.OnClientClick = ButtonMapsReset.OnClientClick + "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resources.Resource.CONFIG_USER_LEVEL_MSG_BUILDING_SECTIONL_RESET) + "'); return false;";
		ButtonAssistantsReset.OnClientClick = ButtonAssistantsReset.OnClientClick + "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resources.Resource.CONFIG_USER_LEVEL_MSG_ASSISTANT_RESET) + "'); return false;";
		ButtonPanelReset.OnClientClick = ButtonPanelReset.OnClientClick + "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resources.Resource.CONFIG_USER_LEVEL_MSG_PANEL_RESET) + "'); return false;";
		ButtonMediaAudioReset.OnClientClick = ButtonMediaAudioReset.OnClientClick + "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resources.Resource.CONFIG_USER_LEVEL_MSG_AUDIO_RESET) + "'); return false;";
		ButtonMediaVideoReset.OnClientClick = ButtonMediaVideoReset.OnClientClick + "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resources.Resource.CONFIG_USER_LEVEL_MSG_VIDEO_RESET) + "'); return false;";
		ButtonInfoPanelReset.OnClientClick = ButtonInfoPanelReset.OnClientClick + "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resources.Resource.CONFIG_USER_LEVEL_MSG_INFORMATION_RESET) + "'); return false;";
		ButtonServiceReset.OnClientClick = ButtonServiceReset.OnClientClick + "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resources.Resource.CONFIG_USER_LEVEL_MSG_CONFIGURATION_RESET) + "'); return false;";
		ButtonSpecialReset.OnClientClick = ButtonSpecialReset.OnClientClick + "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resources.Resource.CONFIG_USER_LEVEL_MSG_SPECIAL_RESET) + "'); return false;";
		ButtonCalendarReset.OnClientClick = ButtonCalendarReset.OnClientClick + "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resources.Resource.CONFIG_USER_LEVEL_MSG_CALENDAR_RESET) + "'); return false;";
		ButtonCamerasReset.OnClientClick = ButtonCamerasReset.OnClientClick + "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resources.Resource.CONFIG_USER_LEVEL_MSG_CAMERA_RESET) + "'); return false;";
	}

	/// <summary>
	/// Builds the nine item tabs. These helpers only read items and rights and add controls; they
	/// write nothing.
	/// </summary>
	void InitData()
	{
		InitMapsTab();
		InitAssistantsTab();
		InitPanelTab();
		InitAudioTab();
		InitVideoTab();
		InitInfoPanelTab();
		InitServiceTab();
		InitCalendarTab();
		InitCameraTab();
	}

	private void InitMapsTab()
	{
		// One row per map returned by HBMap.FindAll. The row is bound to the Maps_Show right for
		// that map's entry name, so each map can be given its own level.
		foreach (HBMap map in HBMap.FindAll())
		{
			var control = (UserControls_Config_ConfigRowSecurityLevelControl)LoadControl("~/UserControls/Config/ConfigRowSecurityLevelControl.ascx");
			UserRight right = UserRight.Get("Maps_Show", map.EntryName);
			// The ID comes from the right's full name with special characters stripped, which
			// keeps it the same across requests for the same item.
			control.ID = Visi2Helper.GetStringWithoutSpecialChars(right.GetFullName());
			control.UserRight = right;
			control.Title = map.LocalizedDescription;
			control.Subtitle = right.LongDescription;
			PlaceHolderMapsShow.Controls.Add(control);
		}
	}

	private void InitAssistantsTab()
	{
		// Rows follow the order in which GetSortedAssistants returns its entries.
		IList<Visi2Helper.Tab2Menu> assistants = Visi2Helper.GetSortedAssistants(string.Empty);
		foreach (Visi2Helper.Tab2Menu functionSubMenu in assistants)
		{
			// Only entries whose right name begins with CallFunction_ get a row. Entries with no
			// right, or another kind of right, are left off this tab, yet the assistants reset
			// still clears them.
			if (functionSubMenu.UserRight != null && functionSubMenu.UserRight.Name.StartsWith("CallFunction_"))
			{
				var control = (UserControls_Config_ConfigRowSecurityLevelControl)LoadControl("~/UserControls/Config/ConfigRowSecurityLevelControl.ascx");
				control.ID = Visi2Helper.GetStringWithoutSpecialChars(functionSubMenu.UserRight.GetFullName());
				control.UserRight = functionSubMenu.UserRight;
				// Here the title comes from the right's own short description rather than from an
				// item's localized description.
				control.Title = functionSubMenu.UserRight.ShortDescription;
				control.Subtitle = functionSubMenu.UserRight.LongDescription;
				PlaceHolderAssistantsShow.Controls.Add(control);
			}
		}
	}

	private void InitPanelTab()
	{
		foreach (HBPanel panel in HBPanel.FindAll())
		{
			var control = (UserControls_Config_ConfigRowSecurityLevelControl)LoadControl("~/UserControls/Config/ConfigRowSecurityLevelControl.ascx");
			UserRight right = UserRight.Get("Panel_Show", panel.EntryName);
			control.ID = Visi2Helper.GetStringWithoutSpecialChars(right.GetFullName());
			control.UserRight = right;
			control.Title = panel.LocalizedDescription;
			control.Subtitle = right.LongDescription;
			PlaceHolderPanelShow.Controls.Add(control);
		}
	}

	private void InitAudioTab()
	{
		// Each tube returned for these arguments gets a MediaAudio_Show row.
		foreach (HBMediaTube mediaTube in HBMediaTube.FindAll(true, null, string.Empty))
		{
			var control = (UserControls_Config_ConfigRowSecurityLevelControl)LoadControl("~/UserControls/Config/ConfigRowSecurityLevelControl.ascx");
			UserRight right = UserRight.Get("MediaAudio_Show", mediaTube.EntryName);
			control.ID = Visi2Helper.GetStringWithoutSpecialChars(right.GetFullName());
			control.UserRight = right;
			control.Title = mediaTube.LocalizedDescription;
			control.Subtitle = right.LongDescription;
			PlaceHolderMediaAudioShow.Controls.Add(control);
		}
	}

	private void InitVideoTab()
	{
		IList videos = Visi2Helper.GetSortedVideos();
		// The foreach casts each item of the untyped list to HouseBaseAccess, so any other element
		// type makes the loop throw InvalidCastException.
		foreach (HouseBaseAccess megaSwitchNode in videos)
		{
			var control = (UserControls_Config_ConfigRowSecurityLevelControl)LoadControl("~/UserControls/Config/ConfigRowSecurityLevelControl.ascx");
			string description = megaSwitchNode.ReadText("Description", megaSwitchNode.EntryName);
			// A null or empty Description falls back to the entry name. For example, an entry
			// "Hall" with no description text gets the title "Hall".
			if (string.IsNullOrEmpty(description))
			{
				description = megaSwitchNode.EntryName;
			}
			UserRight right = UserRight.Get("MediaVideo_Show", megaSwitchNode.EntryName);
			control.ID = Visi2Helper.GetStringWithoutSpecialChars(right.GetFullName());
			control.UserRight = right;
			control.Title = description; 
			control.Subtitle = right.LongDescription;
			PlaceHolderMediaVideoShow.Controls.Add(control);
		}
	}

	private void InitInfoPanelTab()
	{
		IList infos = Visi2Helper.GetSortedInfos();
		// Same steps as the video tab, but keyed to InfoPanel_Show rights and the info
		// placeholder.
		foreach (HouseBaseAccess megaSwitchNode in infos)
		{
			var control = (UserControls_Config_ConfigRowSecurityLevelControl)LoadControl("~/UserControls/Config/ConfigRowSecurityLevelControl.ascx");
			string description = megaSwitchNode.ReadText("Description", megaSwitchNode.EntryName);
			if (string.IsNullOrEmpty(description))
			{
				description = megaSwitchNode.EntryName;
			}
			UserRight right = UserRight.Get("InfoPanel_Show", megaSwitchNode.EntryName);
			control.ID = Visi2Helper.GetStringWithoutSpecialChars(right.GetFullName());
			control.UserRight = right;
			control.Title = description;
			control.Subtitle = right.LongDescription;
			PlaceHolderInfoPanelShow.Controls.Add(control);
		}
	}

	private void InitServiceTab()
	{
		IList<Visi2Helper.Tab2Menu> services = Visi2Helper.GetSortedServices(string.Empty);
		foreach (Visi2Helper.Tab2Menu functionSubMenu in services)
		{
			if (functionSubMenu.UserRight!=null && functionSubMenu.UserRight.Name.StartsWith("CallFunction_"))
			{
				var control = (UserControls_Config_ConfigRowSecurityLevelControl)LoadControl("~/UserControls/Config/ConfigRowSecurityLevelControl.ascx");
				control.ID = Visi2Helper.GetStringWithoutSpecialChars(functionSubMenu.UserRight.GetFullName());
				control.UserRight = functionSubMenu.UserRight;
				control.Title = functionSubMenu.UserRight.ShortDescription;
				control.Subtitle = functionSubMenu.UserRight.LongDescription;
				PlaceHolderServieShow.Controls.Add(control);
			}
		}
	}

	private void InitCalendarTab()
	{
		string path = Path.Combine(Visi2Helper.HouseBasePath, "Controls", "Calendars");
		// Without a Controls/Calendars folder the calendar tabs simply stay empty, with no error.
		if (!Directory.Exists(path))
		{
			return;
		}

		// Each subdirectory counts as one calendar. Its entry name keys both the show and the edit
		// right.
		foreach (string sPath in Directory.GetDirectories(path))
		{
			HouseBaseAccess hba = new HouseBaseAccess(sPath);
			string description = hba.ReadText("Description", hba.EntryName);
			if (string.IsNullOrEmpty(description))
			{
				description = hba.EntryName;
			}
			var control = (UserControls_Config_ConfigRowSecurityLevelControl)LoadControl("~/UserControls/Config/ConfigRowSecurityLevelControl.ascx");
			UserRight right = UserRight.Get("Calendar_Show", hba.EntryName);
			control.ID = Visi2Helper.GetStringWithoutSpecialChars(right.GetFullName());
			control.UserRight = right;
			control.Title = description;
			control.Subtitle = right.LongDescription;
			PlaceHolderCalendarShow.Controls.Add(control);

			// A second row for the same calendar, bound to Calendar_Edit, goes to the edit
			// placeholder. This way, viewing and editing can be given different levels while
			// sharing one title.
			control = (UserControls_Config_ConfigRowSecurityLevelControl)LoadControl("~/UserControls/Config/ConfigRowSecurityLevelControl.ascx");
			right = UserRight.Get("Calendar_Edit", hba.EntryName);
			control.ID = Visi2Helper.GetStringWithoutSpecialChars(right.GetFullName());
			control.UserRight = right;
			control.Title = description;
			control.Subtitle = right.LongDescription;
			PlaceHolderCalendarEdit.Controls.Add(control);
		}
	}

	private void InitCameraTab()
	{
		string path = Path.Combine(Visi2Helper.HouseBasePath, "Sensors", "Cameras");
		if (!Directory.Exists(path))
		{
			return;
		}

		foreach (string sPath in Directory.GetDirectories(path))
		{
			HouseBaseAccess hba = new HouseBaseAccess(sPath);
			// GetDescOrEntryName takes the place of the inline description-or-entry-name fallback
			// used by the other tabs.
			string description = hba.GetDescOrEntryName();
			var control = (UserControls_Config_ConfigRowSecurityLevelControl)LoadControl("~/UserControls/Config/ConfigRowSecurityLevelControl.ascx");
			UserRight right = UserRight.Get("Camera_Show", hba.EntryName);
			control.ID = Visi2Helper.GetStringWithoutSpecialChars(right.GetFullName());
			control.UserRight = right;
			control.Title = description;
			control.Subtitle = right.LongDescription;
			PlaceHolderCamerasShow.Controls.Add(control);
		}
	}

	/// <summary>
	/// Deletes the right files wit that prefix
	/// </summary>
	/// <param name="prefix"></param>
	private void Reset(string prefix)
	{
		// This is the same folder the assistants and services handlers open with HouseBaseAccess.
		string path = Path.Combine(Visi2Helper.HouseBasePath, "System", "Security", "UserRights");
		// The prefix is a file search pattern, not a plain prefix. "Maps_*" matches every file
		// whose name starts with Maps_. "ExpertMode_Devices*" has no underscore after Devices, so
		// it also matches names that continue directly after that text. If the folder does not
		// exist, GetFiles throws DirectoryNotFoundException.
		string[] files = Directory.GetFiles(path, prefix);
		foreach (string sPath in files)
		{
			IOAccess.FileDelete(sPath);
		}
	}

	protected void ButtonGeneralResetClicked(object sender, EventArgs e)
	{
		// The general reset clears three patterns in turn. InitData builds no rows for these
		// rights, but their stored files are still removed here.
		Reset("TopLevel_*");
		Reset("MMI_*");
		Reset("Security_*");
		// Redirecting to the raw URL makes the browser issue a fresh GET. Page_Load then rebuilds
		// every row from the files left after the delete, since the rows built earlier in this
		// request were bound to the old rights.
		Response.Redirect(Request.RawUrl);
	}

	protected void ButtonMapsResetClicked(object sender, EventArgs e)
	{
		Reset("Maps_*");
		Response.Redirect(Request.RawUrl);
	}

	protected void ButtonEnergyResetClicked(object sender, EventArgs e)
	{
		// Clears Energy_ files the same way as the other single-pattern handlers.
		Reset("Energy_*");
		Response.Redirect(Request.RawUrl);
	}

	protected void ButtonPanelResetClicked(object sender, EventArgs e)
	{
		Reset("Panel_*");
		Response.Redirect(Request.RawUrl);
	}

	protected void ButtonInfoPanelResetClicked(object sender, EventArgs e)
	{
		Reset("InfoPanel_*");
		Response.Redirect(Request.RawUrl);
	}

	protected void ButtonMediaAudioResetClicked(object sender, EventArgs e)
	{
		Reset("MediaAudio_*");
		Response.Redirect(Request.RawUrl);
	}

	protected void ButtonMediaVideoResetClicked(object sender, EventArgs e)
	{
		Reset("MediaVideo_*");
		Response.Redirect(Request.RawUrl);
	}

	protected void ButtonAssistantsResetClicked(object sender, EventArgs e)
	{
		var path = Path.Combine(Visi2Helper.HouseBasePath, "System", "Security", "UserRights");
		// HouseBaseAccess is opened on the UserRights folder so that rights can be deleted by
		// their full name instead of by file pattern.
		var hba = new HouseBaseAccess(path);
		foreach (Visi2Helper.Tab2Menu functionSubMenu in Visi2Helper.GetSortedAssistants(string.Empty))
		{
			if (functionSubMenu.UserRight != null)
			{
				// Every assistant menu entry with a right is deleted here, not only the
				// CallFunction_ ones shown as rows on this tab.
				hba.DeleteText(functionSubMenu.UserRight.GetFullName());
			}
		}
		// After the named deletes, four more file patterns for the assistant area are cleared
		// before the reload.
		Reset("TimeSwitch_*");
		Reset("AlarmZone_*");
		Reset("Display_*");
		Reset("SecurityLevel_*");
		Response.Redirect(Request.RawUrl);
	}

	protected void ButtonServiceResetClicked(object sender, EventArgs e)
	{
		var path = Path.Combine(Visi2Helper.HouseBasePath, "System", "Security", "UserRights");
		var hba = new HouseBaseAccess(path);
		// This is the same two-step reset as the assistants handler: named deletes over the sorted
		// services list, then five file patterns.
		foreach (Visi2Helper.Tab2Menu functionSubMenu in Visi2Helper.GetSortedServices(string.Empty))
		{
			if (functionSubMenu.UserRight != null)
			{
				hba.DeleteText(functionSubMenu.UserRight.GetFullName());
			}
		}
		Reset("System_*");
		Reset("Interface_*");
		Reset("Function_*");
		Reset("DeviceControl_*");
		Reset("MediaMixers_*");
		Response.Redirect(Request.RawUrl);
	}

	protected void ButtonCalendarResetClicked(object sender, EventArgs e)
	{
		Reset("Calendar_*");
		Response.Redirect(Request.RawUrl);
	}

	protected void ButtonSpecialResetClicked(object sender, EventArgs e)
	{
		// Sensor settings, actor settings and expert-mode device rights are reset together. None
		// of them has a row on this page.
		Reset("SensorSettings_*");
		Reset("ActorSettings_*");
		Reset("ExpertMode_Devices*");
		Response.Redirect(Request.RawUrl);
	}

	protected void ButtonCamerasResetClicked(object sender, EventArgs e)
	{
		// The Camera_* pattern covers the Camera_Show file of every camera listed on the cameras
		// tab.
		Reset("Camera_*");
		Response.Redirect(Request.RawUrl);
	}
}
