/*
 * Backs a page that lists, edits, deletes and deploys timer switch times, keeping the TimeUnit
 * array in the session so it survives between requests. Page_Load rebuilds the entry controls from
 * the array. Page_Load_Complete checks firmware support and starts a background reload through
 * TimeSwitchTable. Page_PreRender seeds a default array on postbacks when the session holds none.
 * The edit popup tracks a create, change or idle mode in view state; saving writes the array back,
 * pushes the table and reports the resulting state. A separate flow checks whether the time-switch
 * operation is allowed and queues it on a thread-pool worker, directly or after an
 * acknowledgement.
 */
using System;
using System.Data;
using System.Linq;
using System.Threading;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;


public partial class Panels_Computer_Assistants_Schaltuhr_TimeSwitch : AuthenticatedPage
{
    /// <summary>
    /// Editor state for the popup. The current mode is kept in view state between postbacks, so a
    /// mode set in one request is still seen by handlers in a later request.
    /// </summary>
    public enum Modus
    {
        /// <summary>
        /// Every page instance starts in idle, and closing the popup always returns to it.
        /// </summary>
        create, change, idle
    }

    /// <summary>
    /// Kept in the session, so each user has an array of their own that lasts between requests. It
    /// stays null until PreRender fills it or a load task assigns it.
    /// </summary>
    private TimeUnit[] EntryTimes
    {
        // Returns null while nothing has been stored under the key; the listing and the seeding in
        // Page_PreRender both test for that.
        get { return (TimeUnit[])Session["TimeSwitchEntryTimes"]; }
        set { Session["TimeSwitchEntryTimes"] = value; }
    }
    /// <summary>
    /// Overwritten in Page_Load from the TimeSwitchModus view-state key when one was saved, so
    /// handlers that run later in the request see the previous request's mode.
    /// </summary>
    private Modus currentModus = Modus.idle;

    void Page_Load(object sender, EventArgs e)
    {
        Session["LastPageAccessTime"] = DateTime.Now;     // Track last time page was accessed.
        if (ViewState["TimeSwitchModus"] != null)
        {
            // The value was saved as an int in Page_PreRender, so it is unboxed to int before
            // being cast to Modus.
            currentModus = (Modus)(int)ViewState["TimeSwitchModus"];
        }
        if (!IsPostBack)
        {
            // Only a first request clears the placeholder and refreshes its update panel.
            PlaceHolderEntries.Controls.Clear();
            PlaceHolderUpdatePanel.Update();
        }

        // The controls are recreated on postbacks too, because ASP.NET can only raise the edit and
        // delete events of dynamically loaded controls that exist again in that request.
        if (EntryTimes != null)
        {
            try
            {
                ListEntries();
            }
            catch (Exception)
            {
                // Catches every exception from the listing, and adds the text after any controls
                // already placed.
                PlaceHolderEntries.Controls.Add(new LiteralControl("Invalid hex format"));
            }  
        }
    }

