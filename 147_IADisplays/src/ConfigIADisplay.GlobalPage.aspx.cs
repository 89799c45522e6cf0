/*
 * Builds the editor page for one display control's settings: OnLoad fills a series of tabs, adding
 * rows through GetControl and wiring their events on every request, including postbacks, as
 * dynamically created ASP.NET controls need. Most rows come from the control's 1-based parameter
 * list (CurrentControlData); a few known parameter IDs also pull in extra rows read by name.
 * Panels are built from sorted parameter keys on the first request, while input and output tab
 * content is loaded by their tab controls. Session flags such as NewPanelCreated are read once,
 * cleared, and highlight the matching refresh button. The button handlers save the current order,
 * insert a new row at index 1, or rebuild a list from stored keys.
 */
using System;
using System.Web.UI;
using System.Web.UI.WebControls;

/// <summary>
/// Editor for IA display
/// </summary>
public partial class Panels_Computer_Assistants_IADisplays_ConfigIADisplay : GlobalPage
{
    #region Init Methods

    /// <summary>
    /// Every tab is rebuilt here on each request, postbacks included, because dynamically added
    /// controls and their event handlers must exist again before ASP.NET can restore their posted
    /// values and raise their events.
    /// </summary>
    override protected void OnLoad(EventArgs e)
    {
        // Common Tab
        InitTabCommon();

        // Tab for display
        InitDisplayTab();

        // Tab for displayed panels
        InitPanels();

        // Tab for displayed inputs
        InitInputs();
        // InitInputs must run first so the tab's caption and TemplateControl are set; content is
        // loaded only on the first request and left as it stands on postbacks.
        if (!IsPostBack) ConfigTabInputs.ConfigLoadContent();

        // Tab for displayed outputs
        InitOutputs();
        if (!IsPostBack) ConfigTabOutputs.ConfigLoadContent();

        // Tab for screen saver
        InitScreenSaverTab();

        // Tab for visualisation
        InitVisuSettings();

        // Tab for prg
        ConfigTabPrg.InitPrg(CurrentControlData.PrgList);

        // Tab for interface
        ConfigTabInterface.InitInterface(CurrentControlData.ConControlId, CurrentControlData.PrgList);

        // Tab for function description
        InitFunctionDescription();

        // Info if no custom params exist
        ConfigRowCustomParameters.ShowInfoIfNoCustomParamsExist = true;
        // Both custom-parameter rows, the common one and the screen saver one, get the same
        // setting.
        ConfigRowCustomParametersScreenSaver.ShowInfoIfNoCustomParamsExist = true;
    }

