/*
 * Builds the mixer section of the media configuration page out of server controls. The section has
 * a signal-path row holding sub-rows, then volume, balance, tone and power rows, each with a mixer
 * list, an output list and a hidden field, and then a button. Each builder creates one control,
 * stores it in the page field of the same name, sets its ID, localized text and layout, and
 * returns it. The Build…Content methods are wrapped in CompiledTemplateBuilder, so a row's inner
 * controls are created only when that row instantiates its Content. All four mixer lists post back
 * to the shared MixerChanged handler.
 */
using System;
using System.Globalization;
using System.Web.UI;
using System.Web.UI.WebControls;

namespace ASP
{
    public partial class panels_computer_media_config_configmediatube_aspx
    {
        #region Mixer Signal Path
        /// <summary>
        /// Builds the sixth mixer sub-row at width 60. It is the only sub-row here with
        /// IsLastSubRow set, and BuildMixerPathContent adds it after SubRowMixer1 through
        /// SubRowMixer5.
        /// </summary>
        private usercontrols_config_configsubrowcontrol_ascx __BuildControlSubRowMixer6()
        {
            usercontrols_config_configsubrowcontrol_ascx subRow = new usercontrols_config_configsubrowcontrol_ascx();
            // Assigning the field before configuring the control lets page code reach this exact
            // instance by name once the tree exists.
            SubRowMixer6 = subRow;
            // The delegate is only stored here; __BuildControl__control57 runs when the sub-row
            // instantiates its Content template.
            subRow.Content = new CompiledTemplateBuilder(__BuildControl__control57);
            // Attaches the user control to the page before its ID and properties are set, the same
            // order every builder below follows.
            subRow.InitializeAsUserControl(Page);
            subRow.ID = "SubRowMixer6";
            subRow.Width = 60;
            subRow.IsLastSubRow = true;
            // Convert.ToString turns a missing resource (null) into an empty string rather than
            // throwing, so an absent key gives a blank title.
            subRow.Title = Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_MEDIATUBE_MIXER_6"), CultureInfo.CurrentCulture);
            return subRow;
        }

        /// <summary>
        /// Template filler for the signal-path row: ConfigSubRow1, then SubRowMixer1 to
        /// SubRowMixer6, separated by whitespace literals that keep the markup indentation. Add
        /// order is render order, so the sub-row flagged as last must stay at the end.
        /// </summary>
        private void BuildMixerPathContent(Control container)
        {
            // Casting to IParserAccessor exposes AddParsedSubObject, which adds each child as if
            // it had been parsed from markup.
            IParserAccessor parser = container;
            parser.AddParsedSubObject(new LiteralControl("\r\n                "));
            parser.AddParsedSubObject(__BuildControlConfigSubRow1());
            parser.AddParsedSubObject(new LiteralControl("\r\n                "));
            parser.AddParsedSubObject(__BuildControlSubRowMixer1());
            parser.AddParsedSubObject(new LiteralControl("\r\n                "));
            parser.AddParsedSubObject(__BuildControlSubRowMixer2());
            parser.AddParsedSubObject(new LiteralControl("\r\n                "));
            parser.AddParsedSubObject(__BuildControlSubRowMixer3());
            parser.AddParsedSubObject(new LiteralControl("\r\n                "));
            parser.AddParsedSubObject(__BuildControlSubRowMixer4());
            parser.AddParsedSubObject(new LiteralControl("\r\n                "));
            parser.AddParsedSubObject(__BuildControlSubRowMixer5());
            parser.AddParsedSubObject(new LiteralControl("\r\n                "));
            parser.AddParsedSubObject(__BuildControlSubRowMixer6());
            parser.AddParsedSubObject(new LiteralControl("\r\n            "));
        }

        /// <summary>
        /// Builds the signal-path row. HasConfigSubRows is set only here; the volume, balance, tone
        /// and power rows leave it unset.
        /// </summary>
        private usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowMixerPath()
        {
            usercontrols_config_configrowcontrol_ascx row = new usercontrols_config_configrowcontrol_ascx();
            ConfigRowMixerPath = row;
            // Deferred: the sub-row builders, and the assignments to SubRowMixer1..6 inside them,
            // run only when the row instantiates this template.
            row.Content = new CompiledTemplateBuilder(BuildMixerPathContent);
            row.InitializeAsUserControl(Page);
            row.ID = "ConfigRowMixerPath";
            row.HasConfigSubRows = true;
            row.Title = Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_MEDIATUBE_MIXER_SIGNAL_PATH"), CultureInfo.CurrentCulture);
            row.Subtitle = Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_MEDIATUBE_MIXER_SIGNAL_PATH_DESC"), CultureInfo.CurrentCulture);
            return row;
        }
        #endregion

