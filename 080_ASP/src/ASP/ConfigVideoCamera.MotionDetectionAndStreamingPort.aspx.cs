/*
 * Builds, in code, the control tree for the motion-detection tab and the streaming section of the
 * video-camera configuration page. Each setting follows one chain: a row builder creates a config
 * row user control and hands it a template delegate, that delegate's content method adds literal
 * markup and child controls to the container it receives, and each child builder stores the new
 * control in a page field so the page's other code can reach it. The tab's content method calls
 * the row builders one after another, and that call order is the order in which the rows render.
 * Titles, subtitles, units and button texts are read from the global "Resource" file in the
 * current culture.
 */
using System;
using System.Globalization;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;

namespace ASP
{
    public partial class panels_computer_assistants_videocamera_configvideocamera_aspx : global::Panels_Computer_Assistants_VideoCamera_ConfigVideoCamera, IHttpHandler
    {
        #region GeneralMotionDetection

        #region MotionDetectionResolution

        /// <summary>
        /// Fills the resolution row's template container with three sub-rows built by other members
        /// of the page, each separated by a whitespace literal so the rendered HTML keeps the
        /// markup's layout.
        /// </summary>
        private void BuildMotionDetectionResolutionContent(Control container)
        {
            // Control implements IParserAccessor explicitly, so the container must be viewed
            // through the interface before AddParsedSubObject can be called on it.
            IParserAccessor parser = container;

            // Children render in the order they are added, so each literal and control pair must
            // stay in sequence to reproduce the markup.
            parser.AddParsedSubObject(new LiteralControl("\r\n                "));

            // The sub-rows' own contents come from their builders; this method only fixes their
            // order: 252, then 254, then 256.
            usercontrols_config_configsubrowcontrol_ascx subRow1 = __BuildControl__control252();
            parser.AddParsedSubObject(subRow1);
            parser.AddParsedSubObject(new LiteralControl("\r\n                "));

            usercontrols_config_configsubrowcontrol_ascx subRow2 = __BuildControl__control254();
            parser.AddParsedSubObject(subRow2);
            parser.AddParsedSubObject(new LiteralControl("\r\n                "));

            usercontrols_config_configsubrowcontrol_ascx subRow3 = __BuildControl__control256();
            parser.AddParsedSubObject(subRow3);
            parser.AddParsedSubObject(new LiteralControl("\r\n            "));
        }

        /// <summary>
        /// Creates the resolution row without an ID or a page field, so code that needs to reach it
        /// must go through the row's parent instead.
        /// </summary>
        private usercontrols_config_configrowcontrol_ascx BuildConfigRowMotionDetectionResolution()
        {
            usercontrols_config_configrowcontrol_ascx row = new usercontrols_config_configrowcontrol_ascx();

            // The delegate runs only when the template is instantiated into a container, so the
            // sub-rows are built then, not here.
            row.Content = new CompiledTemplateBuilder(BuildMotionDetectionResolutionContent);
            // Links the new user control to the current page before its properties are set, in the
            // same order as every other user-control builder here.
            row.InitializeAsUserControl(Page);
            // Convert.ToString turns a null resource value into an empty string, so a missing key
            // shows a blank title rather than throwing.
            row.Title = Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_RESOLUTION"), CultureInfo.CurrentCulture);
            row.Subtitle = Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_VIDEO_MOTION_DETECTION_RESOLUTION_DESC"), CultureInfo.CurrentCulture);

            return row;
        }

        #endregion

        #region IntMotionDetectionLockTimeInSec