    /// <summary>
    /// Initialize Tab for the connected display (ConDisplay)
    /// </summary>
    private void InitDisplayTab()
    {
        // Convert.ToString turns a missing resource into an empty caption instead of throwing,
        // unlike the ToString() calls used for row captions below.
        ConfigTabDisplay.Tab = Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_IADISPLAY_TAB"));

        // Parameters
        int index = 1;
        // Parameters are 1-based and run up to GetParamCount() inclusive, which is re-read on each
        // pass; with a count of 0 the tab gets no parameter rows.
        for (; index <= CurrentControlData.GetParamCount(); index++) 
        {
            ControlParameter currentPar = CurrentControlData.GetParamAt(index);

            // Only string-typed parameters get a row on this tab; every other type is passed over.
            if (currentPar.Type == ControlParameter.TYP_STRING) 
            {
                // Control: ConfigRowStringControl

                UserControl baseControl = GetControl("ConfigRowStringControl", currentPar.ID);

                // GetControl must hand back a ConfigRowStringControl for this type name, otherwise
                // the `as` cast gives null and the next line throws.
                ConfigRowStringControl thisControl = baseControl as ConfigRowStringControl;
                thisControl.ParameterId = currentPar.ID;
                thisControl.Caption = CurrentControlData.GetLocalizedParametersElement(currentPar.ID, "caption");
                thisControl.DefaultValue = currentPar.Value;
                thisControl.IsMandatory = MANDATORY;

                // It is called after ParameterId, Caption and DefaultValue are set, so the row is
                // built from those values.
                thisControl.InitConfigRowStringControl();      // leave this, otherwise on postback the links doesn't get the right indes
                thisControl.OnCheckInput += new EventHandler(InputChecked);

                // Rows appear in parameter order, and the extra rows added below for card_type_ki
                // and id_ki follow directly after their parameter's row.
                ConfigTabDisplay.AddEntry(baseControl);

                // Reaching card_type_ki adds five more rows read by parameter name rather than by
                // index: two card counts, the call script/post pair, the forced screen saver flag
                // and the output condition.
                if (thisControl.ParameterId == "card_type_ki") 
                {
                    // Control: ConfigRowStringControl
                    ConfigRowStringControl ctrl = null;

                    ctrl = GetControl("ConfigRowStringControl", "n_ai_alarm_cards") as ConfigRowStringControl;
                    ctrl.Caption = GetGlobalResourceObject("Resource", "AI_CARDS").ToString();
                    // GetParamValue falls back to the given default when the parameter is not
                    // stored, so a new display shows 0 here.
                    ctrl.DefaultValue = CurrentControlData.GetParamValue("n_ai_alarm_cards", "0");
                    ctrl.IsMandatory = MANDATORY;
                    ConfigTabDisplay.AddEntry(ctrl);
                    ctrl.InitConfigRowStringControl();      // leave this, otherwise on postback the links doesn't get the right indes
                    ctrl.OnCheckInput += new EventHandler(InputChecked);

                    ctrl = GetControl("ConfigRowStringControl", "n_ai_block_alarm_cards") as ConfigRowStringControl;
                    ctrl.Caption = GetGlobalResourceObject("Resource", "AI_BLOCK_CARDS").ToString();
                    ctrl.DefaultValue = CurrentControlData.GetParamValue("n_ai_block_alarm_cards", "0");
                    ctrl.IsMandatory = MANDATORY;
                    ConfigTabDisplay.AddEntry(ctrl);
                    ctrl.InitConfigRowStringControl();      // leave this, otherwise on postback the links doesn't get the right indes
                    ctrl.OnCheckInput += new EventHandler(InputChecked);

                    // One call row edits two stored parameters, call_script and call_push_post,
                    // each with its own default.
                    ConfigRowCallControl ctrlCall = GetControl("ConfigRowCallControl", "call") as ConfigRowCallControl;
                    ctrlCall.Caption = GetGlobalResourceObject("Resource", "CONFIG_CALL_SCRIPT").ToString();
                    ctrlCall.CaptionCall = GetGlobalResourceObject("Resource", "CONFIG_CALL_POST_PUSH").ToString();
                    ctrlCall.DefaultScriptValue = CurrentControlData.GetParamValue("call_script", "");
                    ctrlCall.DefaultPostValue = CurrentControlData.GetParamValue("call_push_post", "");
                    ctrlCall.IsMandatory = MANDATORY;
                    ConfigTabDisplay.AddEntry(ctrlCall);

                    ConfigRowBoolControl ctrlBool = GetControl("ConfigRowBoolControl", "force_screensaver") as ConfigRowBoolControl; 
                    ctrlBool.Caption = GetGlobalResourceObject("Resource", "CONFIG_DISPLAY_FORCE_SCREENSAVER").ToString();
                    // Convert.ToBoolean accepts "True" or "False" in any letter case and throws a
                    // FormatException on other text; with nothing stored the box starts checked.
                    ctrlBool.DefaultValue = Convert.ToBoolean(CurrentControlData.GetParamValue("force_screensaver","True"));
                    ConfigTabDisplay.AddEntry(ctrlBool);

                    ConfigRowConditionControl ctrlCondition = GetControl("ConfigRowConditionControl", "out_cond") as ConfigRowConditionControl;
                    ctrlCondition.Caption = GetGlobalResourceObject("Resource", "CONFIG_OUTPUT_CONDITION").ToString();
                    // The default condition string is handed to the control unchanged when
                    // out_cond is not stored.
                    ctrlCondition.DefaultValue = CurrentControlData.GetParamValue("out_cond", "10100");
                    ctrlCondition.IsMandatory = MANDATORY;
                    ConfigTabDisplay.AddEntry(ctrlCondition);
                }

                // Reaching id_ki adds the id_alarm and id_alive text rows and the side_panel_m
                // checkbox.
                if (thisControl.ParameterId == "id_ki") 
                {
                    // Control: ConfigRowStringControl
                    ConfigRowStringControl ctrlDefPanel = null;

                    ctrlDefPanel = GetControl("ConfigRowStringControl", "id_alarm") as ConfigRowStringControl;
                    ctrlDefPanel.Caption = GetGlobalResourceObject("Resource", "CONFIG_DISPLAY_ID_DEF_PANEL").ToString();
                    ctrlDefPanel.DefaultValue = CurrentControlData.GetParamValue("id_alarm", "0");
                    // This row alone in the block takes the inverted flag, so its mandatory
                    // setting is the opposite of the other rows.
                    ctrlDefPanel.IsMandatory = !MANDATORY;
                    ConfigTabDisplay.AddEntry(ctrlDefPanel);
                    ctrlDefPanel.InitConfigRowStringControl();      // leave this, otherwise on postback the links doesn't get the right indes

                    ctrlDefPanel = GetControl("ConfigRowStringControl", "id_alive") as ConfigRowStringControl;
                    ctrlDefPanel.Caption = GetGlobalResourceObject("Resource", "CONFIG_DISPLAY_ID_ALIVE").ToString();
                    ctrlDefPanel.DefaultValue = CurrentControlData.GetParamValue("id_alive", "");
                    ctrlDefPanel.IsMandatory = MANDATORY;
                    ConfigTabDisplay.AddEntry(ctrlDefPanel);
                    ctrlDefPanel.InitConfigRowStringControl();      // leave this, otherwise on postback the links doesn't get the right indes

                    ConfigRowBoolControl ctrlSidePanel = GetControl("ConfigRowBoolControl", "side_panel_m") as ConfigRowBoolControl;
                    ctrlSidePanel.Caption = GetGlobalResourceObject("Resource", "CONFIG_DISPLAY_SIDE_PANEL_M").ToString();
                    // Same parsing rule as force_screensaver: stored text must be a boolean word,
                    // and the box is checked when nothing is stored.
                    ctrlSidePanel.DefaultValue = Convert.ToBoolean(CurrentControlData.GetParamValue("side_panel_m", "True"));
                    ConfigTabDisplay.AddEntry(ctrlSidePanel);
                }
            }
        }
    }

