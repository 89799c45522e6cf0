/*
 * Builds the mobile assistants page: a list of menu entries filtered by the user's rights, plus a
 * Settings entry, with the selected entry moved to the top and an iframe pointed at that
 * assistant's page. On first load the selection comes from the "Name" query string or a cookie. It
 * is then kept in a hidden field across postbacks and written back to a cookie on every load.
 * Page_Load sets the selection before InitMenus runs, and each InitMenuEntry call reads that
 * selection to set the iframe source, falling back to Settings.
 */
using System;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using HouseBaseData;
using Enum = HouseBaseData.Enum;

public partial class Panels_Mobile_Assistants : Visi2PageBase
{
	#region Controls

	protected HiddenField HiddenFieldLoadingTime;
	/// <summary>
	/// Holds the selected menu id across postbacks. It is compared against each entry's
	/// data-menuid, and InitMenuEntry may overwrite it with "Settings".
	/// </summary>
	protected HiddenField HiddenFieldSelectedMenuId;
	protected PlaceHolder PlaceHolderMenus;
	protected UpdatePanel UpdatePanelMain;
	// An HtmlGenericControl: Mono 6.8 has no HtmlIframe and makes the iframe so.
	protected HtmlGenericControl IFrame;
	protected UpdatePanel UpdatePanelContent;

	#endregion
	#region fast access properties

	protected System.Web.Profile.DefaultProfile Profile
	{
		get
		{
			return (System.Web.Profile.DefaultProfile)Context.Profile;
		}
	}

	protected ASP.global_asax ApplicationInstance
	{
		get
		{
			return (ASP.global_asax)Context.ApplicationInstance;
		}
	}

	public new ASP.masterpages_mobile_master Master
	{
		get { return (ASP.masterpages_mobile_master)(base.Master); }
	}

	#endregion
	#region load & unload

	protected void Page_Init(object sender, EventArgs e)
	{
		// add JavaScript library
		const string mobileAssistantsFile = "~/mobile/scripts/mobile-assistants.js?rev16382";
		// Calls Scripts on the result without a null check, so the page requires a ScriptManager.
		ScriptManager scriptManager = ScriptManager.GetCurrent(Page);

		// add mobile assistants javascript manually
		ScriptReference scriptReference = new ScriptReference(mobileAssistantsFile);
		// Each script is added only if the collection does not already report containing it, so
		// re-adding across Init runs does not duplicate entries.
		if (!scriptManager.Scripts.Contains(scriptReference))
		{
			scriptManager.Scripts.Add(scriptReference);
		}

		// add alerts javascript manually
		const string alertsPath = "~/scripts/jquery.alerts/jquery.alerts.js?rev16382";
		scriptReference = new ScriptReference(alertsPath);
		if (!scriptManager.Scripts.Contains(scriptReference))
		{
			scriptManager.Scripts.Add(scriptReference);
		}
		// add css to header (last because of overwrite dependencies
		Page.Header.Controls.Add(new LiteralControl("<link rel=\"stylesheet\" type=\"text/css\" href=\"" + ResolveUrl("~/css/jquery.alerts/jquery.alerts.css?rev16382") + "\" />"));
	}

	protected void Page_Load(object sender, EventArgs e)
	{
		// write position to cookie, so we can go back to this startpage from mobile site
		Visi2Helper.WriteCookie(Response, "Visi2MobileMainTab", "Assist");

		// The selection is taken from the query string or cookie only on the first request. On
		// postbacks the hidden field keeps its posted value.
		if (!IsPostBack)
		{
			// handle direct link from frontpage panels
			string initialMenuEntry = Request.QueryString["Name"];
			if (!string.IsNullOrWhiteSpace(initialMenuEntry))
			{
				HiddenFieldSelectedMenuId.Value = initialMenuEntry;
			}
			else
			{
				// Falls back to the Status assistant's name when the cookie is missing or empty,
				// so the hidden field is never left empty here.
				HiddenFieldSelectedMenuId.Value = !string.IsNullOrEmpty(Visi2Helper.ReadCookie(Request, "Visi2MobileTabAssist")) ? Visi2Helper.ReadCookie(Request, "Visi2MobileTabAssist") : Enum.Assistants.Status.ToString("G");
			}
		}

		InitMenus();
	}