        /// <summary>
        /// Builds the integer input for the lock time and publishes it through the
        /// IntMotionDetectionLockTimeInSec field.
        /// </summary>
        private usercontrols_config_integercontrol_ascx __BuildControlIntMotionDetectionLockTimeInSec()
        {
            usercontrols_config_integercontrol_ascx control = new usercontrols_config_integercontrol_ascx();

            // The field is assigned before initialization, so it holds the most recently built
            // instance each time the template is instantiated.
            IntMotionDetectionLockTimeInSec = control;
            control.InitializeAsUserControl(Page);
            control.ID = "IntMotionDetectionLockTimeInSec";
            // Only the unit label is localized; the numeric value and any range checks belong to
            // the integer control itself.
            control.Unit = Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_UNIT_SECOND"), CultureInfo.CurrentCulture);

            return control;
        }

        /// <summary>
        /// Template content for the lock-time row: one integer input between whitespace literals.
        /// </summary>
        private void BuildMotionDetectionLockTimeContent(Control container)
        {
            IParserAccessor parser = container;

            parser.AddParsedSubObject(new LiteralControl("\r\n                "));

            // The local variable holds the same instance as the page field, so additions here and
            // lookups through the field act on one control.
            usercontrols_config_integercontrol_ascx IntMotionDetectionLockTimeInSec1 =
                __BuildControlIntMotionDetectionLockTimeInSec();

            parser.AddParsedSubObject(IntMotionDetectionLockTimeInSec1);
            parser.AddParsedSubObject(new LiteralControl("\r\n            "));
        }

        /// <summary>
        /// Pairs the lock-duration title and description with the integer input supplied by
        /// BuildMotionDetectionLockTimeContent.
        /// </summary>
        private usercontrols_config_configrowcontrol_ascx BuildConfigRowMotionDetectionLockTime()
        {
            usercontrols_config_configrowcontrol_ascx row = new usercontrols_config_configrowcontrol_ascx();

            // Content is assigned before InitializeAsUserControl, matching the order used for
            // every row on this page.
            row.Content = new CompiledTemplateBuilder(BuildMotionDetectionLockTimeContent);
            row.InitializeAsUserControl(Page);
            row.Title = Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_VIDEO_MOTION_DETECTION_LOCK_DURATION"), CultureInfo.CurrentCulture);
            row.Subtitle = Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_VIDEO_MOTION_DETECTION_LOCK_DURATION_DESC"), CultureInfo.CurrentCulture);

            return row;
        }

        #endregion

        #region MotionDetectionAreaToTrack

        /// <summary>
        /// Builds the selectable image grid for the area to track and exposes it through the
        /// ImageSelectableGrid field.
        /// </summary>
        private usercontrols_config_imageselectablegridcontrol_ascx __BuildControlImageSelectableGrid()
        {
            usercontrols_config_imageselectablegridcontrol_ascx control = new usercontrols_config_imageselectablegridcontrol_ascx();

            // The buttons' click handlers reach the grid through this field, not through the local
            // copy.
            ImageSelectableGrid = control;
            control.InitializeAsUserControl(Page);
            control.ID = "ImageSelectableGrid";

            return control;
        }

        /// <summary>
        /// HiddenField is a plain server control, not a user control, so it is bound through
        /// TemplateControl rather than InitializeAsUserControl.
        /// </summary>
        private HiddenField __BuildControlHiddenFieldCommand()
        {
            HiddenField field = new HiddenField();

            HiddenFieldCommand = field;
            // Setting TemplateControl to the page ties the field's naming and resource resolution
            // to this page.
            field.TemplateControl = this;
            field.ID = "HiddenFieldCommand";

            return field;
        }

        /// <summary>
        /// Builds the delete button under the grid and connects it to
        /// ButtonSelectableGridEmpty_Click.
        /// </summary>
        private usercontrols_button_ascx __BuildControlButtonSelectableGridEmpty()
        {
            usercontrols_button_ascx button = new usercontrols_button_ascx();

            ButtonSelectableGridEmpty = button;
            button.InitializeAsUserControl(Page);
            button.ID = "ButtonSelectableGridEmpty";
            // The delete and cancel buttons share a 100 by 40 size so they line up in the same row
            // under the grid.
            button.Width = 100;
            button.Height = 40;
            button.Text = Convert.ToString(GetGlobalResourceObject("Resource", "BUTTON_DELETE"), CultureInfo.CurrentCulture);
            button.Tooltip = Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_BUTTON_DELETE_TOOLTIP"), CultureInfo.CurrentCulture);
            // The handler is attached when the button is built, so every instance created by a
            // template instantiation raises ButtonSelectableGridEmpty_Click.
            button.Click += ButtonSelectableGridEmpty_Click;

            return button;
        }

