/*
 * Shows and deletes the analyzer log files of one house named in the query string, after checking
 * that the name resolves inside the houses' data folder. Page_Load stores the log folder in the
 * shared path field, then fills the file list box. It then renders the selected file as an HTML
 * table, filtered by a from/to time of day and an entry limit, and sets the delete buttons from
 * the list's state. The list must be rebuilt first, because the table and the buttons both read
 * its selection. Key-value fields become extra columns, found by scanning the whole file before
 * any row is built.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Web.UI.HtmlControls;
using System.Globalization;
using System.IO;

public partial class Panels_Computer_Assistants_Interface_ShowAnalyzerLog : Visi2PageBase
{
    /// <summary>
    /// Set by Page_Load on every request; the click handlers can use it because ASP.NET runs
    /// Page_Load before postback event handlers.
    /// </summary>
    string path;

    public void Page_Load(object sender, EventArgs e)
    {
        Visi2Helper.SetLastAccessed(Page, Session);
        string house = Visi2Helper.UrlDecode(Request.QueryString[Constants.Tags.House]);
        // Rejects a house value such as one that climbs out with parent segments, before any path
        // is built from it.
        if (!IsWithinFolder(Path.Combine(Visi2Helper.HouseBasePath, Constants.Folders.Data), house))
        {
            throw new HttpException(400, "Invalid house.");
        }
        path = Path.Combine(Visi2Helper.HouseBasePath, Constants.Folders.Data, house, Constants.Files.AnalyzerLogsFolder);
        ShowOrHideData();
    }

    /// <summary>True if the relative name resolves to the base folder or a folder beneath it.</summary>
    private static bool IsWithinFolder(string baseFolder, string name)
    {
        // Both paths are made absolute and lose trailing separators, so a base written with or
        // without a final slash compares the same way.
        string fullBase = Path.GetFullPath(baseFolder).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar);
        string fullPath = Path.GetFullPath(Path.Combine(fullBase, name)).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar);
        // Appending the separator before the prefix test stops a sibling such as "Data2" from
        // passing as inside "Data". An empty name resolves to the base itself and returns true.
        // Case is ignored.
        return string.Equals(fullPath, fullBase, StringComparison.OrdinalIgnoreCase)
            || fullPath.StartsWith(fullBase + Path.DirectorySeparatorChar, StringComparison.OrdinalIgnoreCase);
    }

    /// <summary>Show the list of log files; hide the browser data if no log files exist.</summary>
    private void ShowOrHideData()
    {
        if (!Directory.Exists(path))
        {
            // With no log folder the browser clears its wait indicator and shows its no-files
            // state; no list, table or buttons are built.
            ScriptManager.RegisterStartupScript(this, GetType(), string.Empty, "PleaseWait('none');ShowHideFilesExistDivs(true);", true);
        }
        else
        {
            // The list is filled first because the table and button logic below read its selected
            // value and item count.
            ShowOrHideListLogFiles();
            ShowHideDataBasedOnLogFilesExist();
            ShowHideButtonsPerSelectedItem();
            ScriptManager.RegisterStartupScript(Page, GetType(), "initialize_Log_Buttons", "InitializeButtons();", true);
        }
    }

    /// <summary>Obtain list of log files; populate list box and hide/show files not avaialbe UI options; set default 'from' time range.</summary>
    private void ShowOrHideListLogFiles()
    {
        List<string> logFiles = new List<string>();
        string todaysLogFile = string.Empty;
        foreach (string file in Directory.GetFiles(path, "*.log"))
        {
            logFiles.Add(file);
            // Today's file is found by name: the log prefix followed by the current date in
            // Constants.SimpleDateFormat, compared without regard to case.
            if (Path.GetFileName(file).StartsWith(Constants.Files.AnalyzerLogsPrefix + DateTime.Now.ToString(Constants.SimpleDateFormat), true, CultureInfo.CurrentCulture))
            {
                todaysLogFile = Path.GetFileName(file);
            }
        }
        // An ascending sort followed by a reverse gives descending path order, so for names ending
        // in a yyyy_MM_dd date the newest file comes first.
        logFiles.Sort();
        logFiles.Reverse();

        SpanFilesDoNotExist.Attributes["style"] = logFiles.Count == 0 ? string.Empty : "display:none;"; 
        SpanFilesExist.Attributes["style"] = logFiles.Count == 0 ? "display:none;" : string.Empty;

        // The selection is saved before Items.Clear wipes it, so a postback can restore it below.
        string selected = ListBoxLogFiles.SelectedValue;
        ListBoxLogFiles.Items.Clear();
        // The blank first entry makes index 0 mean "no file", which is why other code tests
        // SelectedIndex > 0 and Items.Count > 1.
        ListBoxLogFiles.Items.Add(string.Empty);
        foreach (string file in logFiles)
        {
            // The prefix is stripped. A ten-character remainder that parses as yyyy_MM_dd is
            // reformatted with Constants.SimpleDateFormat; any other remainder is shown unchanged.
            // The item value keeps the full file name.
            string display = Path.GetFileNameWithoutExtension(file).Substring(Constants.Files.AnalyzerLogsPrefix.Length);
            if (display.Length == 10)
            {
                DateTime dt;
                DateTime.TryParseExact(display.Substring(0, 10), "yyyy_MM_dd", CultureInfo.InvariantCulture, DateTimeStyles.None, out dt);
                // TryParseExact leaves dt at MinValue on failure, and this check detects that.
                if (dt != DateTime.MinValue)
                {
                    display = dt.ToString(Constants.SimpleDateFormat);
                }
            }
            string value = Path.GetFileName(file);
            ListBoxLogFiles.Items.Add(new ListItem(display, value));
            // On the first request the entry limit defaults to 100 and today's file is
            // preselected, or the blank entry if there is none. On postback the saved selection is
            // restored if that file still exists.
            if (!IsPostBack)
            {
                ListBoxNumberOfEntries.SelectedValue = "100";
                if (!string.IsNullOrEmpty(todaysLogFile))
                {
                    ListBoxLogFiles.SelectedValue = todaysLogFile;
                }
                else
                {
                    ListBoxLogFiles.SelectedIndex = 0;
                }
            }
            else if (value == selected)
            {
                ListBoxLogFiles.SelectedValue = value;
            }
        }

        // Time fields are reset only on the first request or when the file choice itself posted
        // back, so times the user edited survive other postbacks.
        if (!IsPostBack || Visi2Helper.GetPostBackControl(Page) == ListBoxLogFiles)
        {
            // For today's file the window is one hour either side of now; at 14:25 it is 13:25 to
            // 15:25. During hour 0 the start is pinned to 0:00, and from hour 23 the end is pinned
            // to 23:59, so the window stays within the day. Other files get the whole day.
            if (!string.IsNullOrEmpty(todaysLogFile) && todaysLogFile == ListBoxLogFiles.SelectedValue)
            {
                DateTime fromTime = DateTime.Now.Subtract(new TimeSpan(1, 0, 0));
                DateTime toTime = DateTime.Now.Add(new TimeSpan(1, 0, 0));
                TextBoxFromHour.Text = DateTime.Now.Hour == 0 ? "0" : fromTime.ToString("HH");
                TextBoxFromMinute.Text = DateTime.Now.Hour == 0 ? "0" : fromTime.ToString("mm");
                TextBoxToHour.Text = DateTime.Now.Hour >= 23 ? "23" : toTime.ToString("HH");
                TextBoxToMinute.Text = DateTime.Now.Hour >= 23 ? "59" : toTime.ToString("mm");
            }
            else
            { 
                TextBoxFromHour.Text = "0";
                TextBoxFromMinute.Text = "0";
                TextBoxToHour.Text = "23";
                TextBoxToMinute.Text = "59";
            }
        }
    }

    /// <summary>Show delete all button if more than one log file exists.</summary>
    private void ShowHideButtonsPerSelectedItem()
    {
        // show selected item delete button if one is selected
        if (ListBoxLogFiles.SelectedIndex > 0)
        {
            // Index 0 is the blank entry, so this branch means a real file is chosen and only the
            // single-file delete is offered.
            DivDelete.Attributes["style"] = "display:block;";
            DivDeleteAll.Attributes["style"] = "display:none;";
        }
        // show delete buttons if more than one log file exists
        else if (ListBoxLogFiles.Items.Count > 1)
        {
            // The confirmation lists items 1 to 10 and its count leaves out the blank entry. For
            // example, 13 items give "ALL 12 logs" with ten names and a trailing "...".
            string sample = "<br /><br />";
            for (int index = 1; index <= 10; index++)
            {
                if (ListBoxLogFiles.Items.Count > index && ListBoxLogFiles.Items[index] != null)
                {
                    sample = sample + ListBoxLogFiles.Items[index].Value + "<br />";
                }
            }
            if (ListBoxLogFiles.Items.Count > 10)
            {
                sample += "...";
            }
            ButtonDeleteAll.OnClientClick = "return confirm('Are you sure you want to delete ALL " + (ListBoxLogFiles.Items.Count - 1) + " logs?" + sample + "');";
            DivDeleteAll.Attributes["style"] = "display:block;";
            DivDelete.Attributes["style"] = "display:none;";
        }
        else
        {
            // Only the blank entry remains, so neither delete button is shown.
            DivDeleteAll.Attributes["style"] = "display:none;";
            DivDelete.Attributes["style"] = "display:none;";
        }
    }

    /// <summary>Read and parse the selected log file, and Build HTML table to display them.</summary>
    private void ShowHideDataBasedOnLogFilesExist()
    {
        // Nothing is rendered when the blank entry is selected or the file disappeared after the
        // list was built.
        if (string.IsNullOrEmpty(ListBoxLogFiles.SelectedValue) || !File.Exists(Path.Combine(path, ListBoxLogFiles.SelectedValue)))
        {
            return;
        }

        string logFile = Path.Combine(path, ListBoxLogFiles.SelectedValue);
        // Columns come from the whole file first, so every row can place its key-value fields in
        // one fixed column order.
        List<string> columns = GetLogFileColumns(logFile);
        
        // Build HTML table to display them
        HtmlGenericControl table = new HtmlGenericControl("table");
        HtmlGenericControl td = new HtmlGenericControl("tr");
        foreach (string column in columns)
        {
            HtmlGenericControl th = new HtmlGenericControl("th");
            th.InnerText = column;
            td.Controls.Add(th);
        }
        table.Controls.Add(td);

        td = new HtmlGenericControl("tbody");
        foreach (string column in columns)
        {
            HtmlGenericControl th = new HtmlGenericControl("th");
            th.InnerText = column;
            td.Controls.Add(th);
        }
        table.Controls.Add(td);
        PlaceHolderData.Controls.Add(table);

        DateTime fromTime = GetDateTimeFrom();
        DateTime toTime = GetDateTimeTo();
        // Rendering continues after the error script. With from later than to, no timestamp can
        // meet both bounds, so the body stays empty.
        if (fromTime > toTime)
        {
            ScriptManager.RegisterStartupScript(this, GetType(), string.Empty, "$(\"#<%=ErrorMessage.ClientID%>\").html(\"'From Time' must be before 'To Time'.\"); $(\"#<%=ErrorMessage.ClientID%>\").show();", true);
        }

        int count = 0; // count of rows displayed
        HtmlGenericControl tablebody = new HtmlGenericControl("tbody");
        string[] logFileLines = File.ReadAllLines(logFile);
        // Lines are read from last to first, so the newest entries appear at the top and the entry
        // limit keeps the most recent ones.
        for (int index = logFileLines.Length - 1; index >= 0; index--)
        {
            try
            {
                string line = logFileLines[index];
                if (string.IsNullOrEmpty(line) || string.IsNullOrEmpty(line.Trim()))
                {
                    continue;
                }
                string[] textRow = GetTextRow(line, columns);
                DateTime timestamp = DateTime.MinValue;
                // A first field shorter than 19 characters, or one that does not parse, leaves
                // MinValue, which falls below any real from time. When both bounds are MinValue
                // because no date came from the file name, only such lines are shown.
                if (textRow[0].Length >= 19)
                {
                    DateTime.TryParseExact(textRow[0].Substring(0, 19), "yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture, DateTimeStyles.None, out timestamp); 
                }
                if (timestamp < fromTime || timestamp > toTime)
                {
                    continue;
                }
                // count++ compares before it increments, so with limit 100 rows are added while
                // count is 0 to 99. The 101st matching line stops the loop and notes the cap in
                // the title. With "All", short-circuiting leaves count at 0.
                if (ListBoxNumberOfEntries.SelectedValue != "All" && count++ >= int.Parse(ListBoxNumberOfEntries.SelectedValue))
                {
                    ScriptManager.RegisterStartupScript(this, GetType(), string.Empty, "$(document).attr(\"title\", \"MSTSv4 Log Viewer (Max Entries = " + ListBoxNumberOfEntries.SelectedValue + ")\");", true);
                    break;
                }
                
                HtmlTableRow htmlRow = new HtmlTableRow();
                // While a limit applies, later rows get lower z-index values (9999, then 9998);
                // with "All" every row gets 10000.
                htmlRow.Attributes["style"] = "z-index:" + (10000 - count);
                if (textRow[1] == "EXIT/SUCCESS")
                {
                    htmlRow.Attributes["class"] = "LogSuccess";
                }
                else if (textRow[1] == "THREAD/ERROR")
                {
                    htmlRow.Attributes["class"] = "LogError";
                }

                // Cells left null in textRow render empty.
                for (int colIndex = 0; colIndex < textRow.Length; colIndex++)
                {
                    HtmlTableCell newCell = new HtmlTableCell();
                    newCell.InnerText = textRow[colIndex];
                    htmlRow.Cells.Add(newCell);
                }
                tablebody.Controls.Add(htmlRow);
            }
            catch (Exception ex)
            {
                // A failure on one line becomes one error row spanning five columns with the
                // exception text, and the loop moves on.
                HtmlTableRow htmlRow = new HtmlTableRow();
                HtmlTableCell newCell = new HtmlTableCell();
                newCell.InnerText = "Error Reading Line: " + ex;
                newCell.ColSpan = 5;
                htmlRow.Cells.Add(newCell);
                tablebody.Controls.Add(htmlRow);
            }
        }
        table.Controls.Add(tablebody);
    }

    /// <summary>
    /// Returns the five fixed columns, plus each key of a key-value field at position 5 or later on
    /// any line, in the order first seen when scanning from the last line.
    /// </summary>
    private static List<string> GetLogFileColumns(string logFile)
    {
        // read cols from file
        List<string> columns = new List<string>();
        columns.Add("Timestamp");
        columns.Add("TaskID");
        columns.Add("Type");
        columns.Add("Context");
        columns.Add("Message");
        // Last column 'Message' should contain all other columns as some log entries don't have them all
        bool afterBufferCols = false;
        string[] lines = File.ReadAllLines(logFile);
        for (int index = lines.Length - 1; index >= 0; index--)
        {
            string line = lines[index];
            // Splitting on the char array breaks a line at any character of LOG_FILE_SEPARATOR.
            string[] columnHeaders = line.Split(Constants.Symbols.LOG_FILE_SEPARATOR.ToCharArray());
            for (int curr = 5; curr < columnHeaders.Length; curr++)
            {
                if (columnHeaders[curr].Contains(Constants.Symbols.KEY_VALUE_SEPARATOR))
                {
                    string key = columnHeaders[curr].Substring(0, columnHeaders[curr].IndexOf(Constants.Symbols.KEY_VALUE_SEPARATOR));
                    if (!columns.Contains(key))
                    {
                        columns.Add(key);
                    }
                }
                else if (!string.IsNullOrEmpty(columnHeaders[curr].Trim()))
                {
                    // A non-empty field with no key-value separator counts as free text.
                    afterBufferCols = true;
                }
            }
        }
        if (!afterBufferCols)
        {
            // The column named Constants.Logs.useless_buffer is dropped only when no line had free
            // text.
            columns.Remove(Constants.Logs.useless_buffer);
        }

        return columns;
    }

    private static string[] GetTextRow(string line, List<string> columns)
    {
        // The array is at least five wide, so fixed positions 0 to 4 can always be written.
        string[] textRow = new string[Math.Max(columns.Count, 5)];
        try
        {
            string[] details = line.Split(Constants.Symbols.LOG_FILE_SEPARATOR.ToCharArray());
            // Field 0 is not shown; fields 1 to 4 fill the first four columns in order.
            if (details.Length >= 5)
            {
                textRow[0] = details[1];
                textRow[1] = details[2];
                textRow[2] = details[3];           
                textRow[3] = details[4];
                for (int curr = 5; curr < details.Length; curr++)
                {
                    if (details[curr].Contains(Constants.Symbols.KEY_VALUE_SEPARATOR))
                    {
                        string key = details[curr].Substring(0, details[curr].IndexOf(Constants.Symbols.KEY_VALUE_SEPARATOR));
                        // A key that is not in columns gives index -1, the write throws, and the
                        // catch marks the row "######".
                        int order = columns.IndexOf(key);
                        // The value is the text after the first KEY_VALUE_PAIR_SEPARATOR, which is
                        // a different constant from the one used to find the key.
                        textRow[order] = details[curr].Substring(details[curr].IndexOf(Constants.Symbols.KEY_VALUE_PAIR_SEPARATOR) + 1);
                    }
                    else if (!string.IsNullOrEmpty(details[curr].Trim()))
                    {
                        // Free-text fields are appended to Message, each followed by "|".
                        textRow[4] += details[curr] + "|";
                    }
                }
            }
            else
            {
                // Lines with fewer than five fields keep the whole line as Message with "***" as
                // the timestamp, so the time filter treats them as undated.
                textRow[0] = "***";
                textRow[4] = line;
            }
        }
        catch
        {
            textRow[0] = "######";
            textRow[4] = line;
        }
        return textRow;
    }

    /// <summary>
    /// Nothing more is needed here: the postback reruns Page_Load, which rebuilds the list and the
    /// table from the current time fields.
    /// </summary>
    protected void RefreshClicked(object sender, EventArgs e)
    { }

    private DateTime GetDateSelected()
    {
        try
        {
            string date = ListBoxLogFiles.SelectedValue;
            if (string.IsNullOrEmpty(date))
            {
                return DateTime.MinValue;
            }
            // Takes the ten characters after the first four of the file name and parses them as
            // yyyy_MM_dd. A shorter name or a different layout throws and yields MinValue.
            date = date.Substring(4, 10);
            DateTime newDate = DateTime.ParseExact(date, "yyyy_MM_dd", CultureInfo.InvariantCulture);
            return newDate;
        }
        catch (Exception)
        {
            return DateTime.MinValue;
        }
    }

    private DateTime GetDateTimeFrom()
    {
        try
        {
            DateTime newDate = GetDateSelected();
            // A MinValue date is passed straight through, so the filter then admits only undated
            // lines.
            if (newDate == DateTime.MinValue)
            {
                return newDate;
            }
            int hour;
            // Unparseable text falls back to 0 and is written back so the form shows the value
            // used. Numbers are not range-checked, so an hour of 30 lands on the next day.
            if (!int.TryParse(TextBoxFromHour.Text, out hour))
            {
                hour = 0;
                TextBoxFromHour.Text = "0";
            }
            newDate = newDate.AddHours(hour);
            int min;
            if (!int.TryParse(TextBoxFromMinute.Text, out min))
            {
                min = 0;
                TextBoxFromMinute.Text = "0";
            }
            newDate = newDate.AddMinutes(min);
            return newDate;
        }
        catch (Exception)
        {
            return DateTime.MinValue;
        }
    }

    private DateTime GetDateTimeTo()
    {
        try
        {
            DateTime newDate = GetDateSelected();
            if (newDate == DateTime.MinValue)
            {
                return newDate;
            }

            int hour;
            if (!int.TryParse(TextBoxToHour.Text, out hour))
            {
                // The fallbacks 23 and 59 match the whole-day default.
                hour = 23;
                TextBoxToHour.Text = "23";
            }
            newDate = newDate.AddHours(hour);

            int min;
            if (!int.TryParse(TextBoxToMinute.Text, out min))
            {
                min = 59;
                TextBoxToMinute.Text = "59";
            }
            // The extra minute moves the bound to the start of the next minute: 15:25 becomes
            // 15:26:00, so an entry stamped 15:25:59 passes the > toTime test.
            newDate = newDate.AddMinutes(min + 1);
            return newDate;
        }
        catch (Exception)
        {
            return DateTime.MinValue;
        }
    }

    protected void DeleteClicked(object sender, EventArgs e)
    {
        // With the blank entry selected, the combined path is the folder itself, which File.Exists
        // rejects, so nothing is deleted.
        string logFile = Path.Combine(path, ListBoxLogFiles.SelectedValue);
        if (File.Exists(logFile))
        {
            File.Delete(logFile);
        }
        // Redirecting to the same URL issues a fresh GET, so the page rebuilds with first-request
        // defaults.
        Response.Redirect(Request.RawUrl);
    }

    protected void DeleteAllClicked(object sender, EventArgs e)
    {
        // The items were rebuilt from the folder during this request's Page_Load. The blank entry
        // resolves to the folder and File.Exists skips it.
        foreach (ListItem item in ListBoxLogFiles.Items)
        {
            string logFile = Path.Combine(path, item.Value);
            if (File.Exists(logFile))
            {
                File.Delete(logFile);
            }
        }
        Response.Redirect(Request.RawUrl);
    }
}