	/// <summary>
	/// Builds the entries in a fixed order, then adds them to the placeholder with the selected
	/// entry first. Example: with only the Status and Scene rights, no menu directory, and "Scene"
	/// selected, indexes are Status 0, Scene 1, Settings 2, and the rendered order is Scene,
	/// Status, Settings.
	/// </summary>
	private void InitMenus()
	{
		DateTime start = DateTime.Now;
		int counter = 0;
		var mainMenus = new System.Collections.Generic.List<HtmlGenericControl>();
		
		if (HasRightHousestate)
			mainMenus.Add(InitMenuEntry(Resources.Resource.TAB_ASSISTANT_SUB_HOUSESTATE, Enum.Assistants.Status.ToString("G"), (counter++).ToString(), Visi2Helper.GetAssistIcon(Enum.Assistants.Status.ToString("G"))));

		// The menu entry appears only when the Controls/Menu directory exists under the house base
		// root. It is not tied to an assistant right.
		if (HasMenuDirectory)
			mainMenus.Add(InitMenuEntry("Menu", "menu", (counter++).ToString(), "tmi-cooking-pan"));

		if (HasRightScenes)
			mainMenus.Add(InitMenuEntry(Resources.Resource.TAB_ASSISTANT_SUB_SCENES, Enum.Assistants.Scene.ToString("G"), (counter++).ToString(), Visi2Helper.GetAssistIcon(Enum.Assistants.Scene.ToString("G"))));

		if (HasRightWakeups)
			mainMenus.Add(InitMenuEntry(Resources.Resource.TAB_ASSISTANT_SUB_ALARMCLOCK, Enum.Assistants.Alarmclock.ToString("G"), (counter++).ToString(), Visi2Helper.GetAssistIcon(Enum.Assistants.Alarmclock.ToString("G"))));

		// The presentation simulation title is shown with every "|" and "-" removed from the
		// resource text.
		if (HasRightAttendSim)
			mainMenus.Add(InitMenuEntry(Resources.Resource.TAB_ASSISTANT_SUB_PRESENCE_SIMULATION.Replace("|", "").Replace("-", ""), Enum.Assistants.AttendSim.ToString("G"), (counter++).ToString(), Visi2Helper.GetAssistIcon(Enum.Assistants.AttendSim.ToString("G"))));

		// One right enables two entries, time switch and sun switch, each taking its own index.
		if (HasRightTimeswitch)
		{
			mainMenus.Add(InitMenuEntry(Resources.Resource.CONFIG_TIMESWITCH, Enum.Assistants.Timeswitch.ToString("G"), (counter++).ToString(), Visi2Helper.GetAssistIcon(Enum.Assistants.Timeswitch.ToString("G"))));
			mainMenus.Add(InitMenuEntry(Resources.Resource.TAB_ASSISTANT_SUB_SUNSWITCH, Enum.Assistants.Sunswitch.ToString("G"), (counter++).ToString(), Visi2Helper.GetAssistIcon(Enum.Assistants.Sunswitch.ToString("G"))));
		}

		if (HasRightAlarmZone)
			mainMenus.Add(InitMenuEntry(Resources.Resource.CONFIG_ALARM_ALARM_ZONE, Enum.Assistants.Alarmzone.ToString("G"), (counter++).ToString(), Visi2Helper.GetAssistIcon(Enum.Assistants.Alarmzone.ToString("G"))));
		
		// Settings is always added and uses counter without incrementing, so its index equals the
		// number of entries before it.
		mainMenus.Add(InitMenuEntry(Resources.Resource.TAB_ASSISTANT_SUB_SETTINGS, "Settings", counter.ToString(), "tmi-settings"));
		// Comparison is exact and case-sensitive against data-menuid. The loop stops at the first
		// match, so at most one entry is moved to the front; with no match, the original order is
		// kept.
		foreach (HtmlGenericControl mainMenu in mainMenus)
		{
			if (HiddenFieldSelectedMenuId.Value == mainMenu.Attributes["data-menuid"])
			{
				PlaceHolderMenus.Controls.Add(mainMenu);
				mainMenus.Remove(mainMenu);
				break;
			}
		}

		foreach (HtmlGenericControl mainMenu in mainMenus)
		{
			PlaceHolderMenus.Controls.Add(mainMenu);
		}

		// save the selected main tab
		Visi2Helper.WriteCookie(Response, "Visi2MobileTabAssist", HiddenFieldSelectedMenuId.Value);

		// Elapsed wall-clock time with one decimal, e.g. "12.3ms".
		HiddenFieldLoadingTime.Value = DateTime.Now.Subtract(start).TotalMilliseconds.ToString("0.0") + "ms";
	}

	private bool HasRightHousestate
	{
		get { return SecurityHelper.HasRight(Enum.Assistants.Status, true, Enum.UserRightCategory.Show); }
	}

	private bool HasRightScenes
	{
		get { return SecurityHelper.HasRight(Enum.Assistants.Scene, true, Enum.UserRightCategory.Show); }
	}

	private bool HasRightWakeups
	{
		get { return SecurityHelper.HasRight(Enum.Assistants.Alarmclock, true, Enum.UserRightCategory.Show); }
	}

	private bool HasRightAttendSim
	{
		get { return SecurityHelper.HasRight(Enum.Assistants.AttendSim, true, Enum.UserRightCategory.Show); }
	}