    /// <summary>
    /// The first pass lists each element that has a nonzero On and an Off other than 0xFFF. The
    /// second adds a plus card for each element with a nonzero On and an Off of 0xFFF. An element
    /// whose On is 0 gets neither.
    /// </summary>
    private void ListEntries()
    {
        PlaceHolderEntries.Controls.Clear();

        for(int i = 0; i < EntryTimes.Length; i++)
        {
            Panels_Computer_Assistants_TimeSwitch_TimeSwitchEntry myControl = (Panels_Computer_Assistants_TimeSwitch_TimeSwitchEntry)LoadControl("~/Panels/Computer/Assistants/TimeSwitch/TimeSwitchEntry.ascx");
            if(EntryTimes[i].On == 0 || EntryTimes[i].Off == 0xFFF)
                continue;

            // IDs follow the array index plus one, such as myEntry3 for index 2, so the same array
            // gives the same IDs on the next postback.
            myControl.ID = "myEntry" + (i+1);
            myControl.TimerEntryTime = EntryTimes[i];
            // Whichever pass adds a control last decides the symbol: tmi-plus after any card,
            // tmi-settings if only entries were listed, and unchanged if nothing was added.
            ButtonSaveAndConfig.Symbol = "tmi-settings";
            // Every entry control sends its edit and delete events to this page.
            myControl.EventEditButtonClick += new EventHandler(EditTime_OnClick);
            myControl.EventDeleteButtonClick += new EventHandler(OnEntryDeleted);

            PlaceHolderEntries.Controls.Add((Control)myControl);
        }

        // Add place cards for empty entries
        for (int i = 0; i < BoardSupportSwitchMan.countSwitchTimesPerChannel; i++)
        {
            // 1 when currentPWRErslaved equals PacketSwitch.slaveUnknown and 0 otherwise; a value
            // of 1 takes the last array slot out of the range allowed below.
            int trigger = (currentPWRErslaved == PacketSwitch.slaveUnknown) ? trigger = 1 : 0;

            // EntryTimes[i] is read for every i below countSwitchTimesPerChannel, so the array
            // must be at least that long; the seeded default is twice that. With Length 6 and
            // trigger 1, only i from 0 to 4 can pass the last test.
            if (EntryTimes[i].On != 0 && EntryTimes[i].Off == 0xFFF && i < (EntryTimes.Length - trigger))
            {
                Panels_Computer_Assistants_TimeSwitch_TimeSwitchEntry myControl = (Panels_Computer_Assistants_TimeSwitch_TimeSwitchEntry)LoadControl("~/Panels/Computer/Assistants/TimeSwitch/TimeSwitchEntry.ascx");

                myControl.ID = "myEntry" + (i+1);
                myControl.TimerEntryTime = EntryTimes[i];
                myControl.SymbolButtonEdit = "tmi-plus";
                ButtonSaveAndConfig.Symbol = "tmi-plus";

                myControl.EventEditButtonClick += new EventHandler(EditTime_OnClick);
                myControl.EventDeleteButtonClick += new EventHandler(OnEntryDeleted);
                PlaceHolderEntries.Controls.Add((Control)myControl);
            }
        }

        // Hidden once MaxNumberOfSwitchTimesReached returns true or the cached power-saving status
        // has the value 1; a status without a value leaves the button visible.
        ButtonCreateNew.Visible = !(MaxNumberOfSwitchTimesReached() || (cachedOnuStatusInformation.PowerStatSaving.HasValue && cachedOnuStatusInformation.PowerStatSaving.Value == 1));
    }

    protected void ButtonCreateNew_OnClick(object sender, System.EventArgs e){
        // Create mode makes SaveEditedTime_OnClick look for the first free slot for the new entry.
        currentModus = Modus.create;

        ShowPopUpTime();
    }

    /// <summary>
    /// Starts a background runner that fills EntryTimes and errorTimeSwitchTable from GetTimeUnits.
    /// The ProgressHandlerPage takes the runner's ProgressKey as its Pid and is kept in the session
    /// under Constants.sessionPH. Until the task ends, the session keeps the previous array.
    /// </summary>
    private void LoadTimeEntries()
    {
        ProgressHandlerPage ph = new ProgressHandlerPage(defaultProgressBarStart, defaultProgressBarMax, seconds: true);
        BackgroundRunnerThread brt = new BackgroundRunnerThread(defaultProgressBarStart, 130,
            defaultProgressBarPhase2Start, defaultProgressBarMax, ph, Session, Resources.Resource.ResourceManager);
        // The delegate writes through the EntryTimes setter into the captured Session, not into
        // any control on the page.
        brt.aTask = delegate
        {
            // Load Time Entries
            TimeSwitchTable timeSwitch = TimeSwitchTable.GetInstance(Session);
            Tuple<TimeUnit[], TimeSwitchTable.Errors> times = timeSwitch.GetTimeUnits(Session);
            EntryTimes = times.Item1;
            errorTimeSwitchTable = times.Item2;
        };

        ph.Pid = brt.ProgressKey;
        ProgressHandlerPage.RunBackgroundProcess(brt, ph);
        Session[Constants.sessionPH] = ph;

    }

    /// <summary>
    /// Loading runs on postbacks only. When no entries exist yet, it closes the popup and either reports
    /// why nothing can load or seeds a default table.
    /// </summary>
    public void Page_PreRender(object sender, EventArgs e){

        if (IsPostBack)
        {
            // Get Time entries
            if (EntryTimes == null)
            {
                // Closing the popup here also sets the mode to idle, which is the value stored in
                // view state at the end of this method.
                MyHideModalPopupViaServer(null,null);

                if(SyncPipeFactory.Instance.GetSessionSlotGPON(Session).IsWorking)
                {
                    ShowPopUpMessage(Resources.Resource.MESSAGE_GPON_SYNCHRONIZATION, PopUpMessageType.Information, ResponsiveSimpleModalPopupExtender);
                }
                else if(!onuInformation.RdpConnected())
                {
                    try
                    {
                        // The seeded array holds countSwitchTimesPerChannel * 2 elements, all
                        // built from the same constant.
                        EntryTimes = new TimeUnit[BoardSupportSwitchMan.countSwitchTimesPerChannel * 2];

                        for (int i = 0; i < EntryTimes.Length; i++)
                        {
                            // BitConverter.GetBytes returns the four bytes in machine order, and
                            // Reverse flips them before TimeUnit parses them; each slot gets a new
                            // instance.
                            EntryTimes[i] = new TimeUnit(BitConverter.GetBytes(0x5FF0000).Reverse().ToArray());
                        }
                    }
                    catch (Exception)
                    {
                        // The array was already stored in the session before this loop, so a
                        // failure here leaves its remaining slots null.
                        ShowPopUpMessage(Resources.Resource.SERVER_COMMUNICATION_ERROR, PopUpMessageType.Error, ResponsiveSimpleModalPopupExtender);
                    }
                }
                else
                {
                    ShowPopUpMessage(Resources.Resource.MESSAGE_RDP_CONNECTED, PopUpMessageType.Information, ResponsiveSimpleModalPopupExtender);
                }
            }
        }
        // Stored last, so a mode changed by a handler or reset by a popup close during this
        // request is what the next postback reads.
        ViewState["TimeSwitchModus"] = (int)currentModus;
    }