        #region External Volume
        /// <summary>
        /// Mixer picker for external volume: Rows = 1 with single selection shows one line at 250
        /// px. AutoPostBack submits the form as soon as the choice changes and raises MixerChanged
        /// on the server; the volume, balance, tone and power mixer lists all use that one handler,
        /// so the sender is what separates them.
        /// </summary>
        private ListBox __BuildControlListBoxVolumeControlMixer()
        {
            ListBox listBox = new ListBox();
            ListBoxVolumeControlMixer = listBox;
            listBox.TemplateControl = this;
            // The style-sheet skin is applied first so that the explicit property assignments
            // after it override skin values.
            listBox.ApplyStyleSheetSkin(this);
            listBox.ID = "ListBoxVolumeControlMixer";
            listBox.Rows = 1;
            listBox.SelectionMode = ListSelectionMode.Single;
            listBox.Width = new Unit(250d, UnitType.Pixel);
            listBox.AutoPostBack = true;
            listBox.ToolTip = Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_MEDIATUBE_MIXER"), CultureInfo.CurrentCulture);
            listBox.SelectedIndexChanged += MixerChanged;
            return listBox;
        }

        /// <summary>
        /// Output picker paired with the volume mixer list, narrower at 150 px. It has no
        /// AutoPostBack and no handler, so its selection reaches the server only with the next
        /// postback.
        /// </summary>
        private ListBox __BuildControlListBoxVolumeControlOutput()
        {
            ListBox listBox = new ListBox();
            ListBoxVolumeControlOutput = listBox;
            listBox.TemplateControl = this;
            listBox.ApplyStyleSheetSkin(this);
            listBox.ID = "ListBoxVolumeControlOutput";
            listBox.Rows = 1;
            listBox.SelectionMode = ListSelectionMode.Single;
            listBox.Width = new Unit(150d, UnitType.Pixel);
            listBox.ToolTip = Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_OUTPUT"), CultureInfo.CurrentCulture);
            return listBox;
        }

        /// <summary>
        /// Hidden field for the volume group; it carries a value through the form round trip,
        /// though nothing in this file reads or sets its Value.
        /// </summary>
        private HiddenField __BuildControlHiddenFieldVolumeControlMixer()
        {
            HiddenField hiddenField = new HiddenField();
            HiddenFieldVolumeControlMixer = hiddenField;
            hiddenField.TemplateControl = this;
            hiddenField.ID = "HiddenFieldVolumeControlMixer";
            return hiddenField;
        }

        /// <summary>
        /// Template filler for the volume row: mixer list, output list, then hidden field, with
        /// whitespace literals between. Balance, tone and power repeat this three-part order.
        /// </summary>
        private void BuildMixerVolumeContent(Control container)
        {
            IParserAccessor parser = container;
            parser.AddParsedSubObject(new LiteralControl("\r\n                "));
            parser.AddParsedSubObject(__BuildControlListBoxVolumeControlMixer());
            parser.AddParsedSubObject(new LiteralControl("\r\n                "));
            parser.AddParsedSubObject(__BuildControlListBoxVolumeControlOutput());
            parser.AddParsedSubObject(new LiteralControl("\r\n                "));
            parser.AddParsedSubObject(__BuildControlHiddenFieldVolumeControlMixer());
            parser.AddParsedSubObject(new LiteralControl("\r\n            "));
        }

