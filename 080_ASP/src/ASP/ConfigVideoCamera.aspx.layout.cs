/*
 * Builds this page's control tree in code: configuration rows for video recording and picture
 * settings, each with a localized title and subtitle and content supplied as a template delegate.
 * CreateConfigRow and CreateConfigSubRow wrap a delegate that adds one input control to its
 * container, and CreatePrgEdit and CreateSendRecDefaultTextBox give shared setup for repeated
 * editors. Each builder that makes an input stores it in the matching protected field of the base
 * page class. The code-behind then reads those fields in Page_PreRender and SendConfig, so every
 * field must be assigned by the time those run.
 */
using System;
using System.Globalization;
using System.Web.UI;
using System.Web.UI.WebControls;

namespace ASP
{
    public partial class panels_computer_assistants_videocamera_configvideocamera_aspx : global::Panels_Computer_Assistants_VideoCamera_ConfigVideoCamera, System.Web.IHttpHandler
    {
        /// <summary>
        /// Choices for the picture quality list, in display order. BuildPhotoPicQualityItems turns
        /// "75" into an item showing "75%" whose value is "75". SendConfig posts these values as
        /// PhotoPicQuality, and Page_PreRender selects by them, so text and value must stay in
        /// step.
        /// </summary>
        private static readonly string[] PhotoPicQualityValues =
        {
            "10", "20", "30", "40", "50", "60", "70", "75", "80", "85", "90", "95", "100"
        };

        /// <summary>
        /// Reads the key from the global "Resource" file and converts it with the current culture.
        /// Convert.ToString turns a null result (a missing key) into an empty string, so the title
        /// is blank and no exception is thrown.
        /// </summary>
        private string ResourceText(string key)
        {
            return Convert.ToString(GetGlobalResourceObject("Resource", key), CultureInfo.CurrentCulture);
        }

        /// <summary>
        /// The delegate becomes the row's Content template before InitializeAsUserControl(Page)
        /// runs. A null delegate leaves Content unset, which BuildPictureHeaderRow uses for a
        /// title-only row.
        /// </summary>
        private usercontrols_config_configrowcontrol_ascx CreateConfigRow(BuildTemplateMethod buildContent)
        {
            var row = new usercontrols_config_configrowcontrol_ascx();
            if (buildContent != null)
            {
                row.Content = new CompiledTemplateBuilder(buildContent);
            }
            row.InitializeAsUserControl(Page);
            return row;
        }

        /// <summary>
        /// Unlike CreateConfigRow, this has no null check, and every caller passes a delegate.
        /// </summary>
        private usercontrols_config_configsubrowcontrol_ascx CreateConfigSubRow(BuildTemplateMethod buildContent)
        {
            var subRow = new usercontrols_config_configsubrowcontrol_ascx();
            subRow.Content = new CompiledTemplateBuilder(buildContent);
            subRow.InitializeAsUserControl(Page);
            return subRow;
        }

        /// <summary>
        /// Initializes against the page first, then sets ID, Desc and HideTestButton. Both overlay
        /// editors get the test button hidden.
        /// </summary>
        private usercontrols_config_prgeditcontrol_ascx CreatePrgEdit(string id, string desc)
        {
            var prgEdit = new usercontrols_config_prgeditcontrol_ascx();
            prgEdit.InitializeAsUserControl(Page);
            prgEdit.ID = id;
            prgEdit.Desc = desc;
            prgEdit.HideTestButton = true;
            return prgEdit;
        }

        /// <summary>
        /// Shared by the video and photo send text boxes so both get the same multi-line box with
        /// full width and 50px height set as an inline style.
        /// </summary>
        private static TextBox CreateSendRecDefaultTextBox(string id)
        {
            var textBox = new TextBox();
            textBox.ID = id;
            textBox.TextMode = TextBoxMode.MultiLine;
            textBox.Attributes["style"] = "width: 100%; min-height: 50px; height: 50px";
            return textBox;
        }

        /// <summary>
        /// Assigns the row to ConfigRowLogRecVideo so that the code-behind reads and sets
        /// ConfigValue on this same instance.
        /// </summary>
        private usercontrols_config_configrowcontrol_ascx BuildConfigRowLogRecVideo()
        {
            var row = CreateConfigRow(BuildConfigRowLogRecVideoContent);
            ConfigRowLogRecVideo = row;
            row.ID = "ConfigRowLogRecVideo";
            row.Title = ResourceText("CONFIG_VIDEO_RECORDING_LOG");
            row.Subtitle = ResourceText("CONFIG_VIDEO_RECORDING_LOG_DESC");
            return row;
        }

