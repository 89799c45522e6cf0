/*
 * Builds a calendar configuration page with one tab for each calendar folder under the house
 * base's Controls/Calendars directory that the user may see, and lets users with the add right
 * create a new calendar. Page_Load builds the tabs and hooks the master page's Save event, so each
 * calendar tab saves itself when Save is clicked. Without the add right, the create tab is
 * removed. If no calendar tab was added either, a placeholder tab shows a no-right message
 * instead. Creating a calendar reloads the page with selectedTab pointing at the new calendar.
 */
using System;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Xml.Linq;
using Resources;
using System.IO;
using InterfacesAndClasses;
using System.Web.Profile;
using HouseBaseData;
using HouseBaseData.Controls;
using ASP;

public class Panels_Computer_Assistants_Calendar_ConfigCalendars : Visi2PageBase, System.Web.SessionState.IRequiresSessionState
{
	protected PlaceHolder PlaceHolderConfigTabs;
	protected TextBox TextBoxName;
	protected Label LabelError;
	protected usercontrols_config_configrowcontrol_ascx ConfigRowName;
	protected TextBox TextBoxDescription;
	protected usercontrols_config_configrowcontrol_ascx ConfigRowDescription;
	protected usercontrols_button_ascx ButtonCreateCalendar;
	protected usercontrols_config_configrowcontrol_ascx ConfigRowCreateCalendar;
	protected usercontrols_config_configtabcontrol_ascx ConfigTabNew;

	protected DefaultProfile Profile
	{
		get { return (DefaultProfile)Context.Profile; }
	}

	protected global_asax ApplicationInstance
	{
		get { return (global_asax)Context.ApplicationInstance; }
	}

	public new masterpages_config_master Master
	{
		get { return ((masterpages_config_master)(base.Master)); }
	}

	protected void Page_Load(object sender, EventArgs e)
	{
		// Tabs are rebuilt on every request, postbacks included, because dynamically added
		// controls must exist again for Save to reach them.
		InitCalendars();
		((MasterPages_Config)Master).SaveClicked += new EventHandler(Save);

		if (!SecurityHelper.HasRight("Calendar_Add", null))
		{
			ConfigTabNew.Parent.Controls.Remove(ConfigTabNew);
			// The create tab is already gone here, so a count of zero means no calendar passed the
			// Calendar_Show check.
			if (PlaceHolderConfigTabs.Controls.Count == 0)
			{
				UserControls_Config_ConfigTabControl ctCalendarsEmpty = (UserControls_Config_ConfigTabControl)LoadControl("~/UserControls/Config/ConfigTabControl.ascx");
				ctCalendarsEmpty.HideSaveButton = true;

				ctCalendarsEmpty.Tab = Resource.CONFIG_CALENDAR_TITLE_TAB;
				ctCalendarsEmpty.Title = Resource.CONFIG_CALENDAR_NO_CALENDAR;
				ctCalendarsEmpty.Subtitle = Resource.CONFIG_CALENDAR_NO_CALENDAR_NO_RIGHT;

				PlaceHolderConfigTabs.Controls.Add(ctCalendarsEmpty);
			}
		}
	}

	private void InitCalendars()
	{
		string calendarsDir = Path.Combine(Visi2Helper.HouseBasePath, "Controls", "Calendars");
		if (!Directory.Exists(calendarsDir))
		{
			IOAccess.DirectoryCreate(calendarsDir);
		}

		string[] calendarDirs = Directory.GetDirectories(calendarsDir);
		int index = 0;
		foreach (string calendarDir in calendarDirs)
		{
			// The show right is checked per calendar, keyed by the folder's last path segment.
			if (SecurityHelper.HasRight("Calendar_Show", Path.GetFileName(calendarDir)))
			{
				Panels_Computer_Assistants_Calendar_ConfigTabCalendarControl ctCalendar = InitCalendar(calendarDir, index++);
				PlaceHolderConfigTabs.Controls.Add(ctCalendar);
			}
		}
	}

	private Panels_Computer_Assistants_Calendar_ConfigTabCalendarControl InitCalendar(string mixerDir, int index)
	{
		Panels_Computer_Assistants_Calendar_ConfigTabCalendarControl ctCalendar = (Panels_Computer_Assistants_Calendar_ConfigTabCalendarControl)LoadControl("~/Panels/Computer/Assistants/Calendar/ConfigTabCalendarControl.ascx");

		// Each tab gets its own HouseBaseAccess rooted at that calendar's folder.
		HouseBaseAccess hba = new HouseBaseAccess(mixerDir);
		ctCalendar.Hba = hba;

		return ctCalendar;
	}

	private void Save(object sender, EventArgs e)
	{
		// Only calendar tab controls are saved, so the placeholder tab added in Page_Load is
		// skipped.
		foreach (System.Web.UI.Control contr in PlaceHolderConfigTabs.Controls)
		{
			if (contr is Panels_Computer_Assistants_Calendar_ConfigTabCalendarControl)
			{
				((Panels_Computer_Assistants_Calendar_ConfigTabCalendarControl)contr).Save();
			}
		}
	}

	protected void ButtonCreateCalendarClicked(object sender, EventArgs e)
	{
		try
		{
			// The trimmed name is used for the empty check, the duplicate check and creation
			// alike, while the description is stored as typed.
			if (String.IsNullOrEmpty(TextBoxName.Text.Trim()))
			{
				LabelError.Text = Resource.MSG_ERR_NAME_CANNOT_BE_EMPTY;
				return;
			}

			if (HBCalendar.ExistsCalendar(TextBoxName.Text.Trim(), ""))
			{
				LabelError.Text = Resource.CONFIG_CALENDAR_MSG_ERR_CALENDAR_ALREADY_EXISTS;
				return;
			}

			HBCalendar calendar = HBCalendar.CreateNewCalendar(TextBoxName.Text.Trim(), "");
			calendar.Description = TextBoxDescription.Text;

			LabelError.Text = string.Empty;
			TextBoxDescription.Text = string.Empty;
			SwitchToTab(calendar.EntryName);
			TextBoxName.Text = string.Empty;
		}
		catch (Exception ex)
		{
			// Line breaks are flattened and the text URL-encoded before it goes into the script
			// literal passed to altavioAlert.
			ScriptManager.RegisterStartupScript(Page, GetType(), "alert", "altavioAlert('" + Visi2Helper.UrlEncode(Resource.CONFIG_CALENDAR_MSG_ERR_CALENDAR_CANNOT_BE_CREATED + ": " + ex.Message.Replace("\r\n", " ")) + "');", true);
		}
	}

	private void SwitchToTab(string tabName)
	{
		string url = string.Empty;
		var i = 0;

		// The tab index is the matching folder's position among all subnodes. For example, a new
		// calendar found as the third subnode gives selectedTab=2.
		HBNode calendars = new HBNode(Path.Combine(Visi2Helper.HouseBasePath, "Controls", "Calendars"));

		foreach (HBNode calendar in calendars.SubNodes)
		{
			// The comparison ignores case under the current culture, and if several names match,
			// the last one sets the url. If none match, url stays empty.
			if (calendar.EntryName.Equals(tabName, StringComparison.CurrentCultureIgnoreCase))
			{
				url = Visi2Helper.ReplaceQueryStringValue(Request.RawUrl, "selectedTab", i.ToString());
			}

			i++;
		}
		Response.Redirect(url);
	}
}