    /// <summary>
    /// Initialize Tab for the panels
    /// </summary>
    private void InitPanels()
    {
        // Tab
        ConfigTabPanels.Tab = Convert.ToString(GetGlobalResourceObject("Resource", "PANELS"));

        // Files
        ConfigRowAddPanel.Title = Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_IADISPLAY_PANELS_NEW"));

        // The null test comes first so ToString() is never called on a missing entry; only the
        // exact lowercase string "true" sets off the highlight.
        if (Session["NewPanelCreated"] != null && Session["NewPanelCreated"].ToString() == "true")
        {
            // Clearing the flag means the highlight shows on just one request after it was set.
            Session["NewPanelCreated"] = null;
            ButtonRefreshPanels.CssClass = "LabelRed";
            ButtonCreateNewPanel.Color = "Blue";
        }

        // On the first request the panel parts are built from the stored keys; on postbacks this
        // method only checks the order of the panel rows.
        if (!IsPostBack)
        {
            // Sort keys with order
            string[] panels = CurrentControlData.GetSortedParameterKeys("panel");
            // Each key k becomes a part with ID "Panel" + k, so sibling IDs stay distinct as long
            // as the sorted keys are.
            foreach (string thisPanel in panels)
            {
                Panel panel = GetPart_PanelAlert(thisPanel);
                panel.ID = "Panel" + thisPanel;
                PlaceHolderPanels.Controls.Add(panel);
            }
        }
        else
        {
            CheckInputOrder(ConfigTabPanels, "panel");
        }

    }

