/*
 * Edits one sun-dependent time switch, which is looked up by the "id" query string. Page_Init
 * fills a sun-time table for the client, loads the switch and, on the first request only, fills
 * the date range, index and weekdays from it. Page_Load turns the stored sun angles into slider
 * percentages and registers the client script that shows them. When the master page's save button
 * fires, Save turns the slider percentages and the chosen dates back into angles and days of the
 * year. AdjustDayFor trims each day dropdown to the length of its chosen month.
 */
using System;
using System.Linq;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Collections.Generic;
using System.Globalization;
using System.Web.Services;
using System.Web.Script.Serialization;
using HouseBaseData;
using HouseBaseData.Controls;
using HouseBaseData.Enum;
using Resources;

public partial class Panels_Computer_Assistants_Sunswitch_SunswitchConfig : Visi2PageBase
{
	private HBTimeSwitchSun _sunswitch;
	private HBNode _visiNode;

	/// <summary>
	/// Sun times for each whole angle from -18 to 18; they are serialized into SunTimesValues for
	/// the client.
	/// </summary>
	public List<MemorySunTimes> SunTimes { get; set; }

	protected void Page_Init(object sender, EventArgs e)
	{
		SecurityHelper.CheckRight("TimeSwitch_Prg", null);
		
		// The save handler is subscribed again on each request because the page is a new object
		// every time.
		Master.SaveClicked += MasterOnSaveClicked;
		Master.SetBackAds = "Sunswitch.aspx";

		if (SunTimes == null)
		{
			SunTimes = new List<MemorySunTimes>();

			// -18 to 18 inclusive gives 37 entries, one per whole degree. Each entry uses the same
			// value for rising and setting and is calculated for yesterday at the configured
			// position.
			for (int i = -18; i < 19; i++)
			{
				SunTimes.Add(new HouseBaseData.Controls.MemorySunTimes
				{
					CalcDay = DateTime.Today.Subtract(new TimeSpan(1, 0, 0, 0)),
					Calculate = true,
					SunDown = i,
					SunUp = i,
					DistanceOn = Double.MaxValue,
					DistanceOff = Double.MaxValue
				});
			}

			HBTimeSwitchSun.CalculateSunTimes(SunTimes, new HBRoot().PosLatitudeAsFloat, new HBRoot().PosLongitudeAsFloat);
		}

		JavaScriptSerializer js = new JavaScriptSerializer();
		// This is serialized on every request, postbacks included, so the hidden field always
		// holds the table.
		SunTimesValues.Value = js.Serialize(SunTimes);

		// Returning false after the confirm call stops the button from posting back directly on
		// click.
		ButtonDeleteTimeSwitch.OnClientClick += "altavioConfirm(this, '" +
		                    Visi2Helper.UrlEncode(Resources.Resource.MSG_CONFIRM_DELETE_TIMESWITCH) +
		                    "'); return false;";

		ButtonAlways.PressColor = GlobalParameters.DefaultGreenColorAsHex;
		ButtonAlways.PressTextColor = "ffffff";

		if (!string.IsNullOrWhiteSpace(Request.QueryString["id"]))
		{
			_sunswitch = HBTimeSwitchSun.GetByEntryName(Visi2Helper.UrlDecode(Request.QueryString["id"]));

			URL_TextBox.Text = Request.RawUrl + "&Standalone=false";
		}
		// A missing id, or one that matches no switch, ends init here. The assistant is not added,
		// and Page_Load and save both skip a null _sunswitch.
		if (_sunswitch == null)
		{
			ConfigTabTimeSwitch.Tab = "TimeSwitch path not given";
			return;
		}
		// Only the first request fills the form. On postbacks the user's selections come back
		// through view state.
		if (!IsPostBack)
		{
			TextBoxDescription.Text = _sunswitch.Description;

			ConfigTabTimeSwitch.Title = Resource.BUTTON_EDIT +": " + _sunswitch.DisplayName;

			// FromDayOfYear 0 together with ToDayOfYear 999 marks the whole year; Save writes that
			// pair.
			if (_sunswitch.FromDayOfYear == 0)
			{
				SetDropdownToValue(DayFrom, "01");
				SetDropdownToValue(MonthFrom, "01");
			}
			else
			{
				// The formatted date is split on '.' with the day at index 0 and the month at
				// index 1. The day list is trimmed to the month before the day is selected, so a
				// day such as "31" exists first when the month allows it.
				string[] createdDateDayMonth = _sunswitch.FormatedDateFromDayOfYear().Split('.');
				SetDropdownToValue(MonthFrom, createdDateDayMonth[1]);
				AdjustDayFor(DayFrom, int.Parse(createdDateDayMonth[1]));
				SetDropdownToValue(DayFrom, createdDateDayMonth[0]);
			}

			if (_sunswitch.ToDayOfYear == 999)
			{
				SetDropdownToValue(DayTo, "31");
				SetDropdownToValue(MonthTo, "12");
			}
			else
			{
				String[] expireDateDayMonth = _sunswitch.FormatedDateToDayOfYear().Split('.');
				SetDropdownToValue(MonthTo, expireDateDayMonth[1]);
				AdjustDayFor(DayTo, int.Parse(expireDateDayMonth[1]));
				SetDropdownToValue(DayTo, expireDateDayMonth[0]);
			}

			if (_sunswitch.Index != 0)
			{
			    textBoxIndex.Text = _sunswitch.Index.ToString();
			}
			Week.SelectedDays = _sunswitch.Days;
		}

		_visiNode = _sunswitch.GetSubNode("VisiFiles");
		
		entryNameHidden.Value = _sunswitch.EntryName;

		// The assistant is loaded in Page_Init on every request, since dynamically added controls
		// are not kept between requests.
		mobile_Assistants_Timeswitch_TimeAssistant assistant = (mobile_Assistants_Timeswitch_TimeAssistant)LoadControl("~/mobile/Assistants/Timeswitch/TimeAssistant.ascx");

	    assistant.HelperNode = _sunswitch.GetSubNode("VisiFiles");
	    assistant.TimeSwitch = _sunswitch;
	    assistant.IsSunSwitch = true;

		AssistantPlaceHolder.Controls.Add(assistant);
	}

