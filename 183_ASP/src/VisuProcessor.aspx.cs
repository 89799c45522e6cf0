/*
 * Displays one processor, found by the name in the "Processor" query string, with its title,
 * description, nine parameters, countdown to the next run and the time since the last run.
 * Page_Init looks the processor up again on every request and fills all labels, so every handler
 * below works on a freshly loaded Processor. A timer postback refreshes the countdown and the
 * success or failure image, and it reloads the parameters unless HiddenFieldShouldUpdatePar holds
 * "false". The save, discard and execute handlers copy the textbox values to or from the processor
 * and set that field back to "true".
 */
using System;
using System.Threading;
using System.Web.Profile;
using System.Web.UI;
using HouseBaseData;
using HouseBaseData.Controls;
using HouseBaseData.Systems.ProcessControl;
using Resources;
using ScriptRunner;
// ReSharper disable RedundantUsingDirective

public partial class Panels_Computer_Assistants_Processors_VisuProcessor : Visi2PageBase
{
	#region Properties
// ReSharper disable once RedundantNameQualifier
	protected new DefaultProfile Profile
	{
		get { return (DefaultProfile)Context.Profile; }
	}
// ReSharper disable once RedundantNameQualifier
	protected new ASP.global_asax ApplicationInstance
	{
		get
		{
			return (ASP.global_asax)Context.ApplicationInstance;
		}
	}
	
	/// <summary>
	/// Returns true, if the HouseBaseManager has not sent an heartbeat in the last 11 seconds.
	/// </summary>
	public bool HouseBaseManagerDeaktivated
	{
		// True when the last heartbeat is at or before now minus 11 seconds, so a heartbeat 12
		// seconds old counts as inactive and one 5 seconds old does not. A new manager object is
		// created on every read.
		get { return (new HBHouseBaseManager().Heartbeat<=DateTime.Now.Subtract(new TimeSpan(0, 0, 0, 11))); }
	}
	#endregion

	protected void Page_Init(object sender, EventArgs e)
	{
		SecurityHelper.CheckRight("CallFunction_Regelkreise");

		if (!IsPostBack)
		{
			// On the first GET, "true" lets timer ticks reload the parameters, and _firstRun keeps
			// the first tick from showing the feedback image.
			HiddenFieldShouldUpdatePar.Value = "true";
			_firstRun = true;
		}
		Processor = HBProcessor.FindByName(Visi2Helper.UrlDecode(Request.QueryString["Processor"]));
		
		//Fills the Standardoutput in the Hidden Field:
		IntervalValue.Value = Processor.IntervalInSec.ToString();
		ProcessTitle.Text = Processor.DisplayName;

		//Fill the long description in the label
		LabelLongDescrription.Text = Processor.LongDesc.Replace("\n", "<br />").Replace(Environment.NewLine, "<br />");

		// Init runs before ASP.NET applies posted form values, so on a postback any text the user
		// typed still replaces what is loaded here.
		LoadParameterValues();

		var remaining = CalculateRemaining();
		IntervalRemainingValue.Value = remaining.ToString();
		// When the run is overdue or the manager is inactive, only the label changes and the timer
		// keeps its current settings.
		if (remaining <= 0 || HouseBaseManagerDeaktivated )
		{
			CountDownLabel.Text = Resource.OFF;
		}
		else
		{       
			TimerAutoPostBack.Enabled = false;
			// Schedules the next tick for when the countdown ends, rounded up to whole
			// milliseconds: 4.2 s gives 4200 ms and is shown as "04.2".
			TimerAutoPostBack.Interval = (int)Math.Ceiling(remaining * 1000);
			TimerAutoPostBack.Enabled = true;
			CountDownLabel.Text = remaining.ToString("00.0");
		}

		// get one time the values from the last process
		if (!IsPostBack)
		{
			// Set only on the first GET; after that, Timer_Tick and the button handlers refresh
			// it.
			CalculateLastRan();
		}
	}