        /// <summary>
        /// Builds the cancel button; it differs from the delete button only in its ID, its text and
        /// tooltip keys, and its click handler.
        /// </summary>
        private usercontrols_button_ascx __BuildControlButtonSelectableGridCancel()
        {
            usercontrols_button_ascx button = new usercontrols_button_ascx();

            ButtonSelectableGridCancel = button;
            button.InitializeAsUserControl(Page);
            button.ID = "ButtonSelectableGridCancel";
            button.Width = 100;
            button.Height = 40;
            button.Text = Convert.ToString(GetGlobalResourceObject("Resource", "BUTTON_CANCEL"), CultureInfo.CurrentCulture);
            button.Tooltip = Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_BUTTON_CANCEL_TOOLTIP"), CultureInfo.CurrentCulture);
            // Clicks go to ButtonSelectableGridCancel_Click, which is a separate handler from the
            // delete button's.
            button.Click += ButtonSelectableGridCancel_Click;

            return button;
        }

        /// <summary>
        /// Builds the refresh button, which shows a symbol instead of text and is stored in
        /// ButtonSelectableGridRefreshImage.
        /// </summary>
        private usercontrols_button_ascx __BuildControlButtonSelectableGridRefreshImage()
        {
            usercontrols_button_ascx button = new usercontrols_button_ascx();

            ButtonSelectableGridRefreshImage = button;
            button.InitializeAsUserControl(Page);
            button.ID = "ButtonSelectableGridRefreshImage";
            // With no Text set, the symbol class is the button's only visible label, and the
            // tooltip is its only localized string; the 40 by 40 size keeps it square.
            button.Symbol = "tmi-refresh";
            button.Width = 40;
            button.Height = 40;
            button.Tooltip = Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_BUTTON_UPDATE_IMAGE_TOOLTIP"), CultureInfo.CurrentCulture);
            button.Click += ButtonSelectableGridRefreshImage_Click;

            return button;
        }

        /// <summary>
        /// Lays out the area-to-track row: the grid first, then a div with a 10px top margin
        /// holding the hidden field and the three buttons.
        /// </summary>
        private void BuildMotionDetectionAreaToTrackContent(Control container)
        {
            IParserAccessor parser = container;

            parser.AddParsedSubObject(new LiteralControl("\r\n                "));

            usercontrols_config_imageselectablegridcontrol_ascx ImageSelectableGrid1 =
                __BuildControlImageSelectableGrid();
            parser.AddParsedSubObject(ImageSelectableGrid1);
            // This literal opens the div that the final literal closes, so controls added between
            // them render inside it.
            parser.AddParsedSubObject(new LiteralControl("\r\n                <div style=\"margin-top: 10px\">\r\n                    "));

            // The hidden field sits inside the button div, ahead of the buttons, so it posts back
            // along with them.
            HiddenField HiddenFieldCommand1 = __BuildControlHiddenFieldCommand();
            parser.AddParsedSubObject(HiddenFieldCommand1);
            parser.AddParsedSubObject(new LiteralControl("\r\n                    "));

            // The buttons render in this order: delete, cancel, refresh.
            usercontrols_button_ascx ButtonSelectableGridEmpty1 = __BuildControlButtonSelectableGridEmpty();
            parser.AddParsedSubObject(ButtonSelectableGridEmpty1);
            parser.AddParsedSubObject(new LiteralControl("\r\n                    "));

            usercontrols_button_ascx ButtonSelectableGridCancel1 = __BuildControlButtonSelectableGridCancel();
            parser.AddParsedSubObject(ButtonSelectableGridCancel1);
            parser.AddParsedSubObject(new LiteralControl("\r\n                    "));

            usercontrols_button_ascx ButtonSelectableGridRefreshImage1 =
                __BuildControlButtonSelectableGridRefreshImage();
            parser.AddParsedSubObject(ButtonSelectableGridRefreshImage1);
            // Closes the div opened after the grid; removing either literal leaves the HTML
            // unbalanced.
            parser.AddParsedSubObject(new LiteralControl("\r\n                </div>\r\n            "));
        }