    /// <summary>
    /// Shows the edit popup with the content blocker behind it and hides the
    /// ModalPopupExtenderHideFkt popup.
    /// </summary>
    void ShowPopUpTime()
    {
        PopUpTime.Visible = true;
        ModalPopupExtenderHideFkt.Hide();
        ContentBlocker.Visible = true;
    }

    /// <summary>
    /// Matches the sender by reference against the placeholder's children, switches to change mode
    /// and puts that control's TimeUnit and Index into the editor. The label uses the child's
    /// one-based position, not the array index: if index 0 was skipped, myEntry2 is the first child
    /// and is labelled entry 1.
    /// </summary>
    void EditTime_OnClick(object sender, EventArgs e)
    {
        TimeUnit entryTime = null;

        for (int i = 0; i < PlaceHolderEntries.Controls.Count; i++)
        {
            if (PlaceHolderEntries.Controls[i] == sender)
            {
                Panels_Computer_Assistants_TimeSwitch_TimeSwitchEntry myControl = (Panels_Computer_Assistants_TimeSwitch_TimeSwitchEntry)PlaceHolderEntries.Controls[i];
                currentModus = Modus.change;
                timeToEdit.ResetControl();
                timeToEdit.TimerEntryIndex = myControl.TimerEntryTime.Index;
                entryTime = myControl.TimerEntryTime;
                entryToEditIndex = myControl.TimerEntryTime.Index;

                EntryInformation.Text = Resources.Resource.TIMESWITCH_ENTRY + (i + 1);
            }
        }




        // Opens the popup whenever the placeholder has children, even if none matched the sender;
        // the mode then stays as it was and entryTime stays null, and only change mode copies it
        // into the editor.
        if (PlaceHolderEntries.Controls.Count > 0)
        { 
            timeToEdit.Visible = true;

            if (currentModus == Modus.change)
            {
                // Load Data
                timeToEdit.TimerEntryTime = entryTime;
            }
            // Hidden while editing; MyHideModalPopupViaServer shows it again on close if the mode
            // was not idle.
            ButtonSaveAndConfig.Visible = false;
            ShowPopUpTime();

            // The editor area is 100 pixels high while open and 0 after a close.
            timeHolder.Height = new Unit(100, UnitType.Pixel);
        }
        else
        {
            // With an empty placeholder no popup opens; if isGPHOptionIPFree is set, the list is
            // rebound from theCachedData and the IP selection and checkbox are reset.
            if (isGPHOptionIPFree)
            {
                DataList_switchtimes.DataSource = theCachedData;
                DataList_switchtimes.DataBind();

                SwitchtimeDropSelect.SelectedIndex = 0; // Default value -> empty IP
                SwitchtimeCheckbox.Checked = false;
            }
        }
    }

    /// <summary>
    /// Clears the entry label, hides PopUpTime, resets timeToEdit, collapses timeHolder and sets
    /// the mode to idle. The save-and-configure button comes back only when a non-idle mode was
    /// active, so a call while idle leaves it as it was.
    /// </summary>
    void MyHideModalPopupViaServer(object sender, EventArgs e)
    {
        if (EntryInformation != null)
        {
            EntryInformation.Text = "";
        }

        PopUpTime.Visible = false;
        if (currentModus != Modus.idle)
        {
            ButtonSaveAndConfig.Visible = true;

        }

        currentModus = Modus.idle;
        timeToEdit.ResetControl();
        timeHolder.Height = new Unit(0, UnitType.Pixel);
    }