	protected void Timer_Tick(object sender, EventArgs e)
	{
		SetRemainingInterval();

		// Skipped on the first tick after the initial load, so the image appears only after a tick
		// that follows another tick.
		if (!_firstRun)
		{
			FeedbackImage.Visible = true;
			ScriptManager.RegisterStartupScript(Page, Page.GetType(), "fadeInFeedback", "$('.feedbackPanelClass').fadeIn('fast');", true);
			
			// A non-blank LastRunResult counts as a failure and becomes the image tooltip; an
			// empty one shows the success message.
			if (!string.IsNullOrWhiteSpace(Processor.LastRunResult))
			{
				FeedbackImage.ImageUrl = "/Visi2/Theme/Symbols/Assistant/x40x40.png";
				FeedbackImage.ToolTip = Processor.LastRunResult;
			}
			else
			{
				FeedbackImage.ImageUrl = "/Visi2/Theme/Symbols/Assistant/true40x40.png";
				FeedbackImage.ToolTip = Resource.MSG_PROGRAM_RUN_SUCCESS;
			}
		}

		// The tick interval follows the processor interval, with 10 s used when that is zero or
		// less and 60 s as the upper limit: 5 s gives 5000 ms, and 300 s gives 300000, cut to
		// 60000.
		TimerAutoPostBack.Interval = Processor.IntervalInSec*1000 <= 0 ? 10000 : Processor.IntervalInSec*1000;
		// only update visual every minute
		if (TimerAutoPostBack.Interval > 60000) { TimerAutoPostBack.Interval = 60000; }

		_firstRun = false;

		//Update directly when the Databases is changing:
		CalculateLastRan();
		// Any value other than "false" reloads the parameters; "false" keeps the current textbox
		// contents and shows the save/cancel panel again after the partial update.
		if (HiddenFieldShouldUpdatePar.Value != "false")
		{
			LoadParameterValues();
		}
		else
		{
			if (HiddenFieldShouldUpdatePar.Value == "false")
			{
				ScriptManager.RegisterStartupScript(Page, Page.GetType(), "showsaveCancel", "$('.SaveDeletePanel').show();", true);
			}
		}
	}

	private void SetRemainingInterval()
	{
		var remaining = CalculateRemaining();

		// Nothing is sent to the client when the run is overdue, the interval is zero or the
		// manager is inactive.
		if (remaining < 0 || Processor.IntervalInSec == 0 || HouseBaseManagerDeaktivated) return;

		IntervalRemainingValue.Value = remaining.ToString();

		if(Processor.ExistsText("LastRun"))
		{
			// Passes the remaining seconds to the client function only if the processor has a
			// "LastRun" text.
			ScriptManager.RegisterStartupScript(Page, Page.GetType(), "fadeoutFeedback", "UpdateRemaining(" + remaining + ");", true);
		}
	}

