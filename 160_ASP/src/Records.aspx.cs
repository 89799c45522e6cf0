/*
 * Shows the files recorded by one log-and-record instance, which are images, videos and text
 * files, for one chosen day as a table. Rows are time slots and columns are swim lanes, and a
 * calendar marks the days that have entries. Page_Load checks a right, sets up the calendar and
 * picks the instance: the sole instance, the LogInstance query value, or the stored last-visited
 * parameter. In multi-instance mode it also rebuilds one button per instance. GenerateContent then
 * fills the header and body placeholders. SelectedInstance, SelectedDate,
 * SelectedInstanceDaysContent and ClickedFile carry state across postbacks, while
 * _selectedlogAndRecord is set again on each request. Clicking a table cell writes its file name
 * on the client and clicks a button whose handler rebuilds the table and opens PopUpRecord.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Threading;
using System.Web.UI;
using System.Web.UI.WebControls;
using Resources;
using HouseBaseData;
using HouseBaseData.Controls;
using Image = System.Web.UI.WebControls.Image;

public partial class Panels_Computer_Assistants_LogAndRecord_Records : Visi2PageBase, System.Web.SessionState.IRequiresSessionState
{
    /// <summary>
    /// Instance whose files are being shown. It is set per request by Page_Load, GenerateContent or
    /// Instance_Click, and stays null when several instances exist and none has been chosen yet;
    /// IsRecordFile checks for that null.
    /// </summary>
    private HBLogAndRecord _selectedlogAndRecord;

    protected void Page_Load(object sender, EventArgs e)
    {
        // The right is checked before the calendar, the buttons or the table are built.
        SecurityHelper.CheckRight("CallFunction_Aufzeichnungen");

        // The selection is cleared on every request. On the first load it is set to today; on
        // later requests GenerateContent restores it from SelectedDate if it is still empty.
        SelectDayCalendar.SelectedDates.Clear();
        SelectDayCalendar.CellPadding = 0;
        SelectDayCalendar.CellSpacing = 0;
        SelectDayCalendar.NextMonthText = "> > >";
        SelectDayCalendar.PrevMonthText = "< < <";
        if (!IsPostBack)
        {
            SelectDayCalendar.SelectedDate = DateTime.Today;
            SelectedDate.Value = SelectDayCalendar.SelectedDate.ToString(Thread.CurrentThread.CurrentUICulture);
            topIsVisible.Value = "true";
        }


        // From here on, ToString() and DateTime.Parse without a provider use the UI culture.
        // SelectedDate, SelectedInstanceDaysContent and the fallback in ParseDateTime rely on this
        // to read back what was written.
        Thread.CurrentThread.CurrentCulture = Thread.CurrentThread.CurrentUICulture;

        // With exactly one instance, only its name is shown as a label and no buttons are built.
        // The table is generated only on the first load; postback handlers rebuild it themselves.
        if (HBLogAndRecord.FindAll().Count == 1)
        {
            var soleInstance = HBLogAndRecord.FindAll().First();
            SelectedInstance.Value = soleInstance.EntryName;
            _selectedlogAndRecord = soleInstance;
            var instancePanel = new Panel();
            instancePanel.CssClass = "oneInstancePanel";
            var label = new Label {Text = soleInstance.DisplayName, CssClass = "instanceLabel"};
            instancePanel.Controls.Add(label);
            InstancePlaceholder.Controls.Add(instancePanel);
            var allInstanceFiles = _selectedlogAndRecord.FileEntries;
            // The day list is rebuilt on every request, so SelectDayCalendar_OnDayRender always
            // sees the current instance's days.
            SetCalendarHighlight(allInstanceFiles);
            if (!IsPostBack)
            {
                GenerateContent(_selectedlogAndRecord.EntryName, allInstanceFiles);
            }
        }
        else
        {
            // With several instances, a preselection happens only on the first load: the
            // LogInstance query value wins, and otherwise the LogAndRecord_LastVisited parameter
            // written by Instance_Click is used. If neither names an existing instance, no table
            // is built.
            if (!IsPostBack)
            {
                HBLogAndRecord lastSelected = null;
                if (!String.IsNullOrWhiteSpace(Request.QueryString["LogInstance"]))
                {
                    lastSelected = HBLogAndRecord.FindByName(Visi2Helper.UrlDecode(Request.QueryString["LogInstance"]));
                }
                else
                {
                    var helper = new Visi2Helper(Request, Response);
                    var s = helper.GetPanelParameter("LogAndRecord_LastVisited", "");
                    if (!String.IsNullOrWhiteSpace(s))
                    {
                        lastSelected = HBLogAndRecord.FindByName(helper.GetPanelParameter("LogAndRecord_LastVisited", ""));
                    }
                }

                if (lastSelected != null)
                {
                    SelectedInstance.Value = lastSelected.EntryName;
                    _selectedlogAndRecord = lastSelected;
                    var allInstanceFiles = _selectedlogAndRecord.FileEntries;
                    SetCalendarHighlight(allInstanceFiles);
                    GenerateContent(_selectedlogAndRecord.EntryName, allInstanceFiles);
                }
            }

            // The buttons are recreated on every request, postbacks included, because the Click
            // events of dynamically loaded controls are raised only when those controls exist
            // again on the postback.
            foreach (HBLogAndRecord logAndRecord in HBLogAndRecord.FindAll())
            {
                var btnContainer = new Panel {CssClass = "instanceButtonContainer"};
                var button = (UserControls_Button)LoadControl("../../../../UserControls/Button.ascx");
                button.Text = logAndRecord.DisplayName;
                // Instance_Click reads this attribute to learn which instance was chosen.
                button.Attributes["data-entryname"] = logAndRecord.EntryName;
                button.Width = 150;
                button.Height = 50;
                button.Color = "444444";
                button.PressColor = "64D22D";
                button.PressTextColor = "FFFFFF";
                button.Click += Instance_Click;

                // The match ignores case, so an entry name stored with different casing still
                // shows its button as pressed.
                if (SelectedInstance.Value.Equals(logAndRecord.EntryName, StringComparison.CurrentCultureIgnoreCase))
                {
                    button.Pressed = true;
                }

                btnContainer.Controls.Add(button);
                InstancePlaceholder.Controls.Add(btnContainer);
            }
        }
    }

    /// <summary>
    /// Builds the table for the instance named by instance and the day held in SelectedDate. It
    /// uses allIntsnceFiles when given and otherwise the instance's FileEntries. It appends cells
    /// to HeaderPlaceHolder and BodyPlaceHolder without clearing them.
    /// </summary>
    private void GenerateContent(string instance, List<HBLogAndRecord.RecordStruct> allIntsnceFiles = null)
    {
        _selectedlogAndRecord = HBLogAndRecord.FindByName(instance);

        List<HBLogAndRecord.RecordStruct> fileEntries;
        if (allIntsnceFiles == null)
        {
            fileEntries = _selectedlogAndRecord.FileEntries;
        }
        else
        {
            fileEntries = allIntsnceFiles;
        }

        // Column order is the order in which each lane first appears in the sorted entries of
        // every day, not only the chosen day. The body loop below walks the lanes in this same
        // order.
        var processedSwimLanes = new List<string>();

        var timeCell = new TableHeaderCell();
        timeCell.ID = "TimeCell";
        timeCell.Text = Resource.TIME;
        timeCell.CssClass += " tableHeader";

        HeaderPlaceHolder.Controls.Add(timeCell);

        // Set when at least one lane exists. Otherwise a single empty 700-pixel "placeholder"
        // column stands in, and each row's cells get width 100.
        var specialCase = false;

        foreach (var record in _selectedlogAndRecord.SortEntriesBySwimLaneThenDate(fileEntries))
        {
            if (!processedSwimLanes.Contains(record.SwimLane))
            {
                specialCase = true;
                var headerCell = new TableHeaderCell();
                headerCell.ID = record.SwimLane;
                headerCell.CssClass += " tableHeader";
                headerCell.Text = record.SwimLane;
                processedSwimLanes.Add(record.SwimLane);
                HeaderPlaceHolder.Controls.Add(headerCell);
            }
        }

        if (!specialCase)
        {
            var placeholderCell = new TableHeaderCell();
            placeholderCell.ID = "placeholder";
            placeholderCell.CssClass += " tableHeader";
            placeholderCell.Text = "";
            placeholderCell.Width = 700;
            processedSwimLanes.Add("placeholder");
            HeaderPlaceHolder.Controls.Add(placeholderCell);
        }

        var date = ParseDateTime(SelectedDate.Value);

        // Starts with the 24 full hours and adds the HH:mm of each file on the chosen day. Zero
        // padding makes string order equal clock order, so "09:05" sorts before "10:00". Distinct
        // removes a file time that falls on a full hour.
        var timeReferences = GenerateStartingHourList();

        foreach (var file in _selectedlogAndRecord.FileFromDate(fileEntries, date))
        {
            timeReferences.Add(file.DateCreated.Hour.ToString("d2") + ":" + file.DateCreated.Minute.ToString("d2"));
        }

        timeReferences = timeReferences.Distinct().OrderBy(o => o).ToList();

        // Only the chosen day's files, sorted by lane and then by date, are searched per slot.
        var sortedAllInstanceFiles = _selectedlogAndRecord.SortEntriesBySwimLaneThenDate(_selectedlogAndRecord.FileFromDate(fileEntries, date));

        foreach (var timeReference in timeReferences)
        {
            TableRow tableRow = CreateRow(timeReference);
            
            if (!specialCase)
            {
                foreach (TableCell cell in tableRow.Cells)
                {
                    cell.Width = 100;
                }
            }

            BodyPlaceHolder.Controls.Add(tableRow);

            // positionsUsed holds (lane, sub-row) pairs that already have a cell in this slot.
            // virtualTableRows[0] is the time row, and each further entry is an extra row for a
            // second, third and so on file of one lane in the same slot.
            var positionsUsed = new List<KeyValuePair<string, int>>();
            var virtualTableRows = new List<TableRow>();
            virtualTableRows.Add(tableRow);

            // ParseExact with no date in the format yields the slot's time on the current date.
            var startTimeRef = DateTime.ParseExact(timeReference, "HH:mm", new DateTimeFormatInfo());

            // firstMove counts the extra rows already created for this slot. rowIndex is the
            // sub-row the current file goes into.
            var firstMove = 0;
            var rowIndex = 0;

            foreach (var swimlane in processedSwimLanes)
            {
                var files = _selectedlogAndRecord.FileFromSwimLaneTime(startTimeRef, swimlane, sortedAllInstanceFiles, true);
                if (files.Count > 0)
                {
                    foreach (var file in files)
                    {
                        // A lane that already has a cell in this slot moves to the next sub-row.
                        // For example, with two files in lane A at 08:00, the first file lands in
                        // row 0 through the else branch. The second sets rowIndex to 1 and, since
                        // firstMove 0 < 1, creates row "08:002". A later lane B with two files
                        // reuses that row because firstMove 1 is not below rowIndex 1.
                        if (positionsUsed.Any(key => key.Key == swimlane))
                        {
                            var placeholderText = new LiteralControl("&nbsp;");

                            rowIndex++;

                            TableRow useRow;

                            if (firstMove < rowIndex)
                            {
                                var newPlaceHolderRow = new TableRow();
                                var firstPlaceHolderDataCell = new TableCell();
                                firstPlaceHolderDataCell.Controls.Add(placeholderText);
                                firstPlaceHolderDataCell.CssClass += " tableFirstCol";
                                newPlaceHolderRow.Controls.Add(firstPlaceHolderDataCell);
                                // With Static client IDs the extra row keeps an ID of time plus
                                // sub-row number, such as "08:002", in the HTML.
                                newPlaceHolderRow.ID = timeReference + (rowIndex + 1);

                                newPlaceHolderRow.ClientIDMode = ClientIDMode.Static;
                                BodyPlaceHolder.Controls.Add(newPlaceHolderRow);
                                virtualTableRows.Add(newPlaceHolderRow);

                                newPlaceHolderRow.ID = timeReference + (rowIndex + 1);

                                if (firstMove == 0)
                                {
                                    firstMove = 1;
                                }
                                else
                                {
                                    firstMove++;
                                }

                                useRow = newPlaceHolderRow;
                            }
                            else
                            {
                                useRow = virtualTableRows[rowIndex];
                            }

                            // Walks the columns from the left up to the file's lane. It puts a
                            // blank cell in each earlier lane that has no cell in this sub-row, so
                            // the file lands under its own header.
                            foreach (var processedSwimlane in processedSwimLanes)
                            {
                                if (processedSwimlane == file.SwimLane)
                                {
                                    //Cell einfügen
                                    var cell = CreateCell(file);
                                    useRow.Cells.Add(cell);
                                    positionsUsed.Add(new KeyValuePair<string, int>(swimlane, rowIndex));
                                    break;
                                }

                                if (!positionsUsed.Contains(new KeyValuePair<string, int>(processedSwimlane, rowIndex)))
                                {
                                    //Placeholder einfügen
                                    var placeholder = new TableCell();
                                    placeholder.Controls.Add(placeholderText);
                                    useRow.Controls.Add(placeholder);
                                    positionsUsed.Add(new KeyValuePair<string, int>(processedSwimlane, rowIndex));
                                }
                            }
                        }
                        else if (swimlane == file.SwimLane)
                        {
                            var cell = CreateCell(file);
                            positionsUsed.Add(new KeyValuePair<string, int>(swimlane, 0));
                            rowIndex = 0;
                            tableRow.Controls.Add(cell);
                        }
                    }
                }
                else
                {
                    // A lane with no file in this slot gets one blank cell in the time row.
                    var placeholder = new TableCell();
                    placeholder.Text = "";
                    var placeholderText = new LiteralControl("&nbsp;");
                    placeholder.Controls.Add(placeholderText);
                    tableRow.Controls.Add(placeholder);
                    positionsUsed.Add(new KeyValuePair<string, int>(swimlane, 0));
                }

                if (positionsUsed.Any())
                {
                    // After each lane, every sub-row from 0 up to the highest index used so far
                    // gets a blank cell if this lane has none there. For example, if lane A filled
                    // rows 0 and 1 and lane B only row 0, B gets a blank in row 1 so the columns
                    // stay aligned.
                    for (var fillIndex = 0; fillIndex <= positionsUsed.OrderBy(entry => entry.Value).Last().Value; fillIndex++)
                    {
                        if (!positionsUsed.Any(entry => entry.Key == swimlane && entry.Value == fillIndex))
                        {
                            var fillerText = new LiteralControl("&nbsp;");
                            var fillerCell = new TableCell();
                            fillerCell.Controls.Add(fillerText);
                            var fillerRow = virtualTableRows[fillIndex];
                            fillerRow.Controls.Add(fillerCell);
                            positionsUsed.Add(new KeyValuePair<string, int>(swimlane, fillIndex));
                        }
                    }
                }
            }
        }

        // The selection cleared in Page_Load is restored from the stored date when nothing else
        // has set it during this request.
        if (SelectDayCalendar.SelectedDate.Date == DateTime.MinValue)
        {
            SelectDayCalendar.SelectedDate = ParseDateTime(SelectedDate.Value);
        }

        // The plug-in after the page's own jQuery, which it extends.
        ScriptManager.RegisterClientScriptInclude(Page, GetType(), "tableHeadFixer", ResolveUrl("~/scripts/jquery/jquery.tableheadfixer.js"));
        // The plug-in is applied to the .persist-area table with left set to 1. The page's
        // fScrollMove script then runs after load.
        ScriptManager.RegisterStartupScript(Page, GetType(), "fix-table", "$(\".persist-area\").tableHeadFixer({'left' : 1});",
                true);
        ScriptManager.RegisterStartupScript(Page, GetType(), "scroll-thing", "fScrollMove();", true);
    }

    /// <summary>
    /// Every hour from "00:00" to "23:00" gets a row, even when no file exists in it.
    /// </summary>
    private static List<string> GenerateStartingHourList()
    {
        var output = new List<string>();
        for (int i = 0; i <= 23; i++)
        {
            output.Add(i.ToString("d2") + ":00");
        }

        return output;
    }

    /// <summary>
    /// Builds the first column cell, styled tableFirstCol, with the given text. For empty text it
    /// adds a non-breaking space so the cell is not empty.
    /// </summary>
    private TableRow CreateRow(string text)
    {
        var tableRow = new TableRow();
        var tableCell = new TableCell();

        tableCell.Text = text;
        tableCell.CssClass += " tableFirstCol";

        if (String.IsNullOrEmpty(text))
        {
            var placeholderText = new LiteralControl("&nbsp;");
            tableCell.Controls.Add(placeholderText);
        }

        tableRow.Controls.Add(tableCell);

        return tableRow;
    }

    /// <summary>
    /// Chooses the cell content by the lower-cased file type: jpg, wmv, avi, mp4 and txt have their
    /// own builders, and any other type shows only the file name.
    /// </summary>
    private TableCell CreateCell(HBLogAndRecord.RecordStruct record)
    {
        var tableCell = new TableCell();

        switch (record.FileType.ToLower())
        {
            case "jpg":
                CreatePictureControl(record, tableCell);
                break;
            case "wmv":
            case "avi":
            case "mp4":
                CreateVideoControl(record, tableCell);
                break;
            case "txt":
                CreateTxtControl(record, tableCell);
                break;
            default:
                tableCell.Text = record.FileName;
                break;
        }

        return tableCell;
    }

    /// <summary>
    /// Shows a date label and a 160x120 thumbnail of FileName plus ".jpg" under the instance's
    /// HouseBasePath. The click script logs the scroll position, writes the file name into the
    /// hidden input under .HiddenFieldClickedFile, preserves the tableDiv scroll and clicks
    /// .buttonImage; buttonImage_OnClick reads the name back from ClickedFile.
    /// </summary>
    private void CreatePictureControl(HBLogAndRecord.RecordStruct record, TableCell cellContent)
    {
        var node = new HBNode(_selectedlogAndRecord.DataPath);
        var panel = new Panel();
        panel.ID = record.FileName;
        panel.Attributes["onclick"] = "if(typeof console !== 'undefined')console.log(\"" + record.FileName + "\" + ' ScrollPos:'+ $('#hidScroll').val());$('.HiddenFieldClickedFile input[type=hidden]').val(\"" + record.FileName + "\");PreserveScroll('tableDiv',$('#hidScroll').val());$('.buttonImage').click();";
        panel.Attributes["style"] = "cursor:pointer;";
        var label = CreateDateLabel(record.DateCreated);
        var image = new Image();
        image.ImageUrl = "/Visi2/_Library/CreateThumbnail.aspx?Path=" + Visi2Helper.UrlEncode(Path.Combine(node.HouseBasePath, record.FileName + ".jpg")) + "&Width=160&Height=120";

        panel.Controls.Add(label);
        panel.Controls.Add(image);

        cellContent.Controls.Add(panel);
    }

    private void CreateVideoControl(HBLogAndRecord.RecordStruct record, TableCell cellContent)
    {
        var node = new HBNode(_selectedlogAndRecord.DataPath);
        var panel = new Panel();
        panel.ID = record.FileName;

        // A name containing "X-REC-X" is shown as a recording in progress, with a text and a red
        // icon. That panel gets no click script, so it cannot open the popup.
        if (record.FileName.Contains("X-REC-X"))
        {
            var recLabel = new Label();
            recLabel.Text = Resource.CONFIG_LOG_RECORDING_IN_PROGRESS;
            recLabel.CssClass = "datelabel";
            recLabel.Attributes["style"] = "float:left;margin-top:10px;";
            var label = new Panel();
            label.CssClass = "tmi-record-on";
            label.Attributes["style"] = "height:40px;width:40px;margin-left:20px;font-size:24px;color:red;float:left;";
            panel.Controls.Add(label);
            panel.Controls.Add(recLabel);

        }
        else
        {
            var image = new Image();
            // A thumbnail is used only when a jpg with the same base name exists; otherwise a
            // generic camera symbol image is generated.
            if (File.Exists(Path.Combine(node.HouseBasePath, record.FileName + ".jpg")))
            {
                image.ImageUrl = "/Visi2/_Library/CreateThumbnail.aspx?Path=" + Visi2Helper.UrlEncode(Path.Combine(node.HouseBasePath, record.FileName + ".jpg")) + "&Width=160&Height=120";
            }
            else
            {
                image.ImageUrl = "/Visi2/UserControls/ControlImageGenerator.aspx?Type=button&W=40&H=40&Opaque=0&color=000000&Symbol=tmi-camera-video&SymbolOpaque=100&TextColor=ffffff";
            }

            panel.Controls.Add(image);
            panel.Attributes["style"] = "cursor:pointer;";
            panel.Attributes["onclick"] = "if(typeof console !== 'undefined')console.log(\"" + record.FileName + "\");$('.HiddenFieldClickedFile input[type=hidden]').val(\"" + record.FileName + "\");$('.buttonVideo').click();";
        }

        cellContent.Controls.Add(panel);
    }

    private void CreateTxtControl(HBLogAndRecord.RecordStruct record, TableCell cellContent)
    {
        var node = new HBNode(_selectedlogAndRecord.DataPath);
        // The whole file is read, but the cell shows only the text before the first
        // Environment.NewLine; for example, "Alarm" followed by a newline and details shows
        // "Alarm". buttontxt_OnClick shows the full text.
        var text = node.ReadText(record.FileName);
        var panel = new Panel();
        panel.ID = record.FileName;
        panel.Attributes["onclick"] = "if(typeof console !== 'undefined')console.log(\"" + record.FileName + "\");$('.HiddenFieldClickedFile input[type=hidden]').val(\"" + record.FileName + "\");$('.buttonTxt').click();";
        panel.Attributes["style"] = "cursor:pointer;";
        var label = CreateDateLabel(record.DateCreated);
        var linebreak = new LiteralControl("<br/>");
        var txtLabel = new Label();
        txtLabel.Text = text.Contains(Environment.NewLine) ? text.Substring(0, text.IndexOf(Environment.NewLine, StringComparison.Ordinal)) : text;
        txtLabel.CssClass = "txtLabel";
        panel.Controls.Add(label);
        panel.Controls.Add(linebreak);
        panel.Controls.Add(txtLabel);

        cellContent.Controls.Add(panel);
    }

    private Label CreateDateLabel(DateTime date)
    {
        // The time is shown to the millisecond, so entries seconds apart can be told apart.
        return new Label {Text = date.ToString("dd.MM.yyyy HH:mm:ss.fff"), CssClass = "datelabel"};
    }

    /// <summary>
    /// Builds a semicolon-separated list of the distinct days that have entries, each written as
    /// the midnight DateTime in the current culture. The Contains check keeps two records from one
    /// day to a single entry. SelectDayCalendar_OnDayRender parses the list back.
    /// </summary>
    private void SetCalendarHighlight(List<HBLogAndRecord.RecordStruct> allInstanceEntries)
    {
        SelectedInstanceDaysContent.Value = "";

        foreach (var record in _selectedlogAndRecord.SortEntriesBySwimLaneThenDate(allInstanceEntries))
        {
            if (!SelectedInstanceDaysContent.Value.Contains(record.DateCreated.Date.ToString() + ';'))
            {
                SelectedInstanceDaysContent.Value += record.DateCreated.Date + ";";
            }
        }
    }

    protected void SelectDayCalendar_OnSelectionChanged(object sender, EventArgs e)
    {
        SelectedDate.Value = SelectDayCalendar.SelectedDate.ToString();
        if (!String.IsNullOrEmpty(SelectedInstance.Value))
        {
            GenerateContent(SelectedInstance.Value);
        }
    }

    /// <summary>
    /// Shades each day in the stored list gray unless it is the selected day. An empty list leaves
    /// the calendar unshaded.
    /// </summary>
    protected void SelectDayCalendar_OnDayRender(object sender, DayRenderEventArgs e)
    {
        if (String.IsNullOrEmpty(SelectedInstanceDaysContent.Value))
        {
            return;
        }

        // The trailing semicolon leaves an empty last item, which the check below skips.
        var dates = SelectedInstanceDaysContent.Value.Split(';');
        foreach (string date in dates)
        {
            if (String.IsNullOrEmpty(date) || date.Equals(";"))
            {
                continue;
            }

            if (e.Day.Date == DateTime.Parse(date).Date && e.Day.Date != SelectDayCalendar.SelectedDate)
            {
                e.Cell.BackColor = Color.FromArgb(120, 120, 120);
            }
        }
    }

    /// <summary>
    /// Page_Load does not build the table on postbacks, so it is rebuilt here.
    /// </summary>
    protected void SelectDayCalendar_OnVisibleMonthChanged(object sender, MonthChangedEventArgs e)
    {
        if (!String.IsNullOrEmpty(SelectedInstance.Value))
        {
            GenerateContent(SelectedInstance.Value);
        }
    }

    protected void buttonNow_OnClick(object sender, EventArgs e)
    {
        // The calendar is moved to today's month as well as today's date. The stored value
        // includes the current time of day.
        SelectDayCalendar.SelectedDate = DateTime.Today;
        SelectedDate.Value = DateTime.Now.ToString();
        SelectDayCalendar.VisibleDate = DateTime.Today;
        if (!String.IsNullOrEmpty(SelectedInstance.Value))
        {
            GenerateContent(SelectedInstance.Value);
        }
    }

    /// <summary>
    /// Never throws. It first tries the given format, by default dd.MM.yyyy HH:mm:ss, with the
    /// invariant culture, then DateTime.Parse in the current culture. An unparseable value yields
    /// today.
    /// </summary>
    private static DateTime ParseDateTime(string dateAsString, string format = "")
    {
        var cultureInfo = CultureInfo.InvariantCulture;

        if (String.IsNullOrWhiteSpace(format))
        {
            format = "dd.MM.yyyy HH:mm:ss";
        }

        DateTime convertedDatetime;

        if (!DateTime.TryParseExact(dateAsString, format, cultureInfo, DateTimeStyles.None, out convertedDatetime))
        {
            try
            {
                convertedDatetime = DateTime.Parse(dateAsString);
            }
            catch (Exception)
            {
                convertedDatetime = DateTime.Today;
            }
        }

        return convertedDatetime;
    }

    private void Instance_Click(object sender, EventArgs e)
    {
        // The sender is the inner control that raised the click, so its parent is the instance
        // button carrying data-entryname.
        var button = (UserControls_Button)((Control)sender).Parent;
        var entryName = button.Attributes["data-entryname"];

        var lastVisitedPanelHelper = new Visi2Helper(Request, Response);
        // Remembered so the next first load of the page preselects this instance.
        lastVisitedPanelHelper.SetPanelParameter("LogAndRecord_LastVisited", entryName);

        SelectedInstance.Value = entryName;
        _selectedlogAndRecord = HBLogAndRecord.FindByName(entryName);
        var allInstanceFiles = _selectedlogAndRecord.FileEntries;
        GenerateContent(entryName, allInstanceFiles);
        SetCalendarHighlight(allInstanceFiles);
        // Puts the stored date back into the calendar, whose selection Page_Load cleared.
        SelectDayCalendar.SelectedDate = ParseDateTime(SelectedDate.Value);

        SetButtonToPressed(button);
    }

    /// <summary>
    /// Clears the pressed state of every instance button, then presses btn. This relies on the
    /// multi-instance layout from Page_Load, where each Panel in InstancePlaceholder holds only one
    /// button.
    /// </summary>
    private void SetButtonToPressed(UserControls_Button btn)
    {
        foreach (Panel control in InstancePlaceholder.Controls)
        {
            foreach (UserControls_Button button in control.Controls)
            {
                button.Pressed = false;
            }
        }
        btn.Pressed = true;
    }

    protected void buttontxt_OnClick(object sender, EventArgs e)
    {
        var file = ClickedFile.Value;

        if (!String.IsNullOrEmpty(SelectedInstance.Value))
        {
            // The table is rebuilt before any check, because postbacks do not rebuild it in
            // Page_Load. Otherwise it would be missing behind the popup.
            GenerateContent(SelectedInstance.Value);
        }

        ScriptManager.RegisterStartupScript(Page, GetType(), "SetScrollPos", "fScrollMove('tableDiv');", true);
        // Only a name that exactly matches an entry of the current instance opens the popup. Any
        // other value leaves the table shown without a popup.
        if (!IsRecordFile(file))
        {
            return;
        }

        var node = new HBNode(_selectedlogAndRecord.DataPath);
        var text = node.ReadText(file);

        PopUpRecord.Title = file;
        PopUpRecord.PopUpVisible = true;
        PopUpRecord.TextValue = text;
    }

    protected void buttonImage_OnClick(object sender, EventArgs e)
    {
        var file = ClickedFile.Value;

        if (!String.IsNullOrEmpty(SelectedInstance.Value))
        {
            GenerateContent(SelectedInstance.Value);
        }

        ScriptManager.RegisterStartupScript(Page, GetType(), "SetScrollPos", ";if(typeof console !== 'undefined')console.log('trigger value : '+$('#hidScroll').val());fScrollMove('tableDiv');", true);
        if (!IsRecordFile(file))
        {
            return;
        }

        var node = new HBNode(_selectedlogAndRecord.DataPath);
        // The image path adds ".jpg" to the entry name, as the thumbnails do.
        var path = Path.Combine(node.HouseBasePath, file + ".jpg");

        PopUpRecord.Title = file;
        PopUpRecord.Instance = SelectedInstance.Value;
        PopUpRecord.PopUpVisible = true;
        PopUpRecord.ImagePath = path;
    }

    protected void buttonVideo_OnClick(object sender, EventArgs e)
    {
        var file = ClickedFile.Value;

        if (!String.IsNullOrEmpty(SelectedInstance.Value))
        {
            GenerateContent(SelectedInstance.Value);
        }

        ScriptManager.RegisterStartupScript(Page, GetType(), "SetScrollPos", "fScrollMove('tableDiv');", true);
        if (!IsRecordFile(file))
        {
            return;
        }

        var node = new HBNode(_selectedlogAndRecord.DataPath);
        // The entry name has no extension. FindFileFormat supplies it for the path and the title,
        // and the enum parse falls back to the default VideoType when the format is not one of its
        // names.
        var path = Path.Combine(node.HouseBasePath, file);

        PopUpRecord.Instance = SelectedInstance.Value;
        PopUpRecord.VideoFileType = Enum.TryParse(_selectedlogAndRecord.FindFileFormat(file), out Panels_Computer_Assistants_LogAndRecord_PopUpRecord.VideoType fileResult) ? fileResult : default(Panels_Computer_Assistants_LogAndRecord_PopUpRecord.VideoType);
        PopUpRecord.Title = file + "." + _selectedlogAndRecord.FindFileFormat(file);
        PopUpRecord.PopUpVisible = true;
        PopUpRecord.VideoPath = path + "." +_selectedlogAndRecord.FindFileFormat(file);
    }

    private bool IsRecordFile(string fileName)
    {
        // False when no instance is selected, the name is empty, or the name does not equal an
        // entry's FileName under a case-sensitive ordinal comparison.
        return _selectedlogAndRecord != null && !String.IsNullOrEmpty(fileName) &&
               _selectedlogAndRecord.FileEntries.Any(entry => String.Equals(entry.FileName, fileName, StringComparison.Ordinal));
    }

    protected void PopUpRecord_OnPopUpClose(object sender, EventArgs e)
    {
        // The popup is hidden and the table rebuilt, since this postback would otherwise render
        // without it.
        PopUpRecord.PopUpVisible = false;
        if (!String.IsNullOrEmpty(SelectedInstance.Value))
        {
            GenerateContent(SelectedInstance.Value);
        }
        ScriptManager.RegisterStartupScript(Page, GetType(), "SetScrollPos", "fScrollMove('tableDiv');", true);
    }

    protected void ConfigButton_OnClick(object sender, EventArgs e)
    {
        // BackAds names this page so the configuration page can return here.
        Response.Redirect("ConfigRecords.aspx?BackAds=Records.aspx");
    }
}