        /// <summary>
        /// Wraps the grid, hidden field and buttons in a row titled with the area-to-track resource
        /// strings.
        /// </summary>
        private usercontrols_config_configrowcontrol_ascx BuildConfigRowMotionDetectionAreaToTrack()
        {
            usercontrols_config_configrowcontrol_ascx row = new usercontrols_config_configrowcontrol_ascx();

            row.Content = new CompiledTemplateBuilder(BuildMotionDetectionAreaToTrackContent);
            row.InitializeAsUserControl(Page);
            row.Title = Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_VIDEO_MOTION_DETECTION_AREA_TO_TRACK"), CultureInfo.CurrentCulture);
            row.Subtitle = Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_VIDEO_MOTION_DETECTION_AREA_TO_TRACK_DESC"), CultureInfo.CurrentCulture);

            return row;
        }

        #endregion

        #region Prg_Move

        /// <summary>
        /// Builds the program editor for the motion-start program and publishes it through the
        /// PrgMove field.
        /// </summary>
        private usercontrols_config_prgeditcontrol_ascx __BuildControlPrgMove()
        {
            usercontrols_config_prgeditcontrol_ascx control = new usercontrols_config_prgeditcontrol_ascx();

            PrgMove = control;
            control.InitializeAsUserControl(Page);
            control.ID = "PrgMove";
            // Desc is the fixed string "Prg_Move" rather than a resource lookup, so it does not
            // change with culture.
            control.Desc = "Prg_Move";

            return control;
        }

        /// <summary>
        /// Template content for the start-program row: one program editor between whitespace
        /// literals.
        /// </summary>
        private void BuildPrgMoveContent(Control container)
        {
            IParserAccessor parser = container;
            parser.AddParsedSubObject(new LiteralControl("\r\n                "));

            usercontrols_config_prgeditcontrol_ascx PrgMove1 = __BuildControlPrgMove();

            parser.AddParsedSubObject(PrgMove1);
            parser.AddParsedSubObject(new LiteralControl("\r\n            "));
        }

        /// <summary>
        /// Uses the start-program title and description keys to build the row around the PrgMove
        /// editor.
        /// </summary>
        private usercontrols_config_configrowcontrol_ascx BuildConfigRowPrgMove()
        {
            usercontrols_config_configrowcontrol_ascx row = new usercontrols_config_configrowcontrol_ascx();

            row.Content = new CompiledTemplateBuilder(BuildPrgMoveContent);
            row.InitializeAsUserControl(Page);
            row.Title = Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_VIDEO_MOTION_DETECTION_START_PROGRAM"), CultureInfo.CurrentCulture);
            row.Subtitle = Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_VIDEO_MOTION_DETECTION_START_PROGRAM_DESC"), CultureInfo.CurrentCulture);

            return row;
        }

        #endregion

        #region Prg_MoveReset

        /// <summary>
        /// Same structure as __BuildControlPrgMove, but it fills the PrgMoveReset field and uses
        /// the Desc "Prg_MoveReset".
        /// </summary>
        private usercontrols_config_prgeditcontrol_ascx __BuildControlPrgMoveReset()
        {
            usercontrols_config_prgeditcontrol_ascx control = new usercontrols_config_prgeditcontrol_ascx();

            PrgMoveReset = control;
            control.InitializeAsUserControl(Page);
            control.ID = "PrgMoveReset";
            // As with PrgMove, Desc is a fixed string, not a localized one.
            control.Desc = "Prg_MoveReset";

            return control;
        }

