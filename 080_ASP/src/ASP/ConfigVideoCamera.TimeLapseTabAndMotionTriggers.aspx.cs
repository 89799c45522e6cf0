/*
 * Builds, in code, the control tree for a time-lapse configuration tab and for the rows of a
 * motion-detection section of the video camera configuration page. Each row, sub-row or tab
 * builder creates a user control through CreateControl, gives it a CompiledTemplateBuilder that
 * points at a matching content method, initializes it against the current Page, and sets its ID
 * and localized titles. Content methods nest controls by adding them to the container through
 * IParserAccessor, with whitespace literals between them, so the calling order sets the render
 * order. Controls that carry settings are also stored in page members so other page code can reach
 * them.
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
		#region helper methods

		/// <summary>
		/// Creates a control of type T. When HttpRuntime.WebObjectActivator is set, the instance
		/// comes from that service provider, so a registered dependency-injection container decides
		/// how the control is built. Otherwise a plain new T() is used.
		/// </summary>
		private static T CreateControl<T>() where T : new()
		{
			IServiceProvider activator = HttpRuntime.WebObjectActivator;
			if (activator != null)
				return (T)activator.GetService(typeof(T));
			return new T();
		}

		/// <summary>
		/// Looks up a key in the global "Resource" resource class and converts it to a string with
		/// the current culture. A null lookup result becomes an empty string through
		/// Convert.ToString.
		/// </summary>
		private string GetResourceText(string key)
		{
			return Convert.ToString(GetGlobalResourceObject("Resource", key), CultureInfo.CurrentCulture);
		}

		#endregion

		#region time lapse tab

		/// <summary>
		/// Content template of the log-column sub-row. It places the TextBoxLogTimeLapsColumn text
		/// box between two whitespace literals.
		/// </summary>
		private void BuildLogTimeLapsColumnContent(Control container)
		{
			// Controls are added as parsed sub-objects, the same way markup children are added, so
			// they keep the given order inside the container.
			IParserAccessor parser = container;
			parser.AddParsedSubObject(new LiteralControl("\r\n                        "));
			TextBox textBox = __BuildControlTextBoxLogTimeLapsColumn();
			parser.AddParsedSubObject(textBox);
			parser.AddParsedSubObject(new LiteralControl("\r\n                    "));
		}

		/// <summary>
		/// Builds the sub-row that holds the log-column text box. It is flagged as the last sub-row
		/// of its parent row.
		/// </summary>
		private usercontrols_config_configsubrowcontrol_ascx BuildLogTimeLapsColumnSubRow()
		{
			usercontrols_config_configsubrowcontrol_ascx subRow = CreateControl<usercontrols_config_configsubrowcontrol_ascx>();
			// The template is assigned before InitializeAsUserControl, and Title is set after it;
			// every builder in this file keeps that same order.
			subRow.Content = new CompiledTemplateBuilder(BuildLogTimeLapsColumnContent);
			subRow.InitializeAsUserControl(Page);
			subRow.IsLastSubRow = true;
			subRow.Title = GetResourceText("CONFIG_VIDEO_RECORDING_LOG_COLUMN");
			return subRow;
		}

		/// <summary>
		/// Content of the time-lapse log row. It adds two sub-rows in order: the one from
		/// __BuildControl__control235 first, then the log-column sub-row, which is marked as last.
		/// </summary>
		private void BuildLogTimeLapsContent(Control container)
		{
			IParserAccessor parser = container;
			parser.AddParsedSubObject(new LiteralControl("\r\n                "));
			usercontrols_config_configsubrowcontrol_ascx firstSubRow = __BuildControl__control235();
			parser.AddParsedSubObject(firstSubRow);
			parser.AddParsedSubObject(new LiteralControl("\r\n                "));
			usercontrols_config_configsubrowcontrol_ascx columnSubRow = BuildLogTimeLapsColumnSubRow();
			parser.AddParsedSubObject(columnSubRow);
			parser.AddParsedSubObject(new LiteralControl("\r\n            "));
		}

		/// <summary>
		/// Builds the time-lapse log row, stores it in ConfigRowLogTimeLaps and gives it a fixed
		/// ID, so it can be found by that ID and reached through the member.
		/// </summary>
		private usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowLogTimeLaps()
		{
			usercontrols_config_configrowcontrol_ascx row = CreateControl<usercontrols_config_configrowcontrol_ascx>();
			ConfigRowLogTimeLaps = row;
			row.Content = new CompiledTemplateBuilder(BuildLogTimeLapsContent);
			row.InitializeAsUserControl(Page);
			row.ID = "ConfigRowLogTimeLaps";
			row.Title = GetResourceText("CONFIG_VIDEO_RECORDING_TIMELAPSE_LOG");
			row.Subtitle = GetResourceText("CONFIG_VIDEO_RECORDING_TIMELAPSE_LOG_DESC");
			return row;
		}

		/// <summary>
		/// Builds the program-edit control for the time-lapse overlay and stores it in
		/// PrgTimeLapsOverlay. The test button is hidden for this instance.
		/// </summary>
		private usercontrols_config_prgeditcontrol_ascx __BuildControlPrgTimeLapsOverlay()
		{
			usercontrols_config_prgeditcontrol_ascx prgEdit = CreateControl<usercontrols_config_prgeditcontrol_ascx>();
			PrgTimeLapsOverlay = prgEdit;
			prgEdit.InitializeAsUserControl(Page);
			prgEdit.ID = "PrgTimeLapsOverlay";
			// Desc is a fixed literal, not a resource lookup, so it is not localized.
			prgEdit.Desc = "Prg_Overlay_TimeLapse";
			prgEdit.HideTestButton = true;
			return prgEdit;
		}

		/// <summary>
		/// Content template of the overlay row. It wraps the program-edit control in whitespace
		/// literals.
		/// </summary>
		private void BuildTimeLapsOverlayContent(Control container)
		{
			IParserAccessor parser = container;
			parser.AddParsedSubObject(new LiteralControl("\r\n                "));
			usercontrols_config_prgeditcontrol_ascx prgEdit = __BuildControlPrgTimeLapsOverlay();
			parser.AddParsedSubObject(prgEdit);
			parser.AddParsedSubObject(new LiteralControl("\r\n            "));
		}

		/// <summary>
		/// Builds the overlay row. Unlike the log row, it is not stored in a member and gets no ID.
		/// </summary>
		private usercontrols_config_configrowcontrol_ascx BuildTimeLapsOverlayRow()
		{
			usercontrols_config_configrowcontrol_ascx row = CreateControl<usercontrols_config_configrowcontrol_ascx>();
			row.Content = new CompiledTemplateBuilder(BuildTimeLapsOverlayContent);
			row.InitializeAsUserControl(Page);
			row.Title = GetResourceText("CONFIG_VIDEO_RECORDING_TIMELAPSE_OVERLAY");
			row.Subtitle = GetResourceText("CONFIG_VIDEO_STAND_PICTURE_OVERLAY_DESC");
			return row;
		}

		/// <summary>
		/// Builds the multi-line text box for the time-lapse send recipients default and stores it
		/// in TextBoxTimeLapseSendRecDefault.
		/// </summary>
		private TextBox __BuildControlTextBoxTimeLapseSendRecDefault()
		{
			TextBox textBox = CreateControl<TextBox>();
			TextBoxTimeLapseSendRecDefault = textBox;
			// The text box is bound to this page as its template control before the skin is
			// applied, so the page theme's skin for TextBox can be resolved against it.
			textBox.TemplateControl = this;
			textBox.ApplyStyleSheetSkin(this);
			textBox.ID = "TextBoxTimeLapseSendRecDefault";
			// MultiLine makes the TextBox render as a textarea. The inline style is written as a
			// raw attribute, so it fixes the width to the full container and the height to 50
			// pixels.
			textBox.TextMode = TextBoxMode.MultiLine;
			((IAttributeAccessor)textBox).SetAttribute("style", "width: 100%; min-height: 50px; height: 50px");
			return textBox;
		}

		/// <summary>
		/// Content template of the send row. It places the recipients text box between whitespace
		/// literals.
		/// </summary>
		private void BuildTimeLapseSendRecContent(Control container)
		{
			IParserAccessor parser = container;
			parser.AddParsedSubObject(new LiteralControl("\r\n                "));
			TextBox textBox = __BuildControlTextBoxTimeLapseSendRecDefault();
			parser.AddParsedSubObject(textBox);
			parser.AddParsedSubObject(new LiteralControl("\r\n            "));
		}

		/// <summary>
		/// Builds the send row around the recipients text box, with localized title and subtitle.
		/// </summary>
		private usercontrols_config_configrowcontrol_ascx BuildTimeLapseSendRecRow()
		{
			usercontrols_config_configrowcontrol_ascx row = CreateControl<usercontrols_config_configrowcontrol_ascx>();
			row.Content = new CompiledTemplateBuilder(BuildTimeLapseSendRecContent);
			row.InitializeAsUserControl(Page);
			row.Title = GetResourceText("CONFIG_VIDEO_RECORDING_SEND");
			row.Subtitle = GetResourceText("CONFIG_VIDEO_RECORDING_TIMELAPSE_SEND_DESC");
			return row;
		}

		/// <summary>
		/// Content of the time-lapse tab. It adds six rows in this fixed order: permanently
		/// enabled, pictures per minute, new file after minutes, log, overlay and send. Reordering
		/// these calls reorders the rendered rows.
		/// </summary>
		private void BuildTimeLapseTabContent(Control container)
		{
			IParserAccessor parser = container;
			parser.AddParsedSubObject(new LiteralControl("\r\n        "));
			usercontrols_config_configrowcontrol_ascx permanentlyEnabledRow = __BuildControlConfigRowTimeLapsPermanentlyEnabled();
			parser.AddParsedSubObject(permanentlyEnabledRow);
			parser.AddParsedSubObject(new LiteralControl("\r\n        "));
			usercontrols_config_configrowcontrol_ascx picPerMinRow = __BuildControlConfigRowTimeLapsPicPerMin();
			parser.AddParsedSubObject(picPerMinRow);
			parser.AddParsedSubObject(new LiteralControl("\r\n        "));
			usercontrols_config_configrowcontrol_ascx newFileAfterMinRow = __BuildControlConfigRowTimeLapsNewFileAfterMin();
			parser.AddParsedSubObject(newFileAfterMinRow);
			parser.AddParsedSubObject(new LiteralControl("\r\n        "));
			usercontrols_config_configrowcontrol_ascx logRow = __BuildControlConfigRowLogTimeLaps();
			parser.AddParsedSubObject(logRow);
			parser.AddParsedSubObject(new LiteralControl("\r\n        "));
			usercontrols_config_configrowcontrol_ascx overlayRow = BuildTimeLapsOverlayRow();
			parser.AddParsedSubObject(overlayRow);
			parser.AddParsedSubObject(new LiteralControl("\r\n        "));
			usercontrols_config_configrowcontrol_ascx sendRecRow = BuildTimeLapseSendRecRow();
			parser.AddParsedSubObject(sendRecRow);
			parser.AddParsedSubObject(new LiteralControl("\r\n    "));
		}

		/// <summary>
		/// Builds the time-lapse tab control, stores it in ConfigTabTimeLapse, sets its ID and uses
		/// a localized string as the tab caption. All rows of the tab are created lazily through
		/// the content template.
		/// </summary>
		private usercontrols_config_configtabcontrol_ascx __BuildControlConfigTabTimeLapse()
		{
			usercontrols_config_configtabcontrol_ascx tab = CreateControl<usercontrols_config_configtabcontrol_ascx>();
			ConfigTabTimeLapse = tab;
			tab.Content = new CompiledTemplateBuilder(BuildTimeLapseTabContent);
			tab.InitializeAsUserControl(Page);
			tab.ID = "ConfigTabTimeLapse";
			tab.Tab = GetResourceText("CONFIG_VIDEO_RECORDING_TIMELAPSE");
			return tab;
		}

		#endregion

		#region motion detection tab

		/// <summary>
		/// Builds the boolean control that holds the motion-detection on/off state and stores it in
		/// BoolMotionDetectionEnabled.
		/// </summary>
		private usercontrols_config_boolcontrol_ascx __BuildControlBoolMotionDetectionEnabled()
		{
			usercontrols_config_boolcontrol_ascx boolControl = CreateControl<usercontrols_config_boolcontrol_ascx>();
			BoolMotionDetectionEnabled = boolControl;
			boolControl.InitializeAsUserControl(Page);
			boolControl.ID = "BoolMotionDetectionEnabled";
			return boolControl;
		}

		/// <summary>
		/// Content template that places the boolean control inside its sub-row.
		/// </summary>
		private void BuildMotionDetectionEnabledSubRowContent(Control container)
		{
			IParserAccessor parser = container;
			parser.AddParsedSubObject(new LiteralControl("\r\n                        "));
			usercontrols_config_boolcontrol_ascx boolControl = __BuildControlBoolMotionDetectionEnabled();
			parser.AddParsedSubObject(boolControl);
			parser.AddParsedSubObject(new LiteralControl("\r\n                    "));
		}

		/// <summary>
		/// Builds the single sub-row of the activate row. Because it is the only sub-row, it is
		/// also marked as the last one.
		/// </summary>
		private usercontrols_config_configsubrowcontrol_ascx BuildMotionDetectionEnabledSubRow()
		{
			usercontrols_config_configsubrowcontrol_ascx subRow = CreateControl<usercontrols_config_configsubrowcontrol_ascx>();
			subRow.Content = new CompiledTemplateBuilder(BuildMotionDetectionEnabledSubRowContent);
			subRow.InitializeAsUserControl(Page);
			subRow.IsLastSubRow = true;
			subRow.Title = GetResourceText("CONFIG_VIDEO_MOTION_DETECTION_IS_ACTIVATED");
			return subRow;
		}

		/// <summary>
		/// Content of the activate row. It holds just the enabled sub-row.
		/// </summary>
		private void BuildMotionDetectionEnabledContent(Control container)
		{
			IParserAccessor parser = container;
			parser.AddParsedSubObject(new LiteralControl("\r\n                "));
			usercontrols_config_configsubrowcontrol_ascx subRow = BuildMotionDetectionEnabledSubRow();
			parser.AddParsedSubObject(subRow);
			parser.AddParsedSubObject(new LiteralControl("\r\n            "));
		}

		/// <summary>
		/// Builds the motion-detection activate row. It has no ID and is not stored in a member;
		/// only the boolean control inside it is.
		/// </summary>
		private usercontrols_config_configrowcontrol_ascx __BuildControl__control244()
		{
			usercontrols_config_configrowcontrol_ascx row = CreateControl<usercontrols_config_configrowcontrol_ascx>();
			row.Content = new CompiledTemplateBuilder(BuildMotionDetectionEnabledContent);
			row.InitializeAsUserControl(Page);
			row.Title = GetResourceText("CONFIG_COMMON_ACTIVATE");
			row.Subtitle = GetResourceText("CONFIG_VIDEO_MOTION_DETECTION_ACTIVATE_DESC");
			return row;
		}

		/// <summary>
		/// Builds the integer control for the detection interval and stores it in
		/// IntMotionDetectionIntervalInMs. MinValue is 100, so the interval's lower limit is set to
		/// 100 milliseconds; no upper limit is set here.
		/// </summary>
		private usercontrols_config_integercontrol_ascx __BuildControlIntMotionDetectionIntervalInMs()
		{
			usercontrols_config_integercontrol_ascx integerControl = CreateControl<usercontrols_config_integercontrol_ascx>();
			IntMotionDetectionIntervalInMs = integerControl;
			integerControl.InitializeAsUserControl(Page);
			integerControl.ID = "IntMotionDetectionIntervalInMs";
			integerControl.MinValue = 100;
			integerControl.Unit = GetResourceText("CONFIG_VIDEO_MOTION_DETECTION_MILISECOND");
			return integerControl;
		}

		/// <summary>
		/// Content template that places the interval control inside its row.
		/// </summary>
		private void BuildMotionDetectionIntervalContent(Control container)
		{
			IParserAccessor parser = container;
			parser.AddParsedSubObject(new LiteralControl("\r\n                "));
			usercontrols_config_integercontrol_ascx integerControl = __BuildControlIntMotionDetectionIntervalInMs();
			parser.AddParsedSubObject(integerControl);
			parser.AddParsedSubObject(new LiteralControl("\r\n            "));
		}

		/// <summary>
		/// Builds the interval row around the integer control.
		/// </summary>
		private usercontrols_config_configrowcontrol_ascx __BuildControl__control248()
		{
			usercontrols_config_configrowcontrol_ascx row = CreateControl<usercontrols_config_configrowcontrol_ascx>();
			row.Content = new CompiledTemplateBuilder(BuildMotionDetectionIntervalContent);
			row.InitializeAsUserControl(Page);
			row.Title = GetResourceText("CONFIG_SETTING_INTERVAL");
			row.Subtitle = GetResourceText("CONFIG_VIDEO_MOTION_DETECTION_INTERVAL_DESC");
			return row;
		}

		/// <summary>
		/// Builds the slider for the minimum trigger sensitivity and stores it in
		/// SliderMotionDetectionTriggerMin. With range 0 to 100 and step 1, it offers 101
		/// positions, shown with a " %" suffix.
		/// </summary>
		private usercontrols_slider_ascx __BuildControlSliderMotionDetectionTriggerMin()
		{
			usercontrols_slider_ascx slider = CreateControl<usercontrols_slider_ascx>();
			SliderMotionDetectionTriggerMin = slider;
			slider.InitializeAsUserControl(Page);
			slider.ID = "SliderMotionDetectionTriggerMin";
			slider.MinVal = 0f;
			slider.MaxVal = 100f;
			slider.StepVal = 1f;
			slider.Unit = " %";
			slider.Height = 30;
			slider.Width = 250;
			return slider;
		}

		/// <summary>
		/// Content template that places the minimum-sensitivity slider in its sub-row.
		/// </summary>
		private void BuildMotionDetectionTriggerMinContent(Control container)
		{
			IParserAccessor parser = container;
			parser.AddParsedSubObject(new LiteralControl("\r\n                        "));
			usercontrols_slider_ascx slider = __BuildControlSliderMotionDetectionTriggerMin();
			parser.AddParsedSubObject(slider);
			parser.AddParsedSubObject(new LiteralControl("\r\n                    "));
		}

		/// <summary>
		/// Builds the minimum-sensitivity sub-row. It is not marked as last, because the count and
		/// maximum sub-rows follow it in this group.
		/// </summary>
		private usercontrols_config_configsubrowcontrol_ascx __BuildControl__control252()
		{
			usercontrols_config_configsubrowcontrol_ascx subRow = CreateControl<usercontrols_config_configsubrowcontrol_ascx>();
			subRow.Content = new CompiledTemplateBuilder(BuildMotionDetectionTriggerMinContent);
			subRow.InitializeAsUserControl(Page);
			subRow.Title = GetResourceText("CONFIG_VIDEO_MOTION_DETECTION_MIN_SENSIBILTY");
			subRow.Subtitle = GetResourceText("CONFIG_VIDEO_MOTION_DETECTION_MIN_SENSIBILTY_DESC");
			return subRow;
		}

		/// <summary>
		/// Builds the slider for the number of triggers and stores it in
		/// SliderMotionDetectionTriggerCount. Its range is 1 to 10 with step 1, giving 10 values;
		/// the unit is empty, so the value shows as a bare count.
		/// </summary>
		private usercontrols_slider_ascx __BuildControlSliderMotionDetectionTriggerCount()
		{
			usercontrols_slider_ascx slider = CreateControl<usercontrols_slider_ascx>();
			SliderMotionDetectionTriggerCount = slider;
			slider.InitializeAsUserControl(Page);
			slider.ID = "SliderMotionDetectionTriggerCount";
			slider.MinVal = 1f;
			slider.MaxVal = 10f;
			slider.StepVal = 1f;
			slider.Height = 30;
			slider.Unit = "";
			slider.Width = 250;
			return slider;
		}

		/// <summary>
		/// Content template that places the trigger-count slider in its sub-row.
		/// </summary>
		private void BuildMotionDetectionTriggerCountContent(Control container)
		{
			IParserAccessor parser = container;
			parser.AddParsedSubObject(new LiteralControl("\r\n                        "));
			usercontrols_slider_ascx slider = __BuildControlSliderMotionDetectionTriggerCount();
			parser.AddParsedSubObject(slider);
			parser.AddParsedSubObject(new LiteralControl("\r\n                    "));
		}

		/// <summary>
		/// Builds the trigger-count sub-row. It is not flagged as last.
		/// </summary>
		private usercontrols_config_configsubrowcontrol_ascx __BuildControl__control254()
		{
			usercontrols_config_configsubrowcontrol_ascx subRow = CreateControl<usercontrols_config_configsubrowcontrol_ascx>();
			subRow.Content = new CompiledTemplateBuilder(BuildMotionDetectionTriggerCountContent);
			subRow.InitializeAsUserControl(Page);
			subRow.Title = GetResourceText("CONFIG_VIDEO_MOTION_DETECTION_AMMOUNT_TRIGGERS");
			subRow.Subtitle = GetResourceText("CONFIG_VIDEO_MOTION_DETECTION_AMMOUNT_TRIGGER_DESC");
			return subRow;
		}

		/// <summary>
		/// Builds the slider for the maximum trigger sensitivity and stores it in
		/// SliderMotionDetectionTriggerMax. Same 0 to 100 range as the minimum slider, but with
		/// step 5, so it offers 21 positions: 0, 5, 10, … 100.
		/// </summary>
		private usercontrols_slider_ascx __BuildControlSliderMotionDetectionTriggerMax()
		{
			usercontrols_slider_ascx slider = CreateControl<usercontrols_slider_ascx>();
			SliderMotionDetectionTriggerMax = slider;
			slider.InitializeAsUserControl(Page);
			slider.ID = "SliderMotionDetectionTriggerMax";
			slider.MinVal = 0f;
			slider.MaxVal = 100f;
			slider.StepVal = 5f;
			slider.Unit = " %";
			slider.Height = 30;
			slider.Width = 250;
			return slider;
		}

		/// <summary>
		/// Content template that places the maximum-sensitivity slider in its sub-row.
		/// </summary>
		private void BuildMotionDetectionTriggerMaxContent(Control container)
		{
			IParserAccessor parser = container;
			parser.AddParsedSubObject(new LiteralControl("\r\n                        "));
			usercontrols_slider_ascx slider = __BuildControlSliderMotionDetectionTriggerMax();
			parser.AddParsedSubObject(slider);
			parser.AddParsedSubObject(new LiteralControl("\r\n                    "));
		}

		/// <summary>
		/// Builds the maximum-sensitivity sub-row. It is the only sub-row of the three sensitivity
		/// sub-rows that sets IsLastSubRow.
		/// </summary>
		private usercontrols_config_configsubrowcontrol_ascx __BuildControl__control256()
		{
			usercontrols_config_configsubrowcontrol_ascx subRow = CreateControl<usercontrols_config_configsubrowcontrol_ascx>();
			subRow.Content = new CompiledTemplateBuilder(BuildMotionDetectionTriggerMaxContent);
			subRow.InitializeAsUserControl(Page);
			subRow.IsLastSubRow = true;
			subRow.Title = GetResourceText("CONFIG_VIDEO_MOTION_DETECTION_MAX_SESNSIBILITY");
			subRow.Subtitle = GetResourceText("CONFIG_VIDEO_MOTION_DETECTION_MAX_SESNSIBILITY_DESC");
			return subRow;
		}

		#endregion
	}
}