    /// <summary>
    /// Initialize Tab for the inputs
    /// </summary>
    private void InitInputs()
    {
        // Tab
        ConfigTabInputs.Tab = Convert.ToString(GetGlobalResourceObject("Resource", "INPUTS"));
        // Setting TemplateControl to this page makes the tab's content resolve templates and event
        // handlers against the page.
        ConfigTabInputs.Content.TemplateControl = this;

        // New Input
        ConfigRowAddInput.Title = GetGlobalResourceObject("Resource", "CONFIG_IADISPLAY_INPUTS_NEW").ToString();

        // Same one-shot Session flag as panels: exact "true", cleared at once, refresh button red
        // and create button blue.
        if (Session["NewInputCreated"] != null && Session["NewInputCreated"].ToString() == "true")
        {
            Session["NewInputCreated"] = null;
            ButtonRefreshInputs.CssClass = "LabelRed";
            ButtonCreateNewInput.Color = "Blue";
        }
    }

    /// <summary>
    /// Initialize Tab for the outputs
    /// </summary>
    private void InitOutputs()
    {
        // Tab
        ConfigTabOutputs.Tab = Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_IADISPLAY_OUTPUTS_TAB"));
        // As with inputs, this is set before ConfigLoadContent runs in OnLoad.
        ConfigTabOutputs.Content.TemplateControl = this;

        // New Output
        ConfigRowAddOutput.Title = GetGlobalResourceObject("Resource", "CONFIG_IADISPLAY_OUTPUTS_NEW").ToString();

        // Same one-shot Session flag handling as panels and inputs, for outputs.
        if (Session["NewOutputCreated"] != null && Session["NewOutputCreated"].ToString() == "true")
        {
            Session["NewOutputCreated"] = null;
            ButtonRefreshOutputs.CssClass = "LabelRed";
            ButtonCreateNewOutput.Color = "Blue";
        }
    }