	protected void Page_Load(object sender, EventArgs e)
	{
		if (_sunswitch != null)
			InitSunRiseSet();

		// Mono writes an update panel nested in the tab's panel (the dates, sun heights, assistant) into
		// the tab's output, which an asynchronous postback sends only when the tab's panel is updated.
		if (ScriptManager.GetCurrent(Page).IsInAsyncPostBack)
		{
			ConfigTabTimeSwitch.UpdatePanel.Update();
		}
	}

	protected void Page_PreRender(object sender, EventArgs e)
	{
		// This runs after the click handlers, so the pressed state reflects both ButtonAlways and
		// manual choices of 1 January to 31 December.
		if (DayFrom.SelectedValue == "01" && MonthFrom.SelectedValue == "01" && DayTo.SelectedValue == "31" && MonthTo.SelectedValue == "12")
		{
			ButtonAlways.Pressed = true;
		}
		else
		{
			ButtonAlways.Pressed = false;
		}
	}
	
	private void InitSunRiseSet()
	{
		if (!IsPostBack)
		{
			var sr = _sunswitch.SunUp;
			double sunRise;
			// A SunUp of 360 means not set and becomes -1. Otherwise the angle range -18..18 is
			// shifted to 0..36 and scaled to percent. For example, -6 becomes 12, which gives
			// 33.33.
			if (Math.Abs(sr - 360) > 0.1)
			{
				sr += 18;
				sunRise = sr/36.0*100.0f;
			}
			else
			{
				sunRise = -1;
			}

			var ss = _sunswitch.SunDown;
			double sunSet;
			// A SunDown of -360 means not set. The percentage is mirrored: 6 becomes 24, then 100
			// - 66.67 gives 33.33.
			if (Math.Abs(ss - -360) > 0.1)
			{
				ss += 18;
				sunSet = 100.0 - ss/36.0*100.0;
			}
			else
			{
				sunSet = -1;
			}

			this.SunRise.Value = sunRise.ToString(CultureInfo.InvariantCulture);
			this.SunSet.Value = sunSet.ToString(CultureInfo.InvariantCulture);

			// The first request passes the computed values. Postbacks pass the values that came
			// back in the hidden fields.
			ScriptManager.RegisterStartupScript(this, GetType(), "InitialSunSettings",
				"setTimeout(function(){InitiSunSwitch('" + sunSwitchEntryDiv.ClientID + "','" + HttpUtility.JavaScriptStringEncode(_sunswitch.EntryName) +
				"', " + sunRise.ToString(CultureInfo.InvariantCulture) + "," + sunSet.ToString(CultureInfo.InvariantCulture) + ",false,true)},30);", true);
		}
		else
		{
			ScriptManager.RegisterStartupScript(this, GetType(), "InitialSunSettings",
				"setTimeout(function(){InitiSunSwitch('" + sunSwitchEntryDiv.ClientID + "','" + HttpUtility.JavaScriptStringEncode(_sunswitch.EntryName) +
				"', " + ToScriptNumber(SunRise.Value) + "," + ToScriptNumber(SunSet.Value) + ",false,false)},30);", true);

		}

		sunSwitchEntryDiv.Attributes["data-entry"] = _sunswitch.EntryName;
	}