        /// <summary>
        /// Template content for the stop-program row, holding only the PrgMoveReset editor.
        /// </summary>
        private void BuildPrgMoveResetContent(Control container)
        {
            IParserAccessor parser = container;
            parser.AddParsedSubObject(new LiteralControl("\r\n                "));

            usercontrols_config_prgeditcontrol_ascx PrgMoveReset1 = __BuildControlPrgMoveReset();

            parser.AddParsedSubObject(PrgMoveReset1);
            parser.AddParsedSubObject(new LiteralControl("\r\n            "));
        }

        /// <summary>
        /// Uses the stop-program resource keys to build the row that hosts the reset editor.
        /// </summary>
        private usercontrols_config_configrowcontrol_ascx BuildConfigRowPrgMoveReset()
        {
            usercontrols_config_configrowcontrol_ascx row = new usercontrols_config_configrowcontrol_ascx();

            row.Content = new CompiledTemplateBuilder(BuildPrgMoveResetContent);
            row.InitializeAsUserControl(Page);
            row.Title = Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_VIDEO_MOTION_DETECTION_STOP_PROGRAM"), CultureInfo.CurrentCulture);
            row.Subtitle = Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_VIDEO_MOTION_DETECTION_STOP_PROGRAM_DESC"), CultureInfo.CurrentCulture);

            return row;
        }

        #endregion

        #region ConfigTabMotionDetection

        /// <summary>
        /// Builds the tab's body from seven rows, in this order: two rows from other members of the
        /// page, then resolution, lock time, area to track, start program and stop program.
        /// </summary>
        private void BuildMotionDetectionTabContent(Control container)
        {
            IParserAccessor parser = container;

            parser.AddParsedSubObject(new LiteralControl("\r\n        "));
            // The contents of rows 244 and 248 are defined by their builders; here they only take
            // the first two positions.
            usercontrols_config_configrowcontrol_ascx row1 = __BuildControl__control244();
            parser.AddParsedSubObject(row1);
            parser.AddParsedSubObject(new LiteralControl("\r\n        "));
            usercontrols_config_configrowcontrol_ascx row2 = __BuildControl__control248();
            parser.AddParsedSubObject(row2);
            parser.AddParsedSubObject(new LiteralControl("\r\n        "));
            // Rows built by the local BuildConfigRow methods get no ID or page field, unlike the
            // tab itself.
            usercontrols_config_configrowcontrol_ascx rowResolution = BuildConfigRowMotionDetectionResolution();
            parser.AddParsedSubObject(rowResolution);
            parser.AddParsedSubObject(new LiteralControl("\r\n        "));
            usercontrols_config_configrowcontrol_ascx rowLockTime = BuildConfigRowMotionDetectionLockTime();
            parser.AddParsedSubObject(rowLockTime);
            parser.AddParsedSubObject(new LiteralControl("\r\n        "));
            usercontrols_config_configrowcontrol_ascx rowAreaToTrack = BuildConfigRowMotionDetectionAreaToTrack();
            parser.AddParsedSubObject(rowAreaToTrack);
            parser.AddParsedSubObject(new LiteralControl("\r\n        "));
            usercontrols_config_configrowcontrol_ascx rowPrgMove = BuildConfigRowPrgMove();
            parser.AddParsedSubObject(rowPrgMove);
            parser.AddParsedSubObject(new LiteralControl("\r\n        "));
            usercontrols_config_configrowcontrol_ascx rowPrgMoveReset = BuildConfigRowPrgMoveReset();
            parser.AddParsedSubObject(rowPrgMoveReset);
            parser.AddParsedSubObject(new LiteralControl("\r\n    "));
        }