        /// <summary>
        /// External-volume row, stored in ConfigRowMixerVolume; its inner controls appear only when
        /// BuildMixerVolumeContent runs as its template.
        /// </summary>
        private usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowMixerVolume()
        {
            usercontrols_config_configrowcontrol_ascx row = new usercontrols_config_configrowcontrol_ascx();
            ConfigRowMixerVolume = row;
            row.Content = new CompiledTemplateBuilder(BuildMixerVolumeContent);
            row.InitializeAsUserControl(Page);
            row.ID = "ConfigRowMixerVolume";
            row.Title = Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_MEDIATUBE_MIXER_EXTERNAL_VOLUME"), CultureInfo.CurrentCulture);
            row.Subtitle = Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_MEDIATUBE_MIXER_EXTERNAL_VOLUME_DESC"), CultureInfo.CurrentCulture);
            return row;
        }
        #endregion

        #region External Balance
        /// <summary>
        /// Balance mixer list, configured like the volume one: 250 px, one visible row, posts back
        /// to MixerChanged on change.
        /// </summary>
        private ListBox __BuildControlListBoxBalanceControlMixer()
        {
            ListBox listBox = new ListBox();
            ListBoxBalanceControlMixer = listBox;
            listBox.TemplateControl = this;
            listBox.ApplyStyleSheetSkin(this);
            listBox.ID = "ListBoxBalanceControlMixer";
            listBox.Rows = 1;
            listBox.SelectionMode = ListSelectionMode.Single;
            listBox.Width = new Unit(250d, UnitType.Pixel);
            listBox.AutoPostBack = true;
            listBox.ToolTip = Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_MEDIATUBE_MIXER"), CultureInfo.CurrentCulture);
            listBox.SelectedIndexChanged += MixerChanged;
            return listBox;
        }

        /// <summary>
        /// Balance output list; with no postback of its own, its value travels with the next form
        /// submission.
        /// </summary>
        private ListBox __BuildControlListBoxBalanceControlOutput()
        {
            ListBox listBox = new ListBox();
            ListBoxBalanceControlOutput = listBox;
            listBox.TemplateControl = this;
            listBox.ApplyStyleSheetSkin(this);
            listBox.ID = "ListBoxBalanceControlOutput";
            listBox.Rows = 1;
            listBox.SelectionMode = ListSelectionMode.Single;
            listBox.Width = new Unit(150d, UnitType.Pixel);
            listBox.ToolTip = Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_OUTPUT"), CultureInfo.CurrentCulture);
            return listBox;
        }

        /// <summary>
        /// Hidden field for the balance group, set up the same way as
        /// HiddenFieldVolumeControlMixer.
        /// </summary>
        private HiddenField __BuildControlHiddenFieldBalanceControlMixer()
        {
            HiddenField hiddenField = new HiddenField();
            HiddenFieldBalanceControlMixer = hiddenField;
            hiddenField.TemplateControl = this;
            hiddenField.ID = "HiddenFieldBalanceControlMixer";
            return hiddenField;
        }

        /// <summary>
        /// Adds the balance controls in mixer, output, hidden-field order, matching the volume row.
        /// </summary>
        private void BuildMixerBalanceContent(Control container)
        {
            IParserAccessor parser = container;
            parser.AddParsedSubObject(new LiteralControl("\r\n                "));
            parser.AddParsedSubObject(__BuildControlListBoxBalanceControlMixer());
            parser.AddParsedSubObject(new LiteralControl("\r\n                "));
            parser.AddParsedSubObject(__BuildControlListBoxBalanceControlOutput());
            parser.AddParsedSubObject(new LiteralControl("\r\n                "));
            parser.AddParsedSubObject(__BuildControlHiddenFieldBalanceControlMixer());
            parser.AddParsedSubObject(new LiteralControl("\r\n            "));
        }

        /// <summary>
        /// External-balance row; a title or subtitle key missing from the resources yields an empty
        /// string.
        /// </summary>
        private usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowMixerBalance()
        {
            usercontrols_config_configrowcontrol_ascx row = new usercontrols_config_configrowcontrol_ascx();
            ConfigRowMixerBalance = row;
            row.Content = new CompiledTemplateBuilder(BuildMixerBalanceContent);
            row.InitializeAsUserControl(Page);
            row.ID = "ConfigRowMixerBalance";
            row.Title = Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_MEDIATUBE_MIXER_EXTRENAL_BALANCE"), CultureInfo.CurrentCulture);
            row.Subtitle = Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_MEDIATUBE_MIXER_EXTRENAL_BALANCE_DESC"), CultureInfo.CurrentCulture);
            return row;
        }
        #endregion