	/// <summary>
	/// A hidden-field value that does not parse as an invariant-culture number becomes -1, so the
	/// script always receives a number literal.
	/// </summary>
	private static string ToScriptNumber(string value)
	{
		double number;
		return double.TryParse(value, NumberStyles.Float, CultureInfo.InvariantCulture, out number)
			? number.ToString(CultureInfo.InvariantCulture)
			: "-1";
	}

    private void MasterOnSaveClicked(object sender, EventArgs eventArgs)
	{
		if (_sunswitch != null)
			Save();
	}

	protected void ButtonAlways_OnClick(object sender, EventArgs e)
	{
		SetDropdownToValue(MonthFrom, "01");
		AdjustDayFor(DayFrom, 1);
		SetDropdownToValue(DayFrom, "01");

		SetDropdownToValue(MonthTo, "12");
		AdjustDayFor(DayTo, 12);
		SetDropdownToValue(DayTo, "31");
	}

	protected void ButtonDeleteTimeSwitch_OnClick(object sender, EventArgs e)
	{
		try
		{
			// A user without the right falls through to the not-enough-rights alert. A failing
			// delete shows its message instead.
			if (SecurityHelper.HasRight(Assistants.Timeswitch))
			{
                _sunswitch.Delete();

				Response.Redirect("~/Panels/Computer/Assistants/Sunswitch/Sunswitch.aspx");
				return;
			}
		}
		catch (Exception ex)
		{
			ScriptManager.RegisterStartupScript(this, GetType(), "error",
				"altavioAlert('" + Visi2Helper.UrlEncode(Resources.Resource.CONFIG_SUNSWITCH_MSG_ERR_DELETE) + ": " + HttpUtility.JavaScriptStringEncode(ex.Message.Replace("\r\n", " ")) + "');", true);

			return;
		}

		ScriptManager.RegisterStartupScript(this, GetType(), "error",
			"altavioAlert('" + Visi2Helper.UrlEncode(Resources.Resource.MSG_ERROR_NOT_ENOUGH_RIGHTS) + "');",
			true);
	}

	protected void ChangedMonthFrom(object sender, EventArgs e)
	{
		DropDownList origin = (DropDownList) sender;
		AdjustDayFor(DayFrom, int.Parse(origin.SelectedValue));
	}

	protected void ChangedMonthTo(object sender, EventArgs e)
	{
		DropDownList origin = (DropDownList) sender;
		AdjustDayFor(DayTo, int.Parse(origin.SelectedValue));
	}
    /// <summary>
    /// This inverts InitSunRiseSet. -1 gives the 360 marker, and anything else maps from 0..100 to
    /// -18..18, rounded to three decimals. For example, 33.333 becomes 12.0 - 18 = -6. With invert,
    /// -6 becomes 6 and the marker becomes -360.
    /// </summary>
    private double CalculateAngleFromPercentage(double percentage, bool invert = false)
	{
		double value;
		if (Math.Abs(percentage - -1) < 0.1)
		{
			value = 360;
		}
		else
		{
			value = Math.Round(0.36*percentage, 3);
			value -= 18.0; 
		}

		if (invert)
		{
			value *= -1.0;
		}
		return value;
	}

