/*
 * Shows the "Log-*.txt" files of one per-interface or per-device log folder in a web page.
 * Page_Load builds the folder path from the query string and keeps it only if it stays inside the
 * base log folder. Initialize then fills the file list and a default time window, renders the
 * selected file as a table and picks which delete button to show. The path sits in _analyzerLogDir
 * and is rebuilt on every request, so the delete handlers, which run after Page_Load, use it too.
 * Rendering reads the file twice: GetColumns collects the key=value column names, then ShowData
 * adds rows newest first, filtered by time and capped by the entry count.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Web;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Text;
using System.Timers;
using System.Globalization;
using HouseBaseData;
using System.IO;

public class Panels_Computer_Assistants_AnalyzerLog_ShowAnalyzerLog : Visi2PageBase, System.Web.SessionState.IRequiresSessionState
{
	protected HtmlHead Head1;
	protected ScriptManager MainScriptManager;
	protected HtmlGenericControl title;
	protected ListBox ListBoxLogFiles;
	protected TextBox TextBoxFromHour;
	protected TextBox TextBoxFromMinute;
	protected TextBox TextBoxToHour;
	protected TextBox TextBoxToMinute;
	protected ListBox ListBoxNumberOfEntries;
	protected HtmlGenericControl SpanFilesExist;
	protected HtmlGenericControl SpanFilesDoNotExist;
	protected ASP.usercontrols_button_ascx ButtonRefresh;
	protected ASP.usercontrols_button_ascx ButtonDelete;
	protected HtmlGenericControl DivDelete;
	protected ASP.usercontrols_button_ascx ButtonDeleteAll;
	protected HtmlGenericControl DivDeleteAll;
	protected HtmlImage AniamtedLoading;
	protected HtmlGenericControl DivPleaseWait;
	protected PlaceHolder PlaceHolderData;
	protected HtmlGenericControl content;
	protected UpdatePanel UpdatePanel;
	protected HtmlForm MainForm;

	protected System.Web.Profile.DefaultProfile Profile { get { return (System.Web.Profile.DefaultProfile)Context.Profile; } }
	protected ASP.global_asax ApplicationInstance { get { return Context.ApplicationInstance as ASP.global_asax; } }

	/// <summary>
	/// Log folder for this request; null when the built path resolves outside the base folder,
	/// which makes Directory.Exists false in Initialize and skips both delete handlers.
	/// </summary>
	private string _analyzerLogDir;

	public void Page_Load(object sender, EventArgs e)
	{
		Visi2Helper.SetLastAccessed(this.Page, this.Session);

		ButtonDelete.OnClientClick += "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resources.Resource.CONFIG_LOG_MSG_CONFIRM_DELETE_CURRENT_LOG_FILE) + "'); return false;";
		ButtonDeleteAll.OnClientClick += "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resources.Resource.CONFIG_LOG_MSG_CONFIRM_DELETE_ALL_LOG_FILES) + "'); return false;";

		var analyzerLogBaseDir = Path.Combine(Visi2Helper.HouseBasePath, "Log", "Analyzer_Log");
		// "interface" takes priority; otherwise "device" is used even when it is absent, which
		// yields a folder named just "Controls_Devices_".
		var interfaceName = Visi2Helper.UrlDecode(Request.QueryString["interface"]);
		if (!String.IsNullOrEmpty(interfaceName))
		{
			_analyzerLogDir = Path.Combine(analyzerLogBaseDir, "Interface_" + interfaceName);
		}
		else
		{
			var deviceName = Visi2Helper.UrlDecode(Request.QueryString["device"]);
			_analyzerLogDir = Path.Combine(analyzerLogBaseDir, "Controls_Devices_" + deviceName);
		}

		// A name containing separators and ".." segments could resolve above the base folder; such
		// a path is dropped here.
		if (!IsInsideFolder(_analyzerLogDir, analyzerLogBaseDir))
		{
			_analyzerLogDir = null;
		}

		this.Initialize();
	}

	/// <summary>
	/// Both paths are normalised with GetFullPath and one separator is appended to the base, so a
	/// sibling like "Analyzer_LogX" is not taken as inside. The comparison ignores case, the base
	/// folder itself does not count, and any exception (invalid characters, null) counts as
	/// outside.
	/// </summary>
	private static bool IsInsideFolder(string path, string baseFolder)
	{
		try
		{
			string fullBase = Path.GetFullPath(baseFolder).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) + Path.DirectorySeparatorChar;
			return Path.GetFullPath(path).StartsWith(fullBase, StringComparison.OrdinalIgnoreCase);
		}
		catch (Exception)
		{
			return false;
		}
	}

	private void Initialize()
	{
		if (!Directory.Exists(_analyzerLogDir))
		{
			// With no folder the page only alerts and returns, leaving the list, table and buttons
			// unfilled.
			ScriptManager.RegisterStartupScript(this.Page, this.GetType(), String.Empty, "altavioAlert('" + Visi2Helper.UrlEncode(Resources.Resource.CONFIG_LOG_MSG_ERR_LOG_FOLDER_DOES_NOT_EXIST) + "');", true);
			return;
		}
		// InitalizeLogFiles has to be called first, because it contains the default values for form fields
		this.InitalizeLogFiles();
		this.ShowData();
		this.UpdateDeleteButtons();

		// The table script is registered only after the folder exists and the table markup was
		// added.
		ScriptManager.RegisterStartupScript(Page, this.GetType(), "initDataTable", "initDataTable();", true);
	}

	/// <summary>
	/// Collects the log files and marks today's file by its "Log-yyyy-MM-dd" name prefix, ignoring
	/// case.
	/// </summary>
	private void InitalizeLogFiles()
	{
		List<string> analyzerLogFiles = new List<string>();
		string currentDateLogFile = String.Empty;
		foreach (string logFile in Directory.GetFiles(_analyzerLogDir, "Log-*.txt"))
		{
			analyzerLogFiles.Add(logFile);
			if (Path.GetFileName(logFile).StartsWith("Log-" + DateTime.Now.ToString("yyyy-MM-dd"), true, CultureInfo.CurrentCulture))
			{
				currentDateLogFile = Path.GetFileName(logFile);
			}
		}
		analyzerLogFiles.Sort();
		// The full paths share one folder, so sorting follows the file names; with yyyy-MM-dd
		// dates, reversing puts the newest file first.
		analyzerLogFiles.Reverse();

		SpanFilesDoNotExist.Attributes["style"] = (analyzerLogFiles.Count == 0) ? String.Empty : "display:none";
		SpanFilesExist.Attributes["style"] = (analyzerLogFiles.Count != 0) ? String.Empty : "display:none";

		// Saved before Clear so that a postback keeps the chosen file selected if it is still in
		// the folder.
		String previousValue = ListBoxLogFiles.SelectedValue;

		ListBoxLogFiles.Items.Clear();
		// The blank item at index 0 means "no file": UpdateDeleteButtons treats index 0 as nothing
		// selected and Items.Count - 1 as the file count.
		ListBoxLogFiles.Items.Add(String.Empty);
		foreach (string logFile in analyzerLogFiles)
		{
			// Example: "Log-2015-11-25.txt" gives "2015-11-25", shown as "25.11.2015"; other names
			// keep the raw text after "Log-", and a failed parse leaves MinValue, so the label is
			// unchanged.
			String dateText = Path.GetFileNameWithoutExtension(logFile).Substring("Log-".Length);
			if (dateText.Length == 10)
			{
				DateTime datetime;
				DateTime.TryParseExact(dateText.Substring(0, 10), "yyyy-MM-dd", CultureInfo.InvariantCulture, DateTimeStyles.None, out datetime);
				if (datetime != DateTime.MinValue)
				{
					dateText = datetime.ToString("dd.MM.yyyy");
				}
			}
			String fileValue = Path.GetFileName(logFile);
			ListBoxLogFiles.Items.Add(new ListItem(dateText, fileValue));
			// On the first request the defaults are 1000 entries and today's file, or else the
			// blank item; these are set inside the loop, so only when at least one file exists.
			if (!this.IsPostBack)
			{
				ListBoxNumberOfEntries.SelectedValue = "1000";
				if (!String.IsNullOrEmpty(currentDateLogFile))
				{
					ListBoxLogFiles.SelectedValue = currentDateLogFile;
				}
				else
				{
					ListBoxLogFiles.SelectedIndex = 0;
				}
			}
			else if (fileValue == previousValue)
			{
				ListBoxLogFiles.SelectedValue = fileValue;
			}
		}

		// The time window is reset only on first load or when the file list caused the postback;
		// other postbacks keep the times the user entered.
		if (!this.IsPostBack || Visi2Helper.GetPostBackControl(this.Page) == ListBoxLogFiles)
		{
			if (!String.IsNullOrEmpty(currentDateLogFile) && currentDateLogFile == ListBoxLogFiles.SelectedValue)
			{
				// For today's file the window runs from one hour before now to one hour after,
				// e.g. at 14:25 it is 13:25 to 15:25. At hour 0 the start is 00:00 and at hour 23
				// the end is 23:59, so the window never crosses into another day.
				DateTime selectedHour = DateTime.Now.Subtract(new TimeSpan(1, 0, 0));
				DateTime selectedPreviousHour = DateTime.Now.Add(new TimeSpan(1, 0, 0));
				TextBoxFromHour.Text = DateTime.Now.Hour == 0 ? "00" : selectedHour.ToString("HH");
				TextBoxFromMinute.Text = DateTime.Now.Hour == 0 ? "00" : selectedHour.ToString("mm");
				TextBoxToHour.Text = DateTime.Now.Hour >= 23 ? "23" : selectedPreviousHour.ToString("HH");
				TextBoxToMinute.Text = DateTime.Now.Hour >= 23 ? "59" : selectedPreviousHour.ToString("mm");
			}
			else
			{
				TextBoxFromHour.Text = "00";
				TextBoxFromMinute.Text = "00";
				TextBoxToHour.Text = "23";
				TextBoxToMinute.Text = "59";
			}
		}
	}

	/// <summary>
	/// With a file selected, only the single delete is shown. With none selected but files present,
	/// only delete-all is shown, with a message listing up to ten file names. With no files, both
	/// are hidden.
	/// </summary>
	private void UpdateDeleteButtons()
	{
		if (ListBoxLogFiles.SelectedIndex > 0)
		{
			DivDelete.Attributes["style"] = "float:left;display:table-cell;vertical-align:bottom;margin-left:30px";
			DivDeleteAll.Attributes["style"] = "display:none";
		}
		else if(ListBoxLogFiles.Items.Count > 1)
		{
			StringBuilder fileParameter = new StringBuilder("<br/>");
			for (int i = 1; i <= 10; i++)
			{
				if (ListBoxLogFiles.Items.Count > i && ListBoxLogFiles.Items[i] != null)
				{
					fileParameter.AppendFormat("{0}<br/>", ListBoxLogFiles.Items[i].Value);
				}
			}
			if (ListBoxLogFiles.Items.Count > 10)
			{
				fileParameter.Append("...<br/>");
			}

			// Items.Count - 1 leaves out the blank item.
			String confirmMessage = String.Format(Resources.Resource.CONFIG_LOG_MSG_CONFIRM_DELETE_ALL_X_LOG_FILES, (ListBoxLogFiles.Items.Count - 1));
			// Assignment replaces the script that Page_Load appended for this button.
			ButtonDeleteAll.OnClientClick = "altavioConfirm(this, '" + Visi2Helper.UrlEncode(confirmMessage + "<br/>" + fileParameter.ToString()) + "'); return false;";
			DivDeleteAll.Attributes["style"] = "float:left;display:table-cell;vertical-align:bottom;margin-left:30px";
			DivDelete.Attributes["style"] = "display:none";
		}
		else
		{
			DivDeleteAll.Attributes["style"] = "display:none";
			DivDelete.Attributes["style"] = "display:none";
		}
	}

	private void ShowData()
	{
		// With no file selected, or a file that has since vanished, nothing is rendered.
		if (String.IsNullOrEmpty(ListBoxLogFiles.SelectedValue) || !File.Exists(Path.Combine(_analyzerLogDir, ListBoxLogFiles.SelectedValue)))
		{
			return;
		}
		var logFile = Path.Combine(_analyzerLogDir, ListBoxLogFiles.SelectedValue);

		List<string> columns = GetColumns(logFile);

		HtmlGenericControl thead = new HtmlGenericControl("thead");
		HtmlGenericControl tr = new HtmlGenericControl("tr");
		foreach (string col in columns)
		{
			HtmlGenericControl th = new HtmlGenericControl("th");
			th.InnerText = col;
			tr.Controls.Add(th);
		}
		thead.Controls.Add(tr);

		tr = new HtmlGenericControl("tr");
		foreach (string col in columns)
		{
			HtmlGenericControl th = new HtmlGenericControl("th");
			th.InnerText = col;
			tr.Controls.Add(th);
		}
		// The head gets two identical rows of column names.
		thead.Controls.Add(tr);
		PlaceHolderData.Controls.Add(thead);

		DateTime dateFrom = this.GetFilterFromDate();
		DateTime dateTo = this.GetFilterToDate();

		// An inverted window only alerts; the loop still runs, but every line fails the time
		// filter. When the file name holds no date, both bounds are MinValue and only lines whose
		// time did not parse pass.
		if (dateFrom > dateTo)
		{
			ScriptManager.RegisterStartupScript(this.Page, this.GetType(), String.Empty, "altavioAlert('" + Visi2Helper.UrlEncode(Resources.Resource.MSG_ERR_INVALID_TIMESPAN) + "');", true);
		}

		int counter = 0;

		HtmlGenericControl tbody = new HtmlGenericControl("tbody");

		string[] lines = File.ReadAllLines(logFile);
		// Walking backwards shows the newest entries first.
		for (int i = (lines.Length - 1); i >= 0; i--)
		{
			try
			{
				string line = lines[i];
				if (String.IsNullOrEmpty(line) || String.IsNullOrEmpty(line.Trim()))
				{
					continue;
				}

				var dataRow = ConvertLineToData(line, columns);

				DateTime datetime = DateTime.MinValue;
				if (dataRow[0].Length >= "dd.MM.yyyy HH:mm:ss".Length)
				{
					DateTime.TryParseExact(dataRow[0].Substring(0, "dd.MM.yyyy HH:mm:ss".Length), "dd.MM.yyyy HH:mm:ss", CultureInfo.InvariantCulture, DateTimeStyles.None, out datetime);
				}
				if (datetime < dateFrom || datetime > dateTo)
				{
					continue;
				}

				if (ListBoxNumberOfEntries.SelectedValue != "0")
				{
					// The counter is compared before it is incremented. With 1000, rows 0 to 999
					// are added, and the next matching line shows the alert and stops the loop.
					// "0" means no limit.
					if (counter++ >= int.Parse(ListBoxNumberOfEntries.SelectedValue))
					{
						String message = String.Format(Resources.Resource.CONFIG_LOG_MSG_INFO_TOO_MANY_ENTRIES, ListBoxNumberOfEntries.SelectedValue);
						ScriptManager.RegisterStartupScript(this.Page, this.GetType(), String.Empty, "altavioAlert('" + Visi2Helper.UrlEncode(message) + "');", true);
						break;
					}
				}

				HtmlTableRow htmlRow = new HtmlTableRow();
				htmlRow.Attributes["class"] = "data";
				// The class follows the direction marker, and an ERROR type overrides it.
				if (dataRow[1] == "<<<")
				{
					htmlRow.Attributes["class"] = "data_in";
				}
				else if (dataRow[1] == ">>>")
				{
					htmlRow.Attributes["class"] = "data_out";
				}

				if (dataRow[2].Equals("ERROR", StringComparison.CurrentCultureIgnoreCase))
				{
					htmlRow.Attributes["class"] = "data_error";
				}

				for (int j = 0; j < dataRow.Length; j++)
				{
					HtmlTableCell col = new HtmlTableCell();
					col.InnerText = dataRow[j];
					htmlRow.Cells.Add(col);
				}

				tbody.Controls.Add(htmlRow);
			}
			catch (Exception ex)
			{
				// A failing line becomes a five-column row holding the message and the exception
				// text.
				HtmlTableRow htmlRow = new HtmlTableRow();
				HtmlTableCell col = new HtmlTableCell();
				col.InnerText = Resources.Resource.CONFIG_LOG_MSG_ERR_LINE_IGNORED + ex;
				col.ColSpan = 5;
				htmlRow.Cells.Add(col);
				tbody.Controls.Add(htmlRow);
			}
		}
		PlaceHolderData.Controls.Add(tbody);
	}

	/// <summary>
	/// Builds the header: five fixed names, then each distinct key from "key=value" parts at index
	/// 5 and above, in order of first appearance scanning from the last line up.
	/// </summary>
	private static List<string> GetColumns(string logFile)
	{
		List<string> columns = new List<string>();
		columns.Add(Resources.Resource.TIME);
		columns.Add(Resources.Resource.CONFIG_LOG_COLUMN_DIRECTION);
		columns.Add(Resources.Resource.TYPE);
		columns.Add(Resources.Resource.CONFIG_LOG_COLUMN_COMMAND);
		columns.Add(Resources.Resource.CONFIG_LOG_COLUMN_DESCRIPTION);

		// there is a variable number of columns (depending on size of the logfile)
		// all columns have to be known, because all log entries have to be of same length with free spaces in between for the grid

		bool emptyDescription = false;
		string[] lines = File.ReadAllLines(logFile);

		for (int i = (lines.Length - 1); i >= 0; i--)
		{
			string line = lines[i];
			string[] parts = line.Split(";".ToCharArray());
			for (int j = 5; j < parts.Length; j++)
			{
				if (parts[j].Contains("="))
				{
					string column = parts[j].Substring(0, parts[j].IndexOf("="));
					if (!columns.Contains(column))
					{
						columns.Add(column);
					}
				}
				else if (!String.IsNullOrEmpty(parts[j].Trim()))
				{
					emptyDescription = true;
				}
			}
		}

		// The description column is kept if some line carries free text outside a key=value
		// pair, or if no key column follows it, so the header never has fewer than five columns.
		if (!emptyDescription && columns.Count > 5)
		{
			// Once the description is removed, index 4 holds the first key, and ConvertLineToData
			// then writes no free text there because none exists.
			columns.Remove(Resources.Resource.CONFIG_LOG_COLUMN_DESCRIPTION);
		}

		return columns;
	}

	/// <summary>
	/// Maps one line onto the columns. Part 0 is skipped, parts 1 to 4 fill the first four cells,
	/// each key=value goes to its key's column, and other non-empty text is appended to cell 4 with
	/// a trailing space. Example: "x;01.02.2020 10:00:00;&gt;&gt;&gt;;INFO;CMD;a=1" with columns
	/// Time, Direction, Type, Command, a gives the time, "&gt;&gt;&gt;", "INFO", "CMD" and "1".
	/// Lines with fewer than five parts, or that throw, put an error label in the time cell and the
	/// raw line in cell 4.
	/// </summary>
	private static string[] ConvertLineToData(string line, List<string> columns)
	{
		string[] dataRow = new string[Math.Max(columns.Count, 5)];

		// line is data stored in log file, which looks as follows: <right arrow>;Time;Direction;Datagram;Command
		try
		{
			string[] parts = line.Split(";".ToCharArray());
			if (parts.Length >= 5)
			{
				dataRow[0] = parts[1];
				dataRow[1] = parts[2];
				dataRow[2] = parts[3];
				dataRow[3] = parts[4];

				for (int j = 5; j < parts.Length; j++)
				{
					if (parts[j].Contains("="))
					{
						string column = parts[j].Substring(0, parts[j].IndexOf("="));
						int index = columns.IndexOf(column);
						dataRow[index] = parts[j].Substring(parts[j].IndexOf("=") + 1);
					}
					else if (!String.IsNullOrEmpty(parts[j].Trim()))
					{
						dataRow[4] += parts[j] + " ";
					}
				}
			}
			else
			{
				dataRow[0] = Resources.Resource.CONFIG_LOG_MSG_ERR_INVALID_ROW;
				dataRow[4] = line;
			}
		}
		catch
		{
			dataRow[0] = Resources.Resource.CONFIG_LOG_MSG_ERR_PROCESSING_ROW;
			dataRow[4] = line;
		}
		return dataRow;
	}

	/// <summary>
	/// A postback by itself reruns Page_Load, which rebuilds the list and table from the current
	/// inputs.
	/// </summary>
	protected void RefreshClicked(object sender, EventArgs e)
	{
	}

	/// <summary>
	/// Reads characters 4 to 13 of the selected file name as the day; a blank selection or a name
	/// that does not fit gives MinValue.
	/// </summary>
	private DateTime GetFilterDate()
	{
		try
		{
			var filenameDate = ListBoxLogFiles.SelectedValue;
			if (String.IsNullOrEmpty(filenameDate))
			{
				return DateTime.MinValue;
			}

			//Log-2015-11-25.txt --> 2015-11-25
			filenameDate = filenameDate.Substring(4, 10);

			return DateTime.ParseExact(filenameDate, "yyyy-MM-dd", CultureInfo.InvariantCulture);
		}
		catch (Exception)
		{
		}
		return DateTime.MinValue;
	}

	/// <summary>
	/// Start = day + hours + minutes; text that is not a number counts as 0 and is written back,
	/// and values are not clamped, so an hour of 30 reaches into the next day.
	/// </summary>
	private DateTime GetFilterFromDate()
	{
		try
		{
			DateTime datetime = this.GetFilterDate();
			if (datetime == DateTime.MinValue)
			{
				return datetime;
			}

			int hour;
			if (!int.TryParse(TextBoxFromHour.Text, out hour))
			{
				hour = 0;
				TextBoxFromHour.Text = "00";
			}
			datetime = datetime.AddHours(hour);

			int minute;
			if (!int.TryParse(TextBoxFromMinute.Text, out minute))
			{
				minute = 0;
				TextBoxFromMinute.Text = "00";
			}
			datetime = datetime.AddMinutes(minute);

			return datetime;
		}
		catch (Exception)
		{
		}
		return DateTime.MinValue;
	}

	private DateTime GetFilterToDate()
	{
		try
		{
			DateTime datetime = this.GetFilterDate();
			if (datetime == DateTime.MinValue)
			{
				return datetime;
			}

			int hour;
			if (!int.TryParse(TextBoxToHour.Text, out hour))
			{
				hour = 23;
				TextBoxToHour.Text = "23";
			}
			datetime = datetime.AddHours(hour);

			int minute;
			if (!int.TryParse(TextBoxToMinute.Text, out minute))
			{
				minute = 59;
				TextBoxToMinute.Text = "59";
			}
			// Adding one extra minute lets entries stamped within the last minute pass the
			// "datetime > dateTo" test: 23:59 becomes 00:00 of the next day, so 23:59:59 is still
			// shown.
			datetime = datetime.AddMinutes(minute + 1);

			return datetime;
		}
		catch (Exception)
		{
		}
		return DateTime.MinValue;
	}

	/// <summary>
	/// The selected value is combined with the folder; the blank item yields the folder path
	/// itself, which File.Exists reports as false. The redirect then reloads the page with a fresh
	/// GET.
	/// </summary>
	protected void DeleteClicked(object sender, EventArgs e)
	{
		// delete selected log file

		if (_analyzerLogDir != null)
		{
			var logFile = Path.Combine(_analyzerLogDir, ListBoxLogFiles.SelectedValue);
			if (File.Exists(logFile))
			{
				IOAccess.FileDelete(logFile);
			}
		}

		Response.Redirect(Request.RawUrl);
	}

	protected void DeleteAllClicked(object sender, EventArgs e)
	{
		// delete all log files
		if (_analyzerLogDir != null)
		{
			// Items were rebuilt by this request's Page_Load, so the loop covers the "Log-*.txt"
			// files currently in the folder.
			foreach (ListItem logFile in ListBoxLogFiles.Items)
			{
				var filename = Path.Combine(_analyzerLogDir, logFile.Value);
				if (File.Exists(filename))
				{
					IOAccess.FileDelete(filename);
				}
			}
		}
		Response.Redirect(Request.RawUrl);
	}
}