        #region External Tone
        /// <summary>
        /// Tone mixer list with the same width, row count, postback and handler as the other mixer
        /// lists.
        /// </summary>
        private ListBox __BuildControlListBoxToneControlMixer()
        {
            ListBox listBox = new ListBox();
            ListBoxToneControlMixer = listBox;
            listBox.TemplateControl = this;
            listBox.ApplyStyleSheetSkin(this);
            listBox.ID = "ListBoxToneControlMixer";
            listBox.Rows = 1;
            listBox.SelectionMode = ListSelectionMode.Single;
            listBox.Width = new Unit(250d, UnitType.Pixel);
            listBox.AutoPostBack = true;
            listBox.ToolTip = Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_MEDIATUBE_MIXER"), CultureInfo.CurrentCulture);
            listBox.SelectedIndexChanged += MixerChanged;
            return listBox;
        }

        /// <summary>
        /// Tone output list, 150 px, no postback.
        /// </summary>
        private ListBox __BuildControlListBoxToneControlOutput()
        {
            ListBox listBox = new ListBox();
            ListBoxToneControlOutput = listBox;
            listBox.TemplateControl = this;
            listBox.ApplyStyleSheetSkin(this);
            listBox.ID = "ListBoxToneControlOutput";
            listBox.Rows = 1;
            listBox.SelectionMode = ListSelectionMode.Single;
            listBox.Width = new Unit(150d, UnitType.Pixel);
            listBox.ToolTip = Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_OUTPUT"), CultureInfo.CurrentCulture);
            return listBox;
        }

        /// <summary>
        /// Hidden field for the tone group.
        /// </summary>
        private HiddenField __BuildControlHiddenFieldToneControlMixer()
        {
            HiddenField hiddenField = new HiddenField();
            HiddenFieldToneControlMixer = hiddenField;
            hiddenField.TemplateControl = this;
            hiddenField.ID = "HiddenFieldToneControlMixer";
            return hiddenField;
        }

        /// <summary>
        /// Adds the tone controls in mixer, output, hidden-field order.
        /// </summary>
        private void BuildMixerToneContent(Control container)
        {
            IParserAccessor parser = container;
            parser.AddParsedSubObject(new LiteralControl("\r\n                "));
            parser.AddParsedSubObject(__BuildControlListBoxToneControlMixer());
            parser.AddParsedSubObject(new LiteralControl("\r\n                "));
            parser.AddParsedSubObject(__BuildControlListBoxToneControlOutput());
            parser.AddParsedSubObject(new LiteralControl("\r\n                "));
            parser.AddParsedSubObject(__BuildControlHiddenFieldToneControlMixer());
            parser.AddParsedSubObject(new LiteralControl("\r\n            "));
        }

        /// <summary>
        /// External-tone row; its content is created only when the row instantiates
        /// BuildMixerToneContent.
        /// </summary>
        private usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowMixerTone()
        {
            usercontrols_config_configrowcontrol_ascx row = new usercontrols_config_configrowcontrol_ascx();
            ConfigRowMixerTone = row;
            row.Content = new CompiledTemplateBuilder(BuildMixerToneContent);
            row.InitializeAsUserControl(Page);
            row.ID = "ConfigRowMixerTone";
            row.Title = Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_MEDIATUBE_MIXER_EXTRENAL_TONE"), CultureInfo.CurrentCulture);
            row.Subtitle = Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_MEDIATUBE_MIXER_EXTRENAL_TONE_DESC"), CultureInfo.CurrentCulture);
            return row;
        }
        #endregion

        #region Power On/Off
        /// <summary>
        /// Power mixer list; a change posts back to the same MixerChanged handler as volume,
        /// balance and tone.
        /// </summary>
        private ListBox __BuildControlListBoxPowerControlMixer()
        {
            ListBox listBox = new ListBox();
            ListBoxPowerControlMixer = listBox;
            listBox.TemplateControl = this;
            listBox.ApplyStyleSheetSkin(this);
            listBox.ID = "ListBoxPowerControlMixer";
            listBox.Rows = 1;
            listBox.SelectionMode = ListSelectionMode.Single;
            listBox.Width = new Unit(250d, UnitType.Pixel);
            listBox.AutoPostBack = true;
            listBox.ToolTip = Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_MEDIATUBE_MIXER"), CultureInfo.CurrentCulture);
            listBox.SelectedIndexChanged += MixerChanged;
            return listBox;
        }