        private usercontrols_config_prgeditcontrol_ascx BuildPrgVideoOverlay()
        {
            var prgEdit = CreatePrgEdit("PrgVideoOverlay", "Prg_Overlay_RecVideo");
            PrgVideoOverlay = prgEdit;
            return prgEdit;
        }

        private void BuildVideoOverlayRowContent(Control container)
        {
            container.Controls.Add(BuildPrgVideoOverlay());
        }

        /// <summary>
        /// The row gets no ID and no field, because only the inner PrgVideoOverlay editor is read
        /// later. Its subtitle key is the same one the photo overlay row uses.
        /// </summary>
        private usercontrols_config_configrowcontrol_ascx BuildVideoOverlayRow()
        {
            var row = CreateConfigRow(BuildVideoOverlayRowContent);
            row.Title = ResourceText("CONFIG_VIDEO_RECORDING_OVERLAY");
            row.Subtitle = ResourceText("CONFIG_VIDEO_STAND_PICTURE_OVERLAY_DESC");
            return row;
        }

        private TextBox BuildTextBoxVideoSendRecDefault()
        {
            var textBox = CreateSendRecDefaultTextBox("TextBoxVideoSendRecDefault");
            TextBoxVideoSendRecDefault = textBox;
            return textBox;
        }

        private void BuildVideoSendRecDefaultRowContent(Control container)
        {
            container.Controls.Add(BuildTextBoxVideoSendRecDefault());
        }

        private usercontrols_config_configrowcontrol_ascx BuildVideoSendRecDefaultRow()
        {
            var row = CreateConfigRow(BuildVideoSendRecDefaultRowContent);
            row.Title = ResourceText("CONFIG_VIDEO_RECORDING_SEND");
            row.Subtitle = ResourceText("CONFIG_VIDEO_RECORDING_SEND_DESC");
            return row;
        }

        /// <summary>
        /// A bold row with a title and no content that starts the picture settings.
        /// </summary>
        private usercontrols_config_configrowcontrol_ascx BuildPictureHeaderRow()
        {
            var row = CreateConfigRow(null);
            row.IsBold = true;
            row.Title = ResourceText("CONFIG_VIDEO_PICTURE");
            return row;
        }

        private static void BuildPhotoPicQualityItems(ListItemCollection items)
        {
            foreach (var value in PhotoPicQualityValues)
            {
                items.Add(new ListItem(value + "%", value));
            }
        }

        /// <summary>
        /// Rows = 1 with single selection shows the list as a one-line box 70px wide. Items come
        /// from PhotoPicQualityValues.
        /// </summary>
        private ListBox BuildListBoxPhotoPicQuality()
        {
            var listBox = new ListBox();
            ListBoxPhotoPicQuality = listBox;
            listBox.ID = "ListBoxPhotoPicQuality";
            listBox.Width = Unit.Pixel(70);
            listBox.Rows = 1;
            listBox.SelectionMode = ListSelectionMode.Single;
            BuildPhotoPicQualityItems(listBox.Items);
            return listBox;
        }

        private void BuildPhotoPicQualityRowContent(Control container)
        {
            container.Controls.Add(BuildListBoxPhotoPicQuality());
        }

        private usercontrols_config_configrowcontrol_ascx BuildConfigRowPhotoPicQuality()
        {
            var row = CreateConfigRow(BuildPhotoPicQualityRowContent);
            ConfigRowPhotoPicQuality = row;
            row.ID = "ConfigRowPhotoPicQuality";
            row.Title = ResourceText("CONFIG_VIDEO_PICTURE_QUALITY");
            row.Subtitle = ResourceText("CONFIG_VIDEO_PICTURE_QUALITY_DESC");
            return row;
        }

        /// <summary>
        /// No items are added here, unlike the quality list.
        /// </summary>
        private ListBox BuildListBoxLogRecPhoto()
        {
            var listBox = new ListBox();
            ListBoxLogRecPhoto = listBox;
            listBox.ID = "ListBoxLogRecPhoto";
            listBox.Width = Unit.Pixel(200);
            listBox.Rows = 1;
            listBox.SelectionMode = ListSelectionMode.Single;
            return listBox;
        }