    /// <summary>
    /// Points the client-side cancel of MyModalPopupExtender at the close button's link, then
    /// closes the popup on the server.
    /// </summary>
    protected void DiscardEditedTime_OnClick(object sender, EventArgs e)
    {
        if (MyModalPopupExtender != null)
        {
            MyModalPopupExtender.CancelControlID = ButtonCloseTime.GetLinkButton().ID;
        }

        MyHideModalPopupViaServer(sender, e);
    }
    
    /// <summary>
    /// Returns true after an error message when the entry's second hex field clashes with today's
    /// weekday, and the save handler then stops. byteArray holds hex strings, so "5E" parses to
    /// 0x5E.
    /// </summary>
    private bool CheckErrorsBeforeSaving()
    {
        String[] byteArray = timeToEdit.TimerEntryTime.WriteBytes();
        DateTime dtNow = DateTime.Now;
        int day = Convert.ToInt32(byteArray[1], 16);
        // Today's day of the week.
        DayOfWeek weekday = dtNow.DayOfWeek;

        // Rejected on Saturday and Sunday: codes 0x42 and 0x62, with the weekday-start message.
        if (((day == 0x42) || (day == 0x62)) && (weekday == DayOfWeek.Saturday || weekday == DayOfWeek.Sunday))
        {
            ShowErrorMessage(Resources.Resource.TIMESWITCH_WEEKDAY_STARTING_MESSAGE);
            return true;
        }

        // Rejected from Monday to Friday: codes 0x3E and 0x5E, with the weekend-start message;
        // every other code is accepted on any day.
        if (((day == 0x3E) || (day == 0x5E)) && !(weekday == DayOfWeek.Saturday || weekday == DayOfWeek.Sunday))
        {
            ShowErrorMessage(Resources.Resource.TIMESWITCH_WEEKEND_STARTING_MESSAGE);
            return true;
        }
        
        return false;
    }

    /// <summary>
    /// After validation, this puts the entry into EntryTimes, stores the whole array with
    /// SetTimeUnit and pushes the table with SetTimeSwitchTable. It then closes the popup, shows
    /// the outcome and starts a background reload. A non-null error string from SetTimeUnit is
    /// shown and ends the handler with the popup still open.
    /// </summary>
    protected void SaveEditedTime_OnClick(object sender, EventArgs e)
    {
        if (CheckErrorsBeforeSaving())
            return;

        // Outside create mode, writes at the edited entry's own Index. In create mode, the loop
        // below copies it into the first slot with On 0 and Off 0xFFF.
        if (currentModus != Modus.create)
            EntryTimes[timeToEdit.TimerEntryTime.Index] = timeToEdit.TimerEntryTime;

        // On Modus Create
        if (currentModus == Modus.create)
        {
            // Find next empty Timer
            for (int i = 0; i < EntryTimes.Length; i++)
            {
                // A slot counts as free only when both tests hold. If none does, the array is
                // stored without the new entry.
                if (EntryTimes[i].On == 0 && EntryTimes[i].Off == 0xFFF)
                {
                    EntryTimes[i] = timeToEdit.TimerEntryTime;
                    break;
                }
            }
        }


        string errorTimeSwitch = TimeSwitchTable.GetInstance(Session).SetTimeUnit(Session, EntryTimes);
        if(errorTimeSwitch != null)
        {
            ShowErrorMessage(errorTimeSwitch);
            return;
        }

        TimeSwitchTable.MappingRegister taggingResult = TimeSwitchTable.GetInstance(Session).SetTimeSwitchTable();
        // SetSwitchConfigState maps the tagging result to an overall state. Only StateOk checks
        // the tagging result again: Missing_Information gives the open-config warning and any
        // other value a success notice.
        BoardSupportSwitchMan.PossibleStatesTimeSwitchConfig stateTimeSwitchConfig = BoardSupportSwitchMan.SetSwitchConfigState(taggingResult);
        // The popup is closed before any message appears, and the mode goes back to idle.
        MyHideModalPopupViaServer(null, null);
        switch (stateTimeSwitchConfig)
        {
            case BoardSupportSwitchMan.PossibleStatesTimeSwitchConfig.StateOk:
                {
                    switch(taggingResult)
                    {
                        case TimeSwitchTable.MappingRegister.Missing_Information:
                            ShowPopUpMessage(Resources.Resource.MESSAGE_OPENCONFIG, PopUpMessageType.Warning, ResponsiveSimpleModalPopupExtender);
                            break;

                        default:
                            ShowPopUpMessage(Resources.Resource.TASK_WAS_SUCCESSFUL, PopUpMessageType.Information, ResponsiveSimpleModalPopupExtender);
                            break;
                    }
                    break;
                }
            default:
                {
                    // Each known failure state gets its own warning; Error_UnknownError and
                    // unlisted states show the server communication error.
                    switch (stateTimeSwitchConfig)
                    {
                        case BoardSupportSwitchMan.PossibleStatesTimeSwitchConfig.Error_NotInitialized:
                            ShowPopUpMessage(Resources.Resource.MESSAGE_DATABASE_NOT_INITIALIZED, PopUpMessageType.Warning, ResponsiveSimpleModalPopupExtender);
                            break;
                        case BoardSupportSwitchMan.PossibleStatesTimeSwitchConfig.Error_AllRelayOutOfControl:
                            ShowPopUpMessage(Resources.Resource.MESSAGE_NO_SUPPORT_FOR_TIMESWITCH, PopUpMessageType.Warning, ResponsiveSimpleModalPopupExtender);
                            break;
                        case BoardSupportSwitchMan.PossibleStatesTimeSwitchConfig.Error_NoConfiguration:
                            ShowPopUpMessage(Resources.Resource.MESSAGE_NOT_CONFIGURED_PORTS, PopUpMessageType.Warning, ResponsiveSimpleModalPopupExtender);
                            break;
                        case BoardSupportSwitchMan.PossibleStatesTimeSwitchConfig.Error_PortOutOfControl:
                            ShowPopUpMessage(Resources.Resource.TOASTR_ERROR_CONFIG_TIMESWITCH_MISSING_INFORMATION, PopUpMessageType.Warning, ResponsiveSimpleModalPopupExtender);
                            break;
                        case BoardSupportSwitchMan.PossibleStatesTimeSwitchConfig.Error_UnknownError:
                        default:
                            ShowPopUpMessage(Resources.Resource.SERVER_COMMUNICATION_ERROR, PopUpMessageType.Error, ResponsiveSimpleModalPopupExtender);
                            break;
                    }
                    break;
                }

        }
        // Runs after every outcome past SetTimeUnit, so EntryTimes is later replaced by the
        // GetTimeUnits result.
        LoadTimeEntries();

    }