        /// <summary>
        /// Power output list, 150 px, submitted only with the next postback.
        /// </summary>
        private ListBox __BuildControlListBoxPowerControlOutput()
        {
            ListBox listBox = new ListBox();
            ListBoxPowerControlOutput = listBox;
            listBox.TemplateControl = this;
            listBox.ApplyStyleSheetSkin(this);
            listBox.ID = "ListBoxPowerControlOutput";
            listBox.Rows = 1;
            listBox.SelectionMode = ListSelectionMode.Single;
            listBox.Width = new Unit(150d, UnitType.Pixel);
            listBox.ToolTip = Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_OUTPUT"), CultureInfo.CurrentCulture);
            return listBox;
        }

        /// <summary>
        /// Hidden field for the power group.
        /// </summary>
        private HiddenField __BuildControlHiddenFieldPowerControlMixer()
        {
            HiddenField hiddenField = new HiddenField();
            HiddenFieldPowerControlMixer = hiddenField;
            hiddenField.TemplateControl = this;
            hiddenField.ID = "HiddenFieldPowerControlMixer";
            return hiddenField;
        }

        /// <summary>
        /// Adds the power controls in mixer, output, hidden-field order.
        /// </summary>
        private void BuildMixerPowerContent(Control container)
        {
            IParserAccessor parser = container;
            parser.AddParsedSubObject(new LiteralControl("\r\n                "));
            parser.AddParsedSubObject(__BuildControlListBoxPowerControlMixer());
            parser.AddParsedSubObject(new LiteralControl("\r\n                "));
            parser.AddParsedSubObject(__BuildControlListBoxPowerControlOutput());
            parser.AddParsedSubObject(new LiteralControl("\r\n                "));
            parser.AddParsedSubObject(__BuildControlHiddenFieldPowerControlMixer());
            parser.AddParsedSubObject(new LiteralControl("\r\n            "));
        }

        /// <summary>
        /// Power on/off row, stored in ConfigRowMixerPower, with title and subtitle from global
        /// resources.
        /// </summary>
        private usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowMixerPower()
        {
            usercontrols_config_configrowcontrol_ascx row = new usercontrols_config_configrowcontrol_ascx();
            ConfigRowMixerPower = row;
            row.Content = new CompiledTemplateBuilder(BuildMixerPowerContent);
            row.InitializeAsUserControl(Page);
            row.ID = "ConfigRowMixerPower";
            row.Title = Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_MEDIATUBE_MIXER_ON_OFF"), CultureInfo.CurrentCulture);
            row.Subtitle = Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_MEDIATUBE_MIXER_ON_OFF_DESC"), CultureInfo.CurrentCulture);
            return row;
        }
        #endregion

        #region Mixer Configuration Button
        /// <summary>
        /// Builds the 180 by 50 button that leads to mixer configuration; unlike the list boxes it
        /// gets no style-sheet skin call.
        /// </summary>
        private usercontrols_button_ascx __BuildControlButtonGotoMixerConfig()
        {
            usercontrols_button_ascx button = new usercontrols_button_ascx();
            ButtonGotoMixerConfig = button;
            button.InitializeAsUserControl(Page);
            button.ID = "ButtonGotoMixerConfig";
            button.Width = 180;
            button.Height = 50;
            button.Text = Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_MEDIATUBE_MIXER_BUTTON_CONFIGURATION"), CultureInfo.CurrentCulture);
            // A click raises ButtonGotoMixerConfigClicked on postback.
            button.Click += ButtonGotoMixerConfigClicked;
            return button;
        }

        /// <summary>
        /// Template filler that places the mixer-configuration button between two whitespace
        /// literals in the container it is given.
        /// </summary>
        private void __BuildControl__control62(Control container)
        {
            IParserAccessor parser = container;
            parser.AddParsedSubObject(new LiteralControl("\r\n                "));
            parser.AddParsedSubObject(__BuildControlButtonGotoMixerConfig());
            parser.AddParsedSubObject(new LiteralControl("\r\n            "));
        }
        #endregion
    }
}