	/// <summary>
	/// For each of the nine parameters, the label shows the description or, if that is empty, the
	/// resource text plus the parameter number; the tooltip is the description and the textbox gets
	/// the value.
	/// </summary>
	private void LoadParameterValues()
	{
		//read the parameter desciption or give them a standard text field
		Par1Label.Text = !string.IsNullOrEmpty(Processor.Par1Desc) ? Processor.Par1Desc : Resource.CONFIG_PROCESSOR_PARAMETER + " " + 1;
		Par1Label.ToolTip = Processor.Par1Desc;
		TextBoxParamter1Value.Text = Processor.Par1;

		if (string.IsNullOrEmpty(Processor.Par1Desc) && string.IsNullOrEmpty(Processor.Par1))
		{
			// Greyed out only when both the description and the value are empty; any other case
			// clears the whole CssClass.
			Par1Label.CssClass += " labelbleak";
		}
		else
		{
			Par1Label.CssClass = "";
		}

		//read the parameter desciption or give them a standard text field
		Par2Label.Text = !string.IsNullOrEmpty(Processor.Par2Desc) ? Processor.Par2Desc : Resource.CONFIG_PROCESSOR_PARAMETER + " " + 2;
		Par2Label.ToolTip = Processor.Par2Desc;
		TextBoxParamter2Value.Text = Processor.Par2;

		if (string.IsNullOrEmpty(Processor.Par2Desc) && string.IsNullOrEmpty(Processor.Par2))
		{
			Par2Label.CssClass += " labelbleak";
		}
		else
		{
			Par2Label.CssClass = "";
		}

		//read the parameter desciption or give them a standard text field
		Par3Label.Text = !string.IsNullOrEmpty(Processor.Par3Desc) ? Processor.Par3Desc : Resource.CONFIG_PROCESSOR_PARAMETER + " " + 3;
		Par3Label.ToolTip = Processor.Par3Desc;
		TextBoxParamter3Value.Text = Processor.Par3;

		if (string.IsNullOrEmpty(Processor.Par3Desc) && string.IsNullOrEmpty(Processor.Par3))
		{
			Par3Label.CssClass += " labelbleak";
		}
		else
		{
			Par3Label.CssClass = "";
		}

		//read the parameter desciption or give them a standard text field
		Par4Label.Text = !string.IsNullOrEmpty(Processor.Par4Desc) ? Processor.Par4Desc : Resource.CONFIG_PROCESSOR_PARAMETER + " " + 4;
		Par4Label.ToolTip = Processor.Par4Desc;
		TextBoxParamter4Value.Text = Processor.Par4;

		if (string.IsNullOrEmpty(Processor.Par4Desc) && string.IsNullOrEmpty(Processor.Par4))
		{
			Par4Label.CssClass += " labelbleak";
		}
		else
		{
			Par4Label.CssClass = "";
		}

		//read the parameter desciption or give them a standard text field
		Par5Label.Text = !string.IsNullOrEmpty(Processor.Par5Desc) ? Processor.Par5Desc : Resource.CONFIG_PROCESSOR_PARAMETER + " " + 5;
		Par5Label.ToolTip = Processor.Par5Desc;
		TextBoxParamter5Value.Text = Processor.Par5;

		if (string.IsNullOrEmpty(Processor.Par5Desc) && string.IsNullOrEmpty(Processor.Par5))
		{
			Par5Label.CssClass += " labelbleak";
		}
		else
		{
			Par5Label.CssClass = "";
		}

		//read the parameter desciption or give them a standard text field
		Par6Label.Text = !string.IsNullOrEmpty(Processor.Par6Desc) ? Processor.Par6Desc : Resource.CONFIG_PROCESSOR_PARAMETER + " " + 6;
		Par6Label.ToolTip = Processor.Par6Desc;
		TextBoxParamter6Value.Text = Processor.Par6;

		if (string.IsNullOrEmpty(Processor.Par6Desc) && string.IsNullOrEmpty(Processor.Par6))
		{
			Par6Label.CssClass += " labelbleak";
		}
		else
		{
			Par6Label.CssClass = "";
		}

		//read the parameter desciption or give them a standard text field
		Par7Label.Text = !string.IsNullOrEmpty(Processor.Par7Desc) ? Processor.Par7Desc : Resource.CONFIG_PROCESSOR_PARAMETER + " " + 7;
		Par7Label.ToolTip = Processor.Par7Desc;
		TextBoxParamter7Value.Text = Processor.Par7;

		if (string.IsNullOrEmpty(Processor.Par7Desc) && string.IsNullOrEmpty(Processor.Par7))
		{
			Par7Label.CssClass += " labelbleak";
		}
		else
		{
			Par7Label.CssClass = "";
		}

		//read the parameter desciption or give them a standard text field
		Par8Label.Text = !string.IsNullOrEmpty(Processor.Par8Desc) ? Processor.Par8Desc : Resource.CONFIG_PROCESSOR_PARAMETER + " " + 8;
		Par8Label.ToolTip = Processor.Par8Desc;
		TextBoxParamter8Value.Text = Processor.Par8;

		if (string.IsNullOrEmpty(Processor.Par8Desc) && string.IsNullOrEmpty(Processor.Par8))
		{
			Par8Label.CssClass += " labelbleak";
		}
		else
		{
			Par8Label.CssClass = "";
		}

		//read the parameter desciption or give them a standard text field
		Par9Label.Text = !string.IsNullOrEmpty(Processor.Par9Desc) ? Processor.Par9Desc : Resource.CONFIG_PROCESSOR_PARAMETER + " " + 9;
		Par9Label.ToolTip = Processor.Par9Desc;
		TextBoxParamter9Value.Text = Processor.Par9;

		if (string.IsNullOrEmpty(Processor.Par9Desc) && string.IsNullOrEmpty(Processor.Par9))
		{
			Par9Label.CssClass += " labelbleak";
		}
		else
		{
			Par9Label.CssClass = "";
		}

		//add a "=" behind the discription
		Par1Label.Text = Par1Label.Text + " = ";
		Par2Label.Text = Par2Label.Text + " = ";
		Par3Label.Text = Par3Label.Text + " = ";
		Par4Label.Text = Par4Label.Text + " = ";
		Par5Label.Text = Par5Label.Text + " = ";
		Par6Label.Text = Par6Label.Text + " = ";
		Par7Label.Text = Par7Label.Text + " = ";
		Par8Label.Text = Par8Label.Text + " = ";
		Par9Label.Text = Par9Label.Text + " = ";
	}

	/// <summary>
	/// Copies all nine textbox values onto the processor's parameters in order, including empty
	/// ones.
	/// </summary>
	private void SaveParameterValues()
	{
		Processor.Par1 = TextBoxParamter1Value.Text;
		Processor.Par2 = TextBoxParamter2Value.Text;
		Processor.Par3 = TextBoxParamter3Value.Text;
		Processor.Par4 = TextBoxParamter4Value.Text;
		Processor.Par5 = TextBoxParamter5Value.Text;
		Processor.Par6 = TextBoxParamter6Value.Text;
		Processor.Par7 = TextBoxParamter7Value.Text;
		Processor.Par8 = TextBoxParamter8Value.Text;
		Processor.Par9 = TextBoxParamter9Value.Text;

	}