	private void Save()
	{
		_sunswitch.Description = TextBoxDescription.Text;

		_sunswitch.SunUp = CalculateAngleFromPercentage(double.Parse(SunRise.Value, CultureInfo.InvariantCulture));
		_sunswitch.SunDown = CalculateAngleFromPercentage(double.Parse(SunSet.Value, CultureInfo.InvariantCulture), true);

		// Dates are built in the current year. Their day of year therefore depends on whether that
		// year is a leap year.
		var newFromTo = new DateTime(DateTime.Now.Year , int.Parse(MonthFrom.SelectedValue), int.Parse(DayFrom.SelectedValue));
		var newToFrom = new DateTime(DateTime.Now.Year, int.Parse(MonthTo.SelectedValue), int.Parse(DayTo.SelectedValue));

		// The whole-year markers are written only when the end date's day of year exceeds 365. For
		// 31 December this holds only in a leap year; in other years days 1 and 365 are stored.
		if (newFromTo.Date.DayOfYear == 1 && newToFrom.Date.DayOfYear > 365)
		{
			_sunswitch.FromDayOfYear = 0;
			_sunswitch.ToDayOfYear = 999;
		}
		else
		{
			_sunswitch.FromDayOfYear = newFromTo.Date.DayOfYear;
			_sunswitch.ToDayOfYear = newToFrom.Date.DayOfYear;
		}

		int newIndex;
		// An empty or non-numeric index leaves the stored index unchanged.
		if (Int32.TryParse(textBoxIndex.Text, out newIndex))
		{
            _sunswitch.Index = newIndex;
		}

		string seldays = Week.Save();

        _sunswitch.Days = seldays;
	}

	/// <summary>
	/// If no item matches the value, the current selection stays as it is.
	/// </summary>
	private static void SetDropdownToValue(DropDownList dropDownControl, String setValue)
	{
		int setEntry = 0;
		foreach (ListItem item in dropDownControl.Items)
		{
			if (item.Value == setValue)
			{
				dropDownControl.SelectedIndex = setEntry;
				break;
			}
			setEntry++;
		}
	}

	/// <summary>
	/// A month outside 1..12 leaves the list untouched. February always gets 28 days.
	/// </summary>
	private void AdjustDayFor(DropDownList days, int selectedMonth)
	{
		var month = selectedMonth;

		switch (month)
		{
			default:
				return;

			///31 days
			case 1:
				Days31(days);
				break;
			case 2:
				Days28(days);
				break; //28
			case 3:
				Days31(days);
				break;
			case 4:
				Days30(days);
				break; //30
			case 5:
				Days31(days);
				break;
			case 6:
				Days30(days);
				break; //30
			case 7:
			case 8:
				Days31(days);
				break;
			case 9:
				Days30(days);
				break; //30
			case 10:
				Days31(days);
				break;
			case 11:
				Days30(days);
				break; //30
			case 12:
				Days31(days);
				break;
		}
	}

	/// <summary>
	/// Missing days 29 to 31 are appended at the end of the list, in that order.
	/// </summary>
	private static void Days31(DropDownList days)
	{
		if (!days.Items.Contains(new ListItem("29")))
		{
			days.Items.Add("29");
		}
		if (!days.Items.Contains(new ListItem("30")))
		{
			days.Items.Add("30");
		}
		if (!days.Items.Contains(new ListItem("31")))
		{
			days.Items.Add("31");
		}
	}

	/// <summary>
	/// Days 29 and 30 are added if missing and day 31 is removed, so a selected 31 is lost.
	/// </summary>
	private static void Days30(DropDownList days)
	{
		if (!days.Items.Contains(new ListItem("29")))
		{
			days.Items.Add("29");
		}
		if (!days.Items.Contains(new ListItem("30")))
		{
			days.Items.Add(new ListItem("30"));
		}
		if (days.Items.Contains(new ListItem("31")))
		{
			days.Items.Remove(new ListItem("31"));
		}
	}

	/// <summary>
	/// Days 29, 30 and 31 are removed, leaving 1 to 28.
	/// </summary>
	private static void Days28(DropDownList days)
	{
		if (days.Items.Contains(new ListItem("31")))
		{
			days.Items.Remove(new ListItem("31"));
		}
		if (days.Items.Contains(new ListItem("30")))
		{
			days.Items.Remove(new ListItem("30"));
		}
		if (days.Items.Contains(new ListItem("29")))
		{
			days.Items.Remove(new ListItem("29"));
		}
	}
}
