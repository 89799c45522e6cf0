/*
 * Reads a sun-switch setup from the configuration and holds it in fields:
 * InitializeSunSwitchInformations locates a SUNSWITCH component and its module, copies the
 * module's parameters, then copies named span values from every SUNSWITCH entry in HouseBaseData.
 * AddRemoveCssClass toggles a panel between a given class and "initial-hidden", and the config
 * button redirects to SunswitchConfig.aspx.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.HtmlControls;
using Newtonsoft.Json;

public partial class mobile_Assistants_SunSwitch_SunswitchEntry : System.Web.UI.UserControl
{
	string SunswitchPath, ShuttersPath, SyncModuleType, PluginPath;
	string DayEventName, NightEventName;
	int? EveryDayService; 
	string MondayDayBox, TuesdayDayBox, WednesdayDayBox, ThursdayDayBox, FridayDayBox, SaturdayDayBox, SundayDayBox;
	UserModule userModule;
	Component componentMason;
	bool SunswitchInitialized = false;
	/// <summary>
	/// Stays "COM1" unless a "PathCOM" span overrides it.
	/// </summary>
	string PathCOM = "COM1";

	protected void Page_Load(object sender, EventArgs e)
    {
	}

	bool InitializeSunSwitchInformations()
    {

		// No break, so the last SUNSWITCH component found wins.
		foreach (UserModule user in Configuration.UserModules)
		foreach (Component comp in user.Components)
		{
			if (comp.RawType == "SUNSWITCH")
			{
				userModule = user;
				componentMason = comp;
				SunswitchInitialized = true;
			}
		}
		// With no match, returns false and every field keeps its default.
		if (!SunswitchInitialized) return false;

		foreach (var param in userModule.Params)
        {
			if (param.Name == "Filename") SunswitchPath = param.Value;
			if (param.Name == "SyncModuleType") SyncModuleType = param.Value;
			if (param.Name == "PluginPath") PluginPath = param.Value;
		}

		// Spans come from all SUNSWITCH entries, not only the matched component, so a later entry
		// overwrites earlier values.
		foreach (HouseBaseData.Component span in HouseBaseData.Component.GetComponents("SUNSWITCH"))
		{
			foreach (HouseBaseData.ComponentSpan span2 in span.Spans)
			{
				if (span2.Name == "PathCOM") PathCOM = span2.Value;
				if (span2.Name == "PlacePath") ShuttersPath = span2.Value;

				if (span2.Name == "DAYEVENTNAME") DayEventName = span2.Value;
				if (span2.Name == "NIGHTEVENTNAME") NightEventName = span2.Value;

				if (span2.Name == "DayBoxMonday") MondayDayBox = span2.Value;
				if (span2.Name == "DayBoxTuesday") TuesdayDayBox = span2.Value;
				if (span2.Name == "DayBoxWednesday") WednesdayDayBox = span2.Value;
				if (span2.Name == "DayBoxThursday") ThursdayDayBox = span2.Value;
				if (span2.Name == "DayBoxFriday") FridayDayBox = span2.Value;
				if (span2.Name == "DayBoxSaturday") SaturdayDayBox = span2.Value;
				if (span2.Name == "DayBoxSunday") SundayDayBox = span2.Value;

				// int.Parse throws on non-numeric text; without this span the value stays null.
				if (span2.Name == "EVERYDAYSERVICE") EveryDayService = int.Parse(span2.Value);
			}
		}
		return true;
	}


	void AddRemoveCssClass(Panel panel, string Class)
    {
		// Contains is a substring match. Example: CssClass "day active" with Class "active"
		// becomes "day " and then "day initial-hidden".
		if (panel.CssClass.Contains(Class))
		{
			panel.CssClass = panel.CssClass.Replace(Class, "");
			panel.CssClass += "initial-hidden";
		}
		else
			panel.CssClass = panel.CssClass.Replace("initial-hidden", Class);
	}

	protected void ButtonGotoConfig_OnClick(object sender, EventArgs e)
    {
		Response.Redirect("SunswitchConfig.aspx");
	}
}