        private void BuildLogRecPhotoEntriesSubRowContent(Control container)
        {
            container.Controls.Add(BuildListBoxLogRecPhoto());
        }

        /// <summary>
        /// First of the two sub-rows placed inside ConfigRowLogRecPhoto.
        /// </summary>
        private usercontrols_config_configsubrowcontrol_ascx BuildLogRecPhotoEntriesSubRow()
        {
            var subRow = CreateConfigSubRow(BuildLogRecPhotoEntriesSubRowContent);
            subRow.Title = ResourceText("CONFIG_VIDEO_RECORDING_LOG_ENTRIES");
            return subRow;
        }

        private TextBox BuildTextBoxLogRecPhotoColumm()
        {
            var textBox = new TextBox();
            TextBoxLogRecPhotoColumm = textBox;
            textBox.ID = "TextBoxLogRecPhotoColumm";
            textBox.Width = Unit.Pixel(200);
            return textBox;
        }

        private void BuildLogRecPhotoColumnSubRowContent(Control container)
        {
            container.Controls.Add(BuildTextBoxLogRecPhotoColumm());
        }

        /// <summary>
        /// Marked IsLastSubRow because BuildLogRecPhotoRowContent adds it after the entries
        /// sub-row.
        /// </summary>
        private usercontrols_config_configsubrowcontrol_ascx BuildLogRecPhotoColumnSubRow()
        {
            var subRow = CreateConfigSubRow(BuildLogRecPhotoColumnSubRowContent);
            subRow.IsLastSubRow = true;
            subRow.Title = ResourceText("CONFIG_VIDEO_RECORDING_LOG_COLUMN");
            return subRow;
        }

        /// <summary>
        /// Add order sets the display order: entries first, then the column sub-row flagged as
        /// last.
        /// </summary>
        private void BuildLogRecPhotoRowContent(Control container)
        {
            container.Controls.Add(BuildLogRecPhotoEntriesSubRow());
            container.Controls.Add(BuildLogRecPhotoColumnSubRow());
        }

        private usercontrols_config_configrowcontrol_ascx BuildConfigRowLogRecPhoto()
        {
            var row = CreateConfigRow(BuildLogRecPhotoRowContent);
            ConfigRowLogRecPhoto = row;
            row.ID = "ConfigRowLogRecPhoto";
            row.Title = ResourceText("CONFIG_VIDEO_PICTURE_LOG");
            row.Subtitle = ResourceText("CONFIG_VIDEO_PICTURE_LOG_DESC");
            return row;
        }

        private usercontrols_config_prgeditcontrol_ascx BuildPrgPhotoOverlay()
        {
            var prgEdit = CreatePrgEdit("PrgPhotoOverlay", "Prg_Overlay_RecPhoto");
            PrgPhotoOverlay = prgEdit;
            return prgEdit;
        }

        private void BuildPhotoOverlayRowContent(Control container)
        {
            container.Controls.Add(BuildPrgPhotoOverlay());
        }

        /// <summary>
        /// Reuses the stand-picture overlay subtitle key also used by BuildVideoOverlayRow.
        /// </summary>
        private usercontrols_config_configrowcontrol_ascx BuildPhotoOverlayRow()
        {
            var row = CreateConfigRow(BuildPhotoOverlayRowContent);
            row.Title = ResourceText("CONFIG_VIDEO_PICTURE_OVERLAY");
            row.Subtitle = ResourceText("CONFIG_VIDEO_STAND_PICTURE_OVERLAY_DESC");
            return row;
        }

        private TextBox BuildTextBoxPhotoSendRecDefault()
        {
            var textBox = CreateSendRecDefaultTextBox("TextBoxPhotoSendRecDefault");
            TextBoxPhotoSendRecDefault = textBox;
            return textBox;
        }

        private void BuildPhotoSendRecDefaultRowContent(Control container)
        {
            container.Controls.Add(BuildTextBoxPhotoSendRecDefault());
        }

        /// <summary>
        /// Same title key as the video send row, with a photo-specific subtitle.
        /// </summary>
        private usercontrols_config_configrowcontrol_ascx BuildPhotoSendRecDefaultRow()
        {
            var row = CreateConfigRow(BuildPhotoSendRecDefaultRowContent);
            row.Title = ResourceText("CONFIG_VIDEO_RECORDING_SEND");
            row.Subtitle = ResourceText("CONFIG_VIDEO_PICTURE_SEND_DESC");
            return row;
        }
    }
}