    /// <summary>
    /// If IsVersionCompliant rejects the required firmware major and minor for the timeswitch key,
    /// this disables timeHolder and throws with the not-supported text; a compliant version returns
    /// without effect.
    /// </summary>
    void ShowComplianceDlg()
    {
        if (!VersionProvider.IsVersionCompliant(Xpon.ALTAVIO_XPON_REQUIRED_FIRMWARE_MAJOR[VersionProvider.altaVioXponTimeswitch], Xpon.ALTAVIO_XPON_REQUIRED_FIRMWARE_MINOR[VersionProvider.altaVioXponTimeswitch]))
        {
            timeHolder.Enabled = false;
            throw new Exception(Resources.Resource.TIMESWITCH_NOT_SUPPORTED);
        }
    }

    /// <summary>
    /// Puts the stored start day into the selector, using the DayOfWeek value as the index (Sunday
    /// 0 to Saturday 6). It then runs the firmware check, starts the reload and shows the IP option
    /// panel. Any exception from those steps is replaced by a new one with the CSRF_DETECTED text
    /// and no inner exception.
    /// </summary>
    public void Page_Load_Complete(object o , EventArgs e){

        DayOfWeek startDay = TimeSwitchTable.GetInstance(Session).StartDay;
        SwitchOperationPopup.SelectedIndex = (int)startDay;
        try
        {
            ShowComplianceDlg();
            LoadTimeEntries();
            // The change handler is called directly so the panel's visibility follows the box that
            // was just checked.
            SwitchtimeCheckbox.Checked = true;
            SwitchtimeCheckbox_CheckChanged(o, e);
        }
        catch (Exception)
        {
            throw new Exception(Resources.Resource.CSRF_DETECTED);
        }
    }

    /// <summary>
    /// Behaves like DiscardEditedTime_OnClick: it binds the cancel control, then closes the popup
    /// on the server.
    /// </summary>
    void DiscardAllEntries_OnClick(object sender, EventArgs e)
    {
        if (MyModalPopupExtender != null)
        {
            MyModalPopupExtender.CancelControlID = ButtonCloseTime.GetLinkButton().ID;
        }

        MyHideModalPopupViaServer(sender, e);
    }