    /// <summary>
    /// Initiazlize of tab for screen saver
    /// </summary>
    private void InitScreenSaverTab()
    {
        // Tab for screen saver settings
        ConfigTabScreenSaver.Tab = Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_IADISPLAY_SCREENSAVER_TAB"));

        // Parameters
        int index = 1;
        // Same 1-based walk over the parameters as the display tab, but only two string parameter
        // IDs produce rows here.
        for (; index <= CurrentControlData.GetParamCount(); index++)
        {
            ControlParameter currentPar = CurrentControlData.GetParamAt(index);

            if (currentPar.Type == ControlParameter.TYP_STRING)
            {
                // For ss_on_id_inputs a titled row named screensaver_error is built holding a
                // button, and the parameter's text field is placed inside that row rather than
                // added to the tab by itself.
                if (currentPar.ID == "ss_on_id_inputs")
                {
                    ConfigRowStringControl leftControl = GetControl("ConfigRowStringControl", currentPar.ID) as ConfigRowStringControl;
                    leftControl.Caption = GetGlobalResourceObject("Resource", "CONFIG_IADISPLAY_SS_ON_ID_INPUTS").ToString();
                    leftControl.DefaultValue = CurrentControlData.GetParamValue(currentPar.ID);
                    leftControl.IsMandatory = MANDATORY;
                    leftControl.HasBigButton = false;
                    leftControl.OnCheckInput += new EventHandler(InputChecked);

                    // ConfigRowControl is a generic titled row whose content comes from its
                    // template; it holds the ButtonInputs child looked up below.
                    UserControl ssErrorControl = GetControl("ConfigRowControl", "screensaver_error");

                    ConfigRowControl thisControl = ssErrorControl as ConfigRowControl;
                    thisControl.Title = GetGlobalResourceObject("Resource", "SCREENSAVER_ERROR").ToString();
                    thisControl.TitleWidth = 300;
                    thisControl.Content.TemplateControl = this;
                    // Applies the 300 width set above together with the row's current class name.
                    thisControl.ConfigRowSetWidthAndClass(thisControl.TitleWidth, thisControl.ClassName);

                    ConfigTabScreenSaver.AddEntry(ssErrorControl);

                    // The template's ButtonInputs is renamed so this row and the id_turnoff_back
                    // row have distinct button IDs; CommandArgument tells
                    // ButtonConfigInputSetClick which parameter the click is for, and
                    // CausesValidation=false lets the click post back without running page
                    // validators.
                    Button buttonAlarmError = FindC<Button>(ssErrorControl, "ButtonInputs");
                    buttonAlarmError.CausesValidation = false;
                    buttonAlarmError.CommandArgument = "screensaver_error";
                    buttonAlarmError.ID = "ButtonInputsScreensaverError";
                    buttonAlarmError.Click += new EventHandler(ButtonConfigInputSetClick);

                    leftControl.DefaultValue = CurrentControlData.GetParamValue(currentPar.ID, "");
                    leftControl.IsMandatory = MANDATORY;
                    leftControl.OnCheckInput += new EventHandler(InputChecked);
                    // The control returned by InitConfigRowStringControl is appended to the error
                    // row after the row is already in the tab, so the text field renders inside
                    // that row after its template content.
                    ssErrorControl.Controls.Add(leftControl.InitConfigRowStringControl());
                }

                // id_turnoff_back gets a titled row with only the renamed input button and no text
                // field.
                if (currentPar.ID == "id_turnoff_back")
                {
                    UserControl thisRowControl = GetControl("ConfigRowControl", currentPar.ID);
                    ConfigRowControl thisControl = thisRowControl as ConfigRowControl;
                    thisControl.Title = GetGlobalResourceObject("Resource", "CONFIG_IADISPLAY_TURNOFF_BACK_INPUTS").ToString();
                    thisControl.TitleWidth = 300;
                    thisControl.Content.TemplateControl = this;
                    thisControl.ConfigRowSetWidthAndClass(thisControl.TitleWidth, thisControl.ClassName);

                    ConfigTabScreenSaver.AddEntry(thisRowControl);

                    Button buttonAlarmError = FindC<Button>(thisRowControl, "ButtonInputs");
                    buttonAlarmError.CausesValidation = false;
                    buttonAlarmError.CommandArgument = "id_turnoff_back";
                    buttonAlarmError.ID = "ButtonInputsBackOn";
                    buttonAlarmError.Click += new EventHandler(ButtonConfigInputSetClick);
                }
            }
        }

        // Custom screen saver parameters are set up after the loop, using the same MANDATORY flag
        // as the rows above.
        ConfigRowCustomParametersScreenSaver.InitConfigRowCustomParametersControl(CurrentControlData, MANDATORY);
    }

    /// <summary>
    /// Initialization of the visualisation tab
    /// </summary>
    private void InitVisuSettings()
    {
        // The visualisation tab takes the same control data plus this page's control type
        // constant.
        ConfigTabVisu.InitVisu(CurrentControlData, CONTROL_TYPE_IADISPLAY);
    }
    #endregion

    #region Button Events

    /// <summary>
    /// Button to create a new panel
    /// </summary>
    protected void ButtonCreateNewPanelClicked(Object sender, EventArgs e)
    {
        // Each button handler sets lastHash to the anchor of its own tab; this one uses the panels
        // tab.
        lastHash = "#open_Panels";
        // The order of the existing panel rows is saved under the "panel" prefix before the list
        // is changed.
        SaveOrganisationControlOrder(ConfigTabPanels, "panel");
        // Called without a key, unlike the refresh loop, so it builds a fresh part instead of one
        // for a stored panel.
        Control newPanel = GetPart_PanelAlert();

        // New entry later this line at index 1
        PlaceHolderPanels.Controls.AddAt(1, newPanel);

        // The refresh button stays visible until ButtonRefreshPanelsClicked rebuilds the list and
        // hides it again.
        ButtonRefreshPanels.Visible = true;
    }