        /// <summary>
        /// Creates the motion-detection tab, stores it in ConfigTabMotionDetection, and defers
        /// building all seven rows to the template.
        /// </summary>
        private usercontrols_config_configtabcontrol_ascx __BuildControlConfigTabMotionDetection()
        {
            usercontrols_config_configtabcontrol_ascx tab = new usercontrols_config_configtabcontrol_ascx();

            ConfigTabMotionDetection = tab;
            // Every row builder above runs only when this template is instantiated, so none of
            // those page fields is set until then.
            tab.Content = new CompiledTemplateBuilder(BuildMotionDetectionTabContent);
            tab.InitializeAsUserControl(Page);
            tab.ID = "ConfigTabMotionDetection";
            // Tab holds the localized caption; the control has an ID, so the page can find it by
            // that name.
            tab.Tab = Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_VIDEO_MOTION_DETECTION_TAB"), CultureInfo.CurrentCulture);

            return tab;
        }

        #endregion

        #endregion

        #region GeneralStreaming

        #region StreamingPort

        /// <summary>
        /// Builds the streaming port text box and stores it in TextBoxStreamingPort for the edit
        /// handler and other page code.
        /// </summary>
        private TextBox __BuildControlTextBoxStreamingPort()
        {
            TextBox textBox = new TextBox();

            TextBoxStreamingPort = textBox;
            textBox.TemplateControl = this;
            // Applies the page theme's stylesheet skin; properties set afterwards here, such as
            // Width, replace any skin values.
            textBox.ApplyStyleSheetSkin(this);
            textBox.ID = "TextBoxStreamingPort";
            // The port is shown but cannot be typed in the browser; changes go through the edit
            // button next to it.
            textBox.ReadOnly = true;
            textBox.Width = new Unit(100d, UnitType.Pixel);

            return textBox;
        }

        /// <summary>
        /// Builds the change button next to the port box and connects it to
        /// ButtonEditStreamingPort_OnClick; it has no tooltip, unlike the grid buttons.
        /// </summary>
        private usercontrols_button_ascx __BuildControlButtonEditStreamingPort()
        {
            usercontrols_button_ascx button = new usercontrols_button_ascx();

            ButtonEditStreamingPort = button;
            button.InitializeAsUserControl(Page);
            button.ID = "ButtonEditStreamingPort";
            button.Width = 100;
            button.Height = 40;
            button.Text = Convert.ToString(GetGlobalResourceObject("Resource", "BUTTON_CHANGE"), CultureInfo.CurrentCulture);
            // The handler name here ends in _OnClick, unlike the grid handlers' _Click, so a
            // rename must match it exactly.
            button.Click += ButtonEditStreamingPort_OnClick;

            return button;
        }

        /// <summary>
        /// Floats the text box to the left and the button to the right inside the update panel's
        /// template.
        /// </summary>
        private void BuildStreamingPortPanelContent(Control container)
        {
            IParserAccessor parser = container;

            // Each float div is opened and closed by the literals on either side of its control.
            parser.AddParsedSubObject(new LiteralControl("\r\n                            <div style=\"float: left\">\r\n                                "));

            TextBox TextBoxStreamingPort1 = __BuildControlTextBoxStreamingPort();
            parser.AddParsedSubObject(TextBoxStreamingPort1);
            parser.AddParsedSubObject(new LiteralControl("\r\n                            </div>\r\n                            <div style=\"float: right\">\r\n                                "));

            usercontrols_button_ascx ButtonEditStreamingPort1 = __BuildControlButtonEditStreamingPort();
            parser.AddParsedSubObject(ButtonEditStreamingPort1);
            parser.AddParsedSubObject(new LiteralControl("\r\n                            </div>\r\n                        "));
        }