    /// <summary>
    /// Writes a new default TimeUnit at the Index of the sending control's entry and stores the
    /// whole array with SetTimeUnit. The reload starts even when no child matched.
    /// </summary>
    void OnEntryDeleted(object sender, EventArgs e)
    {   
        for (int i = 0; i < PlaceHolderEntries.Controls.Count; i++)
        {
            if (PlaceHolderEntries.Controls[i] == sender)
            {
                Panels_Computer_Assistants_TimeSwitch_TimeSwitchEntry myControl = (Panels_Computer_Assistants_TimeSwitch_TimeSwitchEntry)PlaceHolderEntries.Controls[i];
                EntryTimes[myControl.TimerEntryTime.Index] = new TimeUnit(BitConverter.GetBytes(0x5FF0000).Reverse().ToArray());
                TimeSwitchTable.GetInstance(Session).SetTimeUnit(Session, EntryTimes);
            }
        }
        LoadTimeEntries();
    }

    /// <summary>
    /// The worker receives the page and the operation name as a two-element array; the request does
    /// not wait for it.
    /// </summary>
    protected void ButtonConfigClock_Onclick(object sender, EventArgs e)
    {
        object[] Parameter = new object[2];
        Parameter[0] = this;
        Parameter[1] = "GetConfigTimeSwitch";
        ThreadPool.QueueUserWorkItem(new WaitCallback(BoardSupportSwitchMan.GetConfigTimeSwitch), Parameter);
    }

    protected void ButtonSetClock_Onclick(object sender, EventArgs e)
    {
        // The mapping result returned here is discarded.
        TimeSwitchTable.GetInstance(Session).SetTimeSwitchTable();
    }

    protected void SwitchOperationPopup_change(object sender, EventArgs e)
    {
        // The selected index is cast straight to DayOfWeek, as in Page_Load_Complete, so the list
        // must stay in Sunday-to-Saturday order.
        TimeSwitchTable.GetInstance(Session).StartDay = (DayOfWeek)SwitchOperationPopup.SelectedIndex;
    }

    protected void ButtonCloseMessageSelectedTagging_OnClick(object sender, EventArgs e)
    {
        ModalPopupSelectedTimeSwitchMessage.Hide();
        ButtonCloseMessageTimeSwitch.Visible = false;
    }