	private double CalculateRemaining()
	{
		// Seconds until the next run: last run 10:00:00 with a 60 s interval, read at 10:00:45,
		// gives 15. The value is negative once the run is overdue.
		return (Processor.LastRun.AddSeconds(Processor.IntervalInSec) - DateTime.Now).TotalSeconds;
	}

	private void CalculateLastRan()
	{
		// Both times become file-time ticks, so their difference in minutes can be compared with
		// the hour and day limits below.
		var Last = new TimeSpan(Processor.LastRun.ToFileTime());
		var minutes = new TimeSpan(DateTime.Now.ToFileTime()).TotalMinutes - Last.TotalMinutes;

		//sets the "last ran" label according to the diference in minutes
		if (minutes < 60)
		{
			// Under an hour, whole minutes are shown, rounded down: 59.9 gives 59.
			LabelLastRun.Text = string.Format(Resource.CONFIG_PROCESSOR_LAST_RAN_MINUTES, Math.Floor(minutes));
		}
		else if (minutes < 1440)
		{
			// From 60 to 1439 minutes, whole hours are shown, rounded down: 90 minutes gives 1.
			LabelLastRun.Text = string.Format(Resource.CONFIG_PROCESSOR_LAST_RAN_HOURS, Math.Floor(minutes / 60));
		}
		else
		{
			// Days are rounded to the nearest whole number, with halves going to the even value:
			// 3000 minutes is about 2.08 and gives 2, and 3600 minutes is 2.5 and also gives 2.
			LabelLastRun.Text = string.Format(Resource.CONFIG_PROCESSOR_LAST_RAN_DAYS, Math.Round((minutes / 60) / 24, MidpointRounding.ToEven));
		}
	}


	protected void ConfigButton_OnClick(object sender, EventArgs e)
	{
		// Passes the processor entry name and a return address so the config page can lead back to
		// this processor.
		Response.Redirect("ConfigProcessor.aspx?Processor=" + Processor.EntryName + "&BackAds=VisuProcessor.aspx?Processor="+ Processor.EntryName);
	}

	protected void BackButton_OnClick(object sender, EventArgs e)
	{
		Response.Redirect("Processors.aspx?");
	}

	/// <summary>
	/// After saving, "true" lets the next tick reload the parameters from the processor, and the
	/// last-run and countdown displays are refreshed at once.
	/// </summary>
	protected void OnButtonWasClicked(object sender, EventArgs e)
	{
		//"savebuttonwasclicked" in the ButtonTag of the updatePanel was triggered:
		SaveParameterValues();
		HiddenFieldShouldUpdatePar.Value = "true";

		CalculateLastRan();
		SetRemainingInterval();
	}

	protected void OnDiscardChangesClicked(object sender, EventArgs e)
	{
		// Overwrites the user's edits with the values the processor holds now.
		LoadParameterValues();
		HiddenFieldShouldUpdatePar.Value = "true";
	}


	protected void ExecuteButton_OnClick(object sender, EventArgs e)
	{
		// instant start
		SaveParameterValues();
		HiddenFieldShouldUpdatePar.Value = "true";
		// Saves the edited parameters first, then starts the script command "ProceedProcessor"
		// followed by the quoted entry name.
		ScriptRunnerWrapper.RunScript(Processor, null ,"ProceedProcessor \"" + Processor.EntryName+"\"");
		// The request thread waits one second before the client countdown is set to 0.5 s and the
		// last-run label is computed.
		Thread.Sleep(1000);

		ScriptManager.RegisterStartupScript(Page, Page.GetType(), "fadeoutFeedback", "UpdateRemaining(" + 0.5 + ");", true);

		CalculateLastRan();

		// Alerts the user when the manager reports not started or its heartbeat is stale; the
		// message is URL-encoded before it is placed in the script.
		if (!new HBHouseBaseManager().Started || HouseBaseManagerDeaktivated)
		{
			ScriptManager.RegisterStartupScript(Page, GetType(), "alert", "altavioAlert('" + Visi2Helper.UrlEncode(Resource.CONGIF_PROCESSOR_MSG_ERR_HOUSEBASEMANAGER_NOT_RUNNING) + "');", true);
		}
	}


	#region Vars

	/// <summary>
	/// Being static, this flag is shared by every request and every instance of this page in the
	/// application.
	/// </summary>
	private static bool _firstRun = true;
	/// <summary>
	/// Set in Page_Init from the query string before any event handler runs.
	/// </summary>
	public HBProcessor Processor;

	#endregion
}