    /// <summary>
    /// Button to refresh the panel list
    /// </summary>
    protected void ButtonRefreshPanelsClicked(Object sender, EventArgs e)
    {
        lastHash = "#open_Panels";
        // The list is cleared and rebuilt only from the stored, sorted keys, so rows added in this
        // session but not stored are dropped.
        PlaceHolderPanels.Controls.Clear();

        // Sort keys with order
        string[] panels = CurrentControlData.GetSortedParameterKeys("panel");
        foreach (string thisPanel in panels)
        {
            Panel panel = GetPart_PanelAlert(thisPanel);
            panel.ID = "Panel" + thisPanel;
            PlaceHolderPanels.Controls.Add(panel);
        }
        ButtonRefreshPanels.Visible = false;
    }

    /// <summary>
    /// Button to create a new input
    /// </summary>
    protected void ButtonCreateNewInputClicked(Object sender, EventArgs e)
    {
        lastHash = "#open_Inputs";

        // Saves the input order under the "in" prefix before the new input part is inserted.
        SaveOrganisationControlOrder(ConfigTabInputs, "in");
        Control newInput = GetPart_Input();

        // New entry later this line at index 1
        PlaceHolderInputs.Controls.AddAt(1, newInput);

        // Shown until ButtonRefreshInputsClicked rebuilds the list.
        ButtonRefreshInputs.Visible = true;
    }

    /// <summary>
    /// Button to refresh the input list
    /// </summary>
    protected void ButtonRefreshInputsClicked(Object sender, EventArgs e)
    {
        lastHash = "#open_Inputs";
        // Rebuilds from stored "in" keys only; each key k gets the ID "Input" + k.
        PlaceHolderInputs.Controls.Clear();

        // Sort keys with order
        string[] inputs = CurrentControlData.GetSortedParameterKeys("in");
        foreach (string thisInput in inputs)
        {
            Control ctrl = GetPart_Input(thisInput);
            ctrl.ID = "Input" + thisInput;
            PlaceHolderInputs.Controls.Add(ctrl);
        }
        ButtonRefreshInputs.Visible = false;
    }

    /// <summary>
    /// Button to create a new output
    /// </summary>
    protected void ButtonCreateNewOutputClicked(Object sender, EventArgs e)
    {
        lastHash = "#open_Outputs";

        // Outputs use the "out" prefix, and their row parts come from the outputs tab control
        // rather than from a page method.
        SaveOrganisationControlOrder(ConfigTabOutputs, "out");
        Control newOutput = ConfigTabOutputs.GetRowControlOut();

        // New entry later this line at index 1
        PlaceHolderOutputs.Controls.AddAt(1, newOutput);

        // Shown until ButtonRefreshOutputsClicked rebuilds the list and hides it again.
        ButtonRefreshOutputs.Visible = true;
    }

    /// <summary>
    /// Button: refresh the output list
    /// </summary>
    protected void ButtonRefreshOutputsClicked(Object sender, EventArgs e)
    {
        lastHash = "#open_Outputs";
        // Rebuilds from stored "out" keys only; each key k becomes a row with the ID "Output" + k.
        PlaceHolderOutputs.Controls.Clear();

        // Sort keys with order
        string[] outputs = CurrentControlData.GetSortedParameterKeys("out");
        foreach (string thisOutput in outputs)
        {
            Control ctrl = ConfigTabOutputs.GetRowControlOut(thisOutput);
            ctrl.ID = "Output" + thisOutput;
            PlaceHolderOutputs.Controls.Add(ctrl);
        }
        ButtonRefreshOutputs.Visible = false;
    }

    #endregion
}