    /// <summary>
    /// Checks whether the time-switch operation may run for the entered tag, plus the selected
    /// address when the IP option is active and checked. The first switch reacts to the operation
    /// code and can replace operationResult; the second acts on its Allow value. Only the
    /// selected-units case returns before the second switch. Any other code keeps the
    /// incompatibility text with Allowed.No.
    /// </summary>
    protected void ButtonRunTransaction_Onclick(object sender, EventArgs e)
    {
        string macTag = SwitchMACTextbox.Text;
        string macAddress = null;

        if (isGPHOptionIPFree && SwitchtimeCheckbox.Checked)
        {
            macAddress = SwitchtimeDropSelect.SelectedValue;
        }

        ModalPopupExtenderHideFkt.Hide();

        Tuple<BoardSupportSwitch.PossibleOperations, TimeSwitchTable.MappingRegister> returnValues =
            BoardSupportSwitchMan.SetSwitchOperationTimeSwitch(macTag, macAddress);

        BoardSupportSwitch.PossibleOperations returnCode = returnValues.Item1;
        TimeSwitchTable.MappingRegister mappingValue = returnValues.Item2;

        ButtonCloseMessageTimeSwitch.Visible = false;

        BoardSupportSwitch.AllowOperation.Result operationResult = new BoardSupportSwitch.AllowOperation.Result(Resources.Resource.TIMESWITCH_DETECTED_INCOMPATIBILITY, BoardSupportSwitch.AllowOperation.Allowed.No);


        switch (returnCode)
        {
            case BoardSupportSwitch.PossibleOperations.Operation_TimeSwitchSelecteUnits:
                {
                    SelectedTimeSwitchMessage.Text = RuiUserMessages.GetAllUserMessages();
                    ProgressIndicatorModalPopextender.Hide();
                    ButtonCloseMessageTimeSwitch.Visible = true;
                    if (ModalPopupEvents != null)
                    {
                        ModalPopupEvents.OkControlID = ButtonCloseMessageSelectedTimeSwitch.GetLinkButton().ID;
                    }
                    ModalPopupSelectedTimeSwitchMessage.Show();
                    return;
                }
            case BoardSupportSwitch.PossibleOperations.Operation_NotAllowed:
                {
                    // Unknown_Tagging selects the invalid-tagging text and every other mapping the
                    // incompatibility text; both are Allowed.No, so the second switch sets the
                    // label and shows the popup again.
                    operationResult = returnValues.Item2 == TimeSwitchTable.MappingRegister.Unknown_Tagging ? new BoardSupportSwitch.AllowOperation.Result(Resources.Resource.TAGGING_CONFIG_INVALID_TAGGING, BoardSupportSwitch.AllowOperation.Allowed.No)
                                                                                                            : new BoardSupportSwitch.AllowOperation.Result(Resources.Resource.TIMESWITCH_DETECTED_INCOMPATIBILITY, BoardSupportSwitch.AllowOperation.Allowed.No);

                    ProgressIndicatorModalPopextender.Hide();

                    if (MyModalPopupExtender != null)
                    {
                        MyModalPopupExtender.PopupControlID = "PopupTerminalReconfig";
                    }

                    ButtonCloseMessageTimeSwitch.Visible = true;
                    ModalPopupSelectedTimeSwitchMessage.Show();
                    break;
                }
            // The in-progress flag is set to 1 before the result is acted on. An Information
            // result shows a notice and hides the save-and-configure button, and any other type
            // opens the message popup; Allow still decides what follows.
            case BoardSupportSwitch.PossibleOperations.Operation_Allowed:
                {
                    operationResult = BoardSupportSwitch.GetResultFromResultTable(mappingValue);
                    ConfigTable.GetInstance(Session).SetConfigSettingSync(GenericConfigIDs.Config_TimeSwitchInProgress, 1);
                    ProgressIndicatorModalPopextender.Hide();
                    if (operationResult.MessageType == PopUpMessageType.Information)
                    {
                        ButtonSaveAndConfig.Visible = false;
                        ShowPopUpMessage(operationResult.Message, PopUpMessageType.Information, ResponsiveSimpleModalPopupExtender);
                    }
                    else
                    {
                        if (MyModalPopupExtender != null)
                        {
                            MyModalPopupExtender.PopupControlID = "PopupTerminalReconfig";
                        }

                        ButtonCloseMessageTimeSwitch.Visible = true;
                        ModalPopupSelectedTimeSwitchMessage.Show();
                    }
                    break;
                }
        }

        // For No, this shows the message popup with the result's text. For Yes_AfterAcknowledge it
        // asks for confirmation in the acknowledge popup. For Yes it queues the operation with the
        // result's Token.
        switch (operationResult.Allow)
        {
            case BoardSupportSwitch.AllowOperation.Allowed.No:
                {
                    SelectedTimeSwitchMessage.Text = operationResult.Message;
                    if (MyModalPopupExtender != null)
                    {
                        MyModalPopupExtender.PopupControlID = "PopupTerminalReconfig";
                    }

                    ButtonCloseMessageTimeSwitch.Visible = true;
                    ModalPopupSelectedTimeSwitchMessage.Show();
                    break;
                }
            case BoardSupportSwitch.AllowOperation.Allowed.Yes_AfterAcknowledge:
                {
                    ConfirmClockUpdateLabel.Text = operationResult.Message;
                    ModalPopupAcknowledgeUpdateConfig.Show();
                    break;
                }
            case BoardSupportSwitch.AllowOperation.Allowed.Yes:
                {

                    string operationCode = "SwitchOperationTimeSwitch";
                    object[] Parameter = new object[3];
                    Parameter[0] = this;
                    Parameter[1] = operationCode;
                    Parameter[2] = operationResult.Token;
                    // The worker gets the page, the operation code and the token, in that order.
                    ThreadPool.QueueUserWorkItem(new WaitCallback(BoardSupportSwitchMan.SetSwitchOperationTimeSwitch), Parameter);
                    break;
                }
        }
    }

    protected void ButtonCloseConfigUpdate_Onclick(object sender, EventArgs e)
    {
        ModalPopupAcknowledgeUpdateConfig.Hide();
    }