	private bool HasRightTimeswitch
	{
		get { return SecurityHelper.HasRight(Enum.Assistants.Timeswitch, true, Enum.UserRightCategory.Show); }
	}

	private bool HasRightAlarmZone
	{
		get { return SecurityHelper.HasRight(Enum.Assistants.Alarmzone, true, Enum.UserRightCategory.Show); }
	}

	/// <summary>
	/// Checks the file system on every access, and InitMenuEntry reads it again for each entry.
	/// </summary>
	private bool HasMenuDirectory
	{
		get { return System.IO.Directory.Exists(System.IO.Path.Combine(InterfacesAndClasses.GlobalParameters.HousBaseRoot, "Controls", "Menu")); }
	}

	/// <summary>
	/// Every call re-evaluates the same selection and sets the iframe source, so the last call
	/// decides. When the selection matches no assistant the user has a right to, the first call
	/// resets it to "Settings", and later calls then take the Settings branch too.
	/// </summary>
	private HtmlGenericControl InitMenuEntry(string text, string id, string index, string symbol)
	{
		var menu = new HtmlGenericControl("div");
		menu.Attributes["class"] = "TitleTextContent " + symbol;
		menu.InnerText = " " + text;
		// Concatenating string.Empty turns a null id into "", so the attribute is never null.
		menu.Attributes["data-menuid"] = id + string.Empty;
		menu.Attributes["data-menuindex"] = index + string.Empty;

		// set the frame source for the selected menu entry
		if (HiddenFieldSelectedMenuId.Value.Equals(Enum.Assistants.Status.ToString("G"), StringComparison.CurrentCultureIgnoreCase) && HasRightHousestate)
		{
			IFrame.Attributes["src"] = Page.ResolveUrl("~/Panels/Computer/Assistants/Status/Status.aspx?HideButtons=true&ShowTitle=false");
		}
		else if (HiddenFieldSelectedMenuId.Value.Equals(Enum.Assistants.Scene.ToString("G"), StringComparison.CurrentCultureIgnoreCase) && HasRightScenes)
		{
			IFrame.Attributes["src"] = Page.ResolveUrl("~/Panels/Computer/Assistants/Scenes/Scenes.aspx?ShowTitle=false");
		}
		else if (HiddenFieldSelectedMenuId.Value.Equals(Enum.Assistants.Alarmclock.ToString("G"), StringComparison.CurrentCultureIgnoreCase) && HasRightWakeups)
		{
			IFrame.Attributes["src"] = Page.ResolveUrl("~/mobile/Assistants/WakeUps.aspx");
		}
		else if (HiddenFieldSelectedMenuId.Value.Equals(Enum.Assistants.AttendSim.ToString("G"), StringComparison.CurrentCultureIgnoreCase) && HasRightAttendSim)
		{
			IFrame.Attributes["src"] = Page.ResolveUrl("~/Panels/Computer/Assistants/AttendSim/AttendSim.aspx?ShowTitle=false");
		}
		else if (HiddenFieldSelectedMenuId.Value.Equals(Enum.Assistants.Timeswitch.ToString("G"), StringComparison.CurrentCultureIgnoreCase) && HasRightTimeswitch)
		{
			IFrame.Attributes["src"] = Page.ResolveUrl("~/mobile/Assistants/Timeswitch/Timeswitch.aspx");
		}
		else if (HiddenFieldSelectedMenuId.Value.Equals(Enum.Assistants.Sunswitch.ToString("G"), StringComparison.CurrentCultureIgnoreCase) && HasRightTimeswitch)
		{
			IFrame.Attributes["src"] = Page.ResolveUrl("~/mobile/Assistants/SunSwitch/SunSwitch.aspx");
		}
		else if (HiddenFieldSelectedMenuId.Value.Equals(Enum.Assistants.Alarmzone.ToString("G"), StringComparison.CurrentCultureIgnoreCase) && HasRightAlarmZone)
		{
			IFrame.Attributes["src"] = Page.ResolveUrl("~/mobile/Assistants/AlarmZones/AlarmZones.aspx");
		}
		else if (HiddenFieldSelectedMenuId.Value.Equals("menu", StringComparison.CurrentCultureIgnoreCase) && HasMenuDirectory)
		{
			IFrame.Attributes["src"] = Page.ResolveUrl("~/mobile/Assistants/MenuChooser.aspx");
		}
		else
		{
			// The reset is visible to InitMenus' front-moving loop and to the cookie written
			// afterwards, so the Settings entry is shown first.
			HiddenFieldSelectedMenuId.Value = "Settings";
			IFrame.Attributes["src"] = Page.ResolveUrl("~/mobile/Assistants/Settings.aspx");
		}

		return menu;
	}

	#endregion
}
