/*
 * Builds the controls for part of a video-camera settings form: list boxes for maximum frame rate,
 * bitrate, codec and recording log directory, and text boxes for clip length and a log column.
 * Each setting follows the same chain. A Create*Row method makes a config row user control and
 * gives it a CompiledTemplateBuilder. When that template is instantiated, it calls the matching
 * Build*Row method. That method adds an empty literal, the input control and another empty literal
 * to the container. The Create*ListBox and Create*TextBox methods store each new input in a page
 * field, so other page code reads values through those fields.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;

namespace ASP
{
    public partial class panels_computer_assistants_videocamera_configvideocamera_aspx : global::Panels_Computer_Assistants_VideoCamera_ConfigVideoCamera, IHttpHandler
    {
        /// <summary>
        /// Only Value is set, so ListItem.Text falls back to Value and the option shows as "22".
        /// The same holds for the other CreateFpsItem methods.
        /// </summary>
        private ListItem CreateFpsItem11()
        {
            return new ListItem { Value = "22" };
        }

        private ListItem CreateFpsItem12()
        {
            return new ListItem { Value = "23" };
        }

        private ListItem CreateFpsItem13()
        {
            return new ListItem { Value = "25" };
        }

        private ListItem CreateFpsItem14()
        {
            return new ListItem { Value = "26" };
        }

        private ListItem CreateFpsItem15()
        {
            return new ListItem { Value = "28" };
        }

        private ListItem CreateFpsItem16()
        {
            return new ListItem { Value = "32" };
        }

        private ListItem CreateFpsItem17()
        {
            return new ListItem { Value = "40" };
        }

        /// <summary>
        /// Items appear in the order added: the ten options from CreateSelectOption1 to
        /// CreateSelectOption10 come first, then the values 22, 23, 25, 26, 28, 32 and 40. None of
        /// these items is marked Selected here.
        /// </summary>
        private void AddFpsItems(ListItemCollection itemsVideoFps)
        {
            itemsVideoFps.Add(CreateSelectOption1());
            itemsVideoFps.Add(CreateSelectOption2());
            itemsVideoFps.Add(CreateSelectOption3());
            itemsVideoFps.Add(CreateSelectOption4());
            itemsVideoFps.Add(CreateSelectOption5());
            itemsVideoFps.Add(CreateSelectOption6());
            itemsVideoFps.Add(CreateSelectOption7());
            itemsVideoFps.Add(CreateSelectOption8());
            itemsVideoFps.Add(CreateSelectOption9());
            itemsVideoFps.Add(CreateSelectOption10());
            itemsVideoFps.Add(CreateFpsItem11());
            itemsVideoFps.Add(CreateFpsItem12());
            itemsVideoFps.Add(CreateFpsItem13());
            itemsVideoFps.Add(CreateFpsItem14());
            itemsVideoFps.Add(CreateFpsItem15());
            itemsVideoFps.Add(CreateFpsItem16());
            itemsVideoFps.Add(CreateFpsItem17());
        }

        /// <summary>
        /// The page field is assigned to this same instance before it is configured, so the field
        /// and the rendered control are one object. The skin is applied before ID and Width are
        /// set, so the 70-pixel width set here replaces any skin width. Rows = 1 with single
        /// selection renders a one-line select.
        /// </summary>
        private ListBox CreateFpsListBox()
        {
            ListBox listBox = new ListBox();
            this.ListBoxVideoFps = listBox;
            listBox.TemplateControl = this;
            listBox.ApplyStyleSheetSkin(this);
            listBox.ID = "ListBoxVideoFps";
            listBox.Width = Unit.Pixel(70);
            listBox.Rows = 1;
            listBox.SelectionMode = ListSelectionMode.Single;
            AddFpsItems(listBox.Items);
            return listBox;
        }

        /// <summary>
        /// Runs when the row's Content template is instantiated, not when the row is created. Each
        /// run builds a new list box and reassigns ListBoxVideoFps, so the field refers to the most
        /// recent instance.
        /// </summary>
        private void BuildFpsRow(Control container)
        {
            IParserAccessor parser = container;
            parser.AddParsedSubObject(new LiteralControl(""));
            parser.AddParsedSubObject(CreateFpsListBox());
            parser.AddParsedSubObject(new LiteralControl(""));
        }

        /// <summary>
        /// The template delegate is set before InitializeAsUserControl ties the row to this.Page,
        /// so the row already has its content template when initialisation runs. Only this row and
        /// the max-length row are stored in page fields and given explicit IDs.
        /// </summary>
        private usercontrols_config_configrowcontrol_ascx CreateFpsRow()
        {
            usercontrols_config_configrowcontrol_ascx configRowVideoFps = new usercontrols_config_configrowcontrol_ascx();
            this.ConfigRowVideoFps = configRowVideoFps;
            configRowVideoFps.Content = new CompiledTemplateBuilder(new BuildTemplateMethod(BuildFpsRow));
            configRowVideoFps.InitializeAsUserControl(this.Page);
            configRowVideoFps.ID = "ConfigRowVideoFps";
            configRowVideoFps.Title = "Maximum FPS (Frame per second)";
            configRowVideoFps.Subtitle = "";
            return configRowVideoFps;
        }

        /// <summary>
        /// Value holds the number and Text a short label, e.g. Value "2000" shows as "2k
        /// (Default)". The word Default is only label text; the item is not marked Selected.
        /// </summary>
        private ListItem CreateBitrateItem1()
        {
            return new ListItem { Value = "2000", Text = "2k (Default)" };
        }

        private ListItem CreateBitrateItem2()
        {
            return new ListItem { Value = "4000", Text = "4k" };
        }

        private ListItem CreateBitrateItem3()
        {
            return new ListItem { Value = "5000", Text = "5k" };
        }

        private ListItem CreateBitrateItem4()
        {
            return new ListItem { Value = "6000", Text = "6k" };
        }

        private ListItem CreateBitrateItem5()
        {
            return new ListItem { Value = "7000", Text = "7k" };
        }

        private ListItem CreateBitrateItem6()
        {
            return new ListItem { Value = "8000", Text = "8k" };
        }

        private ListItem CreateBitrateItem7()
        {
            return new ListItem { Value = "9000", Text = "9k" };
        }

        private ListItem CreateBitrateItem8()
        {
            return new ListItem { Value = "10000", Text = "10k" };
        }

        private ListItem CreateBitrateItem9()
        {
            return new ListItem { Value = "12000", Text = "12k" };
        }

        private ListItem CreateBitrateItem10()
        {
            return new ListItem { Value = "14000", Text = "14k" };
        }

        /// <summary>
        /// The ten bitrate options are added in ascending order, from 2000 to 14000.
        /// </summary>
        private void AddBitrateItems(ListItemCollection itemsVideoBitrate)
        {
            itemsVideoBitrate.Add(CreateBitrateItem1());
            itemsVideoBitrate.Add(CreateBitrateItem2());
            itemsVideoBitrate.Add(CreateBitrateItem3());
            itemsVideoBitrate.Add(CreateBitrateItem4());
            itemsVideoBitrate.Add(CreateBitrateItem5());
            itemsVideoBitrate.Add(CreateBitrateItem6());
            itemsVideoBitrate.Add(CreateBitrateItem7());
            itemsVideoBitrate.Add(CreateBitrateItem8());
            itemsVideoBitrate.Add(CreateBitrateItem9());
            itemsVideoBitrate.Add(CreateBitrateItem10());
        }

        /// <summary>
        /// Built the same way as the FPS list box, with a 120-pixel width for the wider labels.
        /// ListBoxVideoBitrate is reassigned on each template run.
        /// </summary>
        private ListBox CreateBitrateListBox()
        {
            ListBox listBox = new ListBox();
            this.ListBoxVideoBitrate = listBox;
            listBox.TemplateControl = this;
            listBox.ApplyStyleSheetSkin(this);
            listBox.ID = "ListBoxVideoBitrate";
            listBox.Width = Unit.Pixel(120);
            listBox.Rows = 1;
            listBox.SelectionMode = ListSelectionMode.Single;
            AddBitrateItems(listBox.Items);
            return listBox;
        }

        /// <summary>
        /// Same layout as the FPS row: empty literal, list box, empty literal.
        /// </summary>
        private void BuildBitrateRow(Control container)
        {
            IParserAccessor parser = container;
            parser.AddParsedSubObject(new LiteralControl(""));
            parser.AddParsedSubObject(CreateBitrateListBox());
            parser.AddParsedSubObject(new LiteralControl(""));
        }

        /// <summary>
        /// No ID or page field is set for this row. Any ID it ends up with is assigned by ASP.NET,
        /// and other code cannot reach the row through a field.
        /// </summary>
        private usercontrols_config_configrowcontrol_ascx CreateBitrateRow()
        {
            usercontrols_config_configrowcontrol_ascx configRowVideoBitrate = new usercontrols_config_configrowcontrol_ascx();
            configRowVideoBitrate.Content = new CompiledTemplateBuilder(new BuildTemplateMethod(BuildBitrateRow));
            configRowVideoBitrate.InitializeAsUserControl(this.Page);
            configRowVideoBitrate.Title = "Video Bitrate (BPS)";
            return configRowVideoBitrate;
        }

        /// <summary>
        /// The stored values are the short lowercase keys "h264" and "mjpeg", not the long
        /// descriptive text shown to users.
        /// </summary>
        private ListItem CreateCodecItem1()
        {
            return new ListItem { Value = "h264", Text = "H.264 -- CPU intensive but better quality (default)" };
        }

        private ListItem CreateCodecItem2()
        {
            return new ListItem { Value = "mjpeg", Text = "Mjpeg -- Faster, but lower quality" };
        }

        private void AddCodecItems(ListItemCollection itemsVideoCodec)
        {
            itemsVideoCodec.Add(CreateCodecItem1());
            itemsVideoCodec.Add(CreateCodecItem2());
        }

        /// <summary>
        /// Width is 300 pixels so the long codec descriptions fit. Items are added in order, with
        /// H.264 first.
        /// </summary>
        private ListBox CreateCodecListBox()
        {
            ListBox listBox = new ListBox();
            this.ListBoxVideoCodec = listBox;
            listBox.TemplateControl = this;
            listBox.ApplyStyleSheetSkin(this);
            listBox.ID = "ListBoxVideoCodec";
            listBox.Width = Unit.Pixel(300);
            listBox.Rows = 1;
            listBox.SelectionMode = ListSelectionMode.Single;
            AddCodecItems(listBox.Items);
            return listBox;
        }

        private void BuildCodecRow(Control container)
        {
            IParserAccessor parser = container;
            parser.AddParsedSubObject(new LiteralControl(""));
            parser.AddParsedSubObject(CreateCodecListBox());
            parser.AddParsedSubObject(new LiteralControl(""));
        }

        /// <summary>
        /// Like the bitrate row, this row gets only a title, with no ID or page field.
        /// </summary>
        private usercontrols_config_configrowcontrol_ascx CreateCodecRow()
        {
            usercontrols_config_configrowcontrol_ascx configRowVideoCodec = new usercontrols_config_configrowcontrol_ascx();
            configRowVideoCodec.Content = new CompiledTemplateBuilder(new BuildTemplateMethod(BuildCodecRow));
            configRowVideoCodec.InitializeAsUserControl(this.Page);
            configRowVideoCodec.Title = "Video codec";
            return configRowVideoCodec;
        }

        /// <summary>
        /// The text box does not limit or validate input. The row subtitle tells users to enter a
        /// number of seconds or leave the box empty.
        /// </summary>
        private TextBox CreateMaxLengthTextBox()
        {
            TextBox textBox = new TextBox();
            this.TextBoxVideoMaxLength = textBox;
            textBox.TemplateControl = this;
            textBox.ApplyStyleSheetSkin(this);
            textBox.ID = "TextBoxVideoMaxLength";
            textBox.Width = Unit.Pixel(50);
            ((IAttributeAccessor)textBox).SetAttribute("attribute", "value");
            return textBox;
        }

        /// <summary>
        /// Places the clip-length text box between two empty literals, like the other rows.
        /// </summary>
        private void BuildMaxLengthRow(Control container)
        {
            IParserAccessor parser = container;
            parser.AddParsedSubObject(new LiteralControl(""));
            parser.AddParsedSubObject(CreateMaxLengthTextBox());
            parser.AddParsedSubObject(new LiteralControl(""));
        }

        /// <summary>
        /// Stored in ConfigRowVideoMaxLength and given an explicit ID, so page code can reach this
        /// row. The subtitle explains the expected input: seconds, or empty for no clipping.
        /// </summary>
        private usercontrols_config_configrowcontrol_ascx CreateMaxLengthRow()
        {
            usercontrols_config_configrowcontrol_ascx configRowVideoMaxLength = new usercontrols_config_configrowcontrol_ascx();
            this.ConfigRowVideoMaxLength = configRowVideoMaxLength;
            configRowVideoMaxLength.Content = new CompiledTemplateBuilder(new BuildTemplateMethod(BuildMaxLengthRow));
            configRowVideoMaxLength.InitializeAsUserControl(this.Page);
            configRowVideoMaxLength.ID = "ConfigRowVideoMaxLength";
            configRowVideoMaxLength.Title = "Motion clipping";
            configRowVideoMaxLength.Subtitle = "Videos lasting longer than X will automatically be split, X in seconds. Leave empty to not clip. (Leaving to empty * may * make rec. files *. harder to watch).";
            return configRowVideoMaxLength;
        }

        /// <summary>
        /// No items are added here, so the list box starts empty unless other code fills it through
        /// ListBoxLogRecVideo.
        /// </summary>
        private ListBox CreateLogRecListBox()
        {
            ListBox listBox = new ListBox();
            this.ListBoxLogRecVideo = listBox;
            listBox.TemplateControl = this;
            listBox.ApplyStyleSheetSkin(this);
            listBox.ID = "ListBoxLogRecVideo";
            listBox.Width = Unit.Pixel(200);
            listBox.Rows = 1;
            listBox.SelectionMode = ListSelectionMode.Single;
            return listBox;
        }

        /// <summary>
        /// Instantiated through CreateLogRecSubRow's template; each run reassigns
        /// ListBoxLogRecVideo.
        /// </summary>
        private void BuildLogRecRow(Control container)
        {
            IParserAccessor parser = container;
            parser.AddParsedSubObject(new LiteralControl(""));
            parser.AddParsedSubObject(CreateLogRecListBox());
            parser.AddParsedSubObject(new LiteralControl(""));
        }

        /// <summary>
        /// Uses the sub-row control type rather than the full config row, with only a title set.
        /// </summary>
        private usercontrols_config_configsubrowcontrol_ascx CreateLogRecSubRow()
        {
            usercontrols_config_configsubrowcontrol_ascx logRecVideo = new usercontrols_config_configsubrowcontrol_ascx();
            logRecVideo.Content = new CompiledTemplateBuilder(new BuildTemplateMethod(BuildLogRecRow));
            logRecVideo.InitializeAsUserControl(this.Page);
            logRecVideo.Title = "Log recordings directories";
            return logRecVideo;
        }

        /// <summary>
        /// Stored in TextBoxLogRecVideoColumn. Only ID and a 200-pixel width are set; there are no
        /// attributes or limits.
        /// </summary>
        private TextBox CreateLogRecColumnTextBox()
        {
            TextBox textBox = new TextBox();
            this.TextBoxLogRecVideoColumn = textBox;
            textBox.TemplateControl = this;
            textBox.ApplyStyleSheetSkin(this);
            textBox.ID = "TextBoxLogRecVideoColumn";
            textBox.Width = Unit.Pixel(200);
            return textBox;
        }

        /// <summary>
        /// Builds the same three-part layout around the log column text box. Each call creates a
        /// new text box and reassigns the page field.
        /// </summary>
        private void BuildLogRecColumnRow(Control container)
        {
            IParserAccessor parser = container;
            parser.AddParsedSubObject(new LiteralControl(""));
            parser.AddParsedSubObject(CreateLogRecColumnTextBox());
            parser.AddParsedSubObject(new LiteralControl(""));
        }
    }
}