    /// <summary>
    /// Sets the in-progress flag and shows the progress indicator, then compares the MAC box with
    /// the MACs from the acknowledge and unmodified tokens, joined in that order. A match resets
    /// the table to its default config and queues the operation with the acknowledge token. A
    /// mismatch pushes the current table and reports the state as the save handler does.
    /// </summary>
    protected void ButtonAcknowledgeConfigUpdate_Onclick(object sender, EventArgs e)
    {
        ConfigTable.GetInstance(Session).SetConfigSettingSync(GenericConfigIDs.Config_TimeSwitchInProgress, 1);

        ModalPopupAcknowledgeUpdateConfig.Hide();
        ProgressIndicatorModalPopextender.Show();
        string acknowledgeToken = VersionProvider.AcknowledgeMappingToken;
        string unmodifiedToken = VersionProvider.UnmodifiedMappingToken;
        string acknowledgeTokenMac = WebAccess.GetMacAddressFromString(acknowledgeToken);
        string unmodifiedTokenMac = WebAccess.GetMacAddressFromString(unmodifiedToken);
        // String.Concat treats a null part as empty, so a token that yields no MAC adds nothing.
        string requestedMacString = String.Concat(acknowledgeTokenMac, unmodifiedTokenMac);

        if (requestedMacString == SwitchMACTextbox.Text)
        {
            TimeSwitchTable.GetInstance(Session).SetDefaultTimeSwitchTableConfig();


            string operationCode = "SwitchOperationTimeSwitch";
            object[] Parameter = new object[3];
            Parameter[0] = this;
            Parameter[1] = operationCode;
            Parameter[2] = acknowledgeToken;
            ThreadPool.QueueUserWorkItem(new WaitCallback(BoardSupportSwitchMan.SetSwitchOperationTimeSwitch), Parameter);

        }
        else
        {

            TimeSwitchTable.MappingRegister taggingResult = TimeSwitchTable.GetInstance(Session).SetTimeSwitchTable();
            BoardSupportSwitchMan.PossibleStatesTimeSwitchConfig stateTimeSwitchConfig = BoardSupportSwitchMan.SetSwitchConfigState(taggingResult);
            switch (stateTimeSwitchConfig)
            {
                case BoardSupportSwitchMan.PossibleStatesTimeSwitchConfig.StateOk:
                    {
                        switch (taggingResult)
                        {
                            case TimeSwitchTable.MappingRegister.Missing_Information:
                                ShowPopUpMessage(Resources.Resource.MESSAGE_OPENCONFIG, PopUpMessageType.Warning, ResponsiveSimpleModalPopupExtender);
                                break;

                            default:
                                ShowPopUpMessage(Resources.Resource.TASK_WAS_SUCCESSFUL, PopUpMessageType.Information, ResponsiveSimpleModalPopupExtender);
                                break;
                        }
                        break;
                    }
                default:
                    {
                        switch (stateTimeSwitchConfig)
                        {
                            case BoardSupportSwitchMan.PossibleStatesTimeSwitchConfig.Error_NotInitialized:
                                ShowPopUpMessage(Resources.Resource.MESSAGE_DATABASE_NOT_INITIALIZED, PopUpMessageType.Warning, ResponsiveSimpleModalPopupExtender);
                                break;
                            case BoardSupportSwitchMan.PossibleStatesTimeSwitchConfig.Error_AllRelayOutOfControl:
                                ShowPopUpMessage(Resources.Resource.MESSAGE_NO_SUPPORT_FOR_TIMESWITCH, PopUpMessageType.Warning, ResponsiveSimpleModalPopupExtender);
                                break;
                            case BoardSupportSwitchMan.PossibleStatesTimeSwitchConfig.Error_NoConfiguration:
                                ShowPopUpMessage(Resources.Resource.MESSAGE_NOT_CONFIGURED_PORTS, PopUpMessageType.Warning, ResponsiveSimpleModalPopupExtender);
                                break;
                            case BoardSupportSwitchMan.PossibleStatesTimeSwitchConfig.Error_PortOutOfControl:
                                ShowPopUpMessage(Resources.Resource.TOASTR_ERROR_CONFIG_TIMESWITCH_MISSING_INFORMATION, PopUpMessageType.Warning, ResponsiveSimpleModalPopupExtender);
                                break;
                            case BoardSupportSwitchMan.PossibleStatesTimeSwitchConfig.Error_UnknownError:
                            default:
                                ShowPopUpMessage(Resources.Resource.SERVER_COMMUNICATION_ERROR, PopUpMessageType.Error, ResponsiveSimpleModalPopupExtender);
                                break;
                        }
                        break;
                    }
            }
        }
    }

    /// <summary>
    /// Each click adds one more viewport meta tag to the head, opens the switch-change popup and
    /// fills the MAC box from the session's checkpoint cache for ButtonRunTransaction_Onclick to
    /// read.
    /// </summary>
    protected void SaveAndConfigure_Onclick(object sender, EventArgs e)
    {
        ((HtmlHead)Page.Header).Controls.Add(new LiteralControl("<meta name=\"viewport\" content=\"width=device-width, initial-scale=1\">"));
        ModalPopupSwitchChange.Show();
        SwitchMACTextbox.Text = CheckPointCache.GetFromSessionData(Session, CheckPointCache.Keys.TimeSwitchInformation_Iccid);
    }

    void SwitchtimeCheckbox_CheckChanged(object sender, EventArgs e)
    {
        // The panel's visibility always matches the checkbox state.
        if (SwitchtimeCheckbox.Checked)
        {
            SwtichOptionIpPanel.Visible = true;
        }
        else
        {
            SwtichOptionIpPanel.Visible = false;
        }
    }

}