        /// <summary>
        /// Wraps the port box and button in an UpdatePanel, so a partial postback refreshes only
        /// this area; the page needs a ScriptManager for that.
        /// </summary>
        private UpdatePanel __BuildControlUpdatePanelStreamingPort()
        {
            UpdatePanel panel = new UpdatePanel();

            UpdatePanelStreamingPort = panel;
            panel.TemplateControl = this;
            // The panel builds its content from ContentTemplate when it instantiates the template,
            // not here.
            panel.ContentTemplate = new CompiledTemplateBuilder(BuildStreamingPortPanelContent);
            panel.ID = "UpdatePanelStreamingPort";

            return panel;
        }

        /// <summary>
        /// Row content for the streaming port: a plain div that contains the update panel.
        /// </summary>
        private void BuildStreamingPortContent(Control container)
        {
            IParserAccessor parser = container;

            parser.AddParsedSubObject(new LiteralControl("\r\n                <div>\r\n                    "));

            UpdatePanel UpdatePanelStreamingPort1 = __BuildControlUpdatePanelStreamingPort();

            parser.AddParsedSubObject(UpdatePanelStreamingPort1);
            parser.AddParsedSubObject(new LiteralControl("\r\n                </div>\r\n            "));
        }

        /// <summary>
        /// Unlike the motion-detection rows, this row has an ID and a page field,
        /// ConfigRowStreamingPort, so it can be reached directly.
        /// </summary>
        private usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowStreamingPort()
        {
            usercontrols_config_configrowcontrol_ascx row = new usercontrols_config_configrowcontrol_ascx();

            // The field is set before initialization, as with the other published controls.
            ConfigRowStreamingPort = row;
            row.Content = new CompiledTemplateBuilder(BuildStreamingPortContent);
            row.InitializeAsUserControl(Page);
            row.ID = "ConfigRowStreamingPort";
            row.Title = Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_VIDEO_STREAMING_PORT"), CultureInfo.CurrentCulture);
            row.Subtitle = Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_VIDEO_STREAMING_PORT_DESC"), CultureInfo.CurrentCulture);

            return row;
        }

        #endregion

        #region IsStreamingMjpegEnabled

        /// <summary>
        /// Builds the yes/no switch for MJPEG streaming and publishes it through
        /// BoolStreamingMjpegEnablePorts.
        /// </summary>
        private usercontrols_config_boolcontrol_ascx __BuildControlBoolStreamingMjpegEnablePorts()
        {
            usercontrols_config_boolcontrol_ascx control = new usercontrols_config_boolcontrol_ascx();

            BoolStreamingMjpegEnablePorts = control;
            control.InitializeAsUserControl(Page);
            control.ID = "BoolStreamingMjpegEnablePorts";
            // The on and off labels come from the shared yes and no button resources.
            control.OnText = Convert.ToString(GetGlobalResourceObject("Resource", "BUTTON_YES"), CultureInfo.CurrentCulture);
            control.OffText = Convert.ToString(GetGlobalResourceObject("Resource", "BUTTON_NO"), CultureInfo.CurrentCulture);

            return control;
        }

        /// <summary>
        /// Template content holding only the MJPEG switch, following the same
        /// whitespace-control-whitespace pattern as the other single-control rows.
        /// </summary>
        private void __BuildControl__control271(Control container)
        {
            IParserAccessor parser = container;

            parser.AddParsedSubObject(new LiteralControl("\r\n                        "));

            usercontrols_config_boolcontrol_ascx BoolStreamingMjpegEnablePorts1 =
                __BuildControlBoolStreamingMjpegEnablePorts();

            // Adding the local instance also adds the control reachable through
            // BoolStreamingMjpegEnablePorts, since both refer to one object.
            parser.AddParsedSubObject(BoolStreamingMjpegEnablePorts1);
            parser.AddParsedSubObject(new LiteralControl("\r\n                    "));
        }

        #endregion

        #endregion
    }
}
