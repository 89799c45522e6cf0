/*
 * Builds the controls for two tabs of a video camera settings page: one tab of video settings rows
 * and one tab of audio settings rows. Each tab, row and sub-row is created by its own builder
 * method. The builder hands over a template method rather than the children themselves. The
 * template method then fills the control with whitespace literals and the next level of builders,
 * so the tree is built top-down only when each container instantiates its template. Builders store
 * most controls in page fields so that page logic can reach them. All visible titles come from the
 * global "Resource" resources in the current culture.
 */
using System;

namespace ASP
{
    public partial class panels_computer_assistants_videocamera_configvideocamera_aspx : global::Panels_Computer_Assistants_VideoCamera_ConfigVideoCamera, System.Web.IHttpHandler
    {
        /// <summary>
        /// Template body for the video tab: it receives the tab's content container and appends
        /// eight settings rows to it. Each row is separated by a line-break-and-indent literal, so
        /// the rendered markup keeps the page's layout. The order of the AddParsedSubObject calls
        /// is the order the rows render in. Moving a pair of calls reorders the rows on screen
        /// without changing any of the values they hold.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode]
        private void __BuildControl__control2(System.Web.UI.Control __ctrl)
        {
            // Children are added through the parser interface rather than Controls.Add. This is
            // the same path the page framework uses when it builds a control from markup, so the
            // container can accept or handle each parsed child in its own way.
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));

            // Whitespace literal that reproduces the markup's newline and indent before the first
            // row. Removing these literals changes only the rendered whitespace, not the controls.
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));

      // Resolution row comes first; each row is returned fully set up by its builder and only then
      // attached to the container.
      usercontrols_config_configrowcontrol_ascx __ctrl1 = this.__BuildControlConfigRowVideoResolution();

            __parser.AddParsedSubObject(__ctrl1);

            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));

      usercontrols_config_configrowcontrol_ascx __ctrl2 = this.__BuildControlConfigRowFlip();

            __parser.AddParsedSubObject(__ctrl2);

            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));

      usercontrols_config_configrowcontrol_ascx __ctrl3 = this.__BuildControlConfigRowVideoURL();

            __parser.AddParsedSubObject(__ctrl3);

            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));

      usercontrols_config_configrowcontrol_ascx __ctrl4 = this.__BuildControlConfigRowVideoUserCredentials();

            __parser.AddParsedSubObject(__ctrl4);

            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));

      usercontrols_config_configrowcontrol_ascx __ctrl5 = this.__BuildControlConfigRowVideoInput();

            __parser.AddParsedSubObject(__ctrl5);

            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));

      usercontrols_config_configrowcontrol_ascx __ctrl6 = this.__BuildControlConfigRowStandPicPerMinute();

            __parser.AddParsedSubObject(__ctrl6);

            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));

      usercontrols_config_configrowcontrol_ascx __ctrl7 = this.__BuildControlConfigRowStandPicQuality();

            __parser.AddParsedSubObject(__ctrl7);

            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));

      // This last row's builder has a numbered name rather than a named one, unlike the seven
      // before it.
      usercontrols_config_configrowcontrol_ascx __ctrl8 = this.__BuildControl__control108();

            __parser.AddParsedSubObject(__ctrl8);

            // Closing literal with a shallower indent, matching the end of the tab's content
            // block.
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
        }

        /// <summary>
        /// Creates the video tab control, links it to the page and gives it its localized tab
        /// caption and heading. Its rows are not built here; they appear only when the tab
        /// instantiates its Content template.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configtabcontrol_ascx __BuildControlConfigTabVideo()
        {
            usercontrols_config_configtabcontrol_ascx @__ctrl;
            // When the runtime has an object activator registered, the control is requested from
            // it so that a container can supply it. Otherwise it is constructed directly. If the
            // activator returns null, the cast still succeeds, and the failure then surfaces at
            // the first member access on the control.
            System.IServiceProvider __activator = System.Web.HttpRuntime.WebObjectActivator;
            if (__activator != null)
            {
                @__ctrl = ((usercontrols_config_configtabcontrol_ascx)(__activator.GetService(typeof(usercontrols_config_configtabcontrol_ascx))));
            }
            else
            {
                @__ctrl = new usercontrols_config_configtabcontrol_ascx();
            }
            // The page field is set before anything else so the tab is reachable from page code as
            // soon as it exists, even while its template is still unbuilt.
            this.ConfigTabVideo = @__ctrl;
            // Wrapping __BuildControl__control2 in a CompiledTemplateBuilder defers building the
            // eight rows until the tab calls InstantiateIn on its Content. The next statement,
            // InitializeAsUserControl, binds the user control to this page before any of its
            // properties are set.
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(__BuildControl__control2));
            ((global::System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            // The fixed ID keeps the tab's client and naming-container identity stable across
            // requests, which postback state relies on.
            @__ctrl.ID = "ConfigTabVideo";
            // Tab caption read from the global "Resource" resource under key "VIDEO" and turned
            // into a string with the current culture, so it follows the request's UI language.
            @__ctrl.Tab = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "VIDEO"), global::System.Globalization.CultureInfo.CurrentCulture);
            // The heading uses a separate key from the caption, so the short tab label and the
            // longer title can be translated independently.
            @__ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_VIDEO_SETTINGS"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }

        /// <summary>
        /// Creates the yes/no control for recording video together with audio. It has no template,
        /// so it is a leaf in the tree.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_boolcontrol_ascx __BuildControlBoolVideoWithAudio()
        {
            usercontrols_config_boolcontrol_ascx @__ctrl;
            System.IServiceProvider __activator = System.Web.HttpRuntime.WebObjectActivator;
            if (__activator != null)
            {
                @__ctrl = ((usercontrols_config_boolcontrol_ascx)(__activator.GetService(typeof(usercontrols_config_boolcontrol_ascx))));
            }
            else
            {
                @__ctrl = new usercontrols_config_boolcontrol_ascx();
            }
            // Stored in a page field so page code can read or set the audio-recording choice
            // directly rather than searching the tree for it.
            this.BoolVideoWithAudio = @__ctrl;
            ((global::System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            @__ctrl.ID = "BoolVideoWithAudio";
            return @__ctrl;
        }

        /// <summary>
        /// Template body for the video-with-audio row: the bool control surrounded by indent
        /// literals. The row's builder wraps this method, so the bool control is created only when
        /// that row instantiates its content.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control111(System.Web.UI.Control __ctrl)
        {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));

            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));

      // The local is declared as the base control type; the builder's more specific return type
      // converts to it implicitly, and the parser only needs a Control.
      global::UserControls_Config_BoolControl __ctrl1 = this.__BuildControlBoolVideoWithAudio();

            __parser.AddParsedSubObject(__ctrl1);

            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
        }

        /// <summary>
        /// Builds the row that holds the audio-recording switch, with a localized title and a
        /// subtitle. Its content is the template at __BuildControl__control111.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowVideoWithAudio()
        {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider __activator = System.Web.HttpRuntime.WebObjectActivator;
            if (__activator != null)
            {
                @__ctrl = ((usercontrols_config_configrowcontrol_ascx)(__activator.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
            }
            else
            {
                @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowVideoWithAudio = @__ctrl;
            // The template is assigned before InitializeAsUserControl and before the ID is set,
            // matching the order used by every other row builder in this class.
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(__BuildControl__control111));
            ((global::System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowVideoWithAudio";
            // Title and subtitle use paired keys, the second with a _DESC suffix, so the row shows
            // a heading over a longer description.
            @__ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_VIDEO_AUDIO_RECORDINGS"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_VIDEO_AUDIO_RECORDINGS_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }

        /// <summary>
        /// First option of the audio device list. Only Value is set. ListItem.Text falls back to
        /// Value when no text is assigned, so this option is displayed as "0". Each of the
        /// following builders produces one further option in the same way.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control115()
        {
            global::System.Web.UI.WebControls.ListItem __ctrl;
            __ctrl = new System.Web.UI.WebControls.ListItem();

            __ctrl.Value = "0";

            return __ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control116()
        {
            global::System.Web.UI.WebControls.ListItem __ctrl;
            __ctrl = new System.Web.UI.WebControls.ListItem();

            __ctrl.Value = "1";

            return __ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control117()
        {
            global::System.Web.UI.WebControls.ListItem __ctrl;
            __ctrl = new System.Web.UI.WebControls.ListItem();

            __ctrl.Value = "2";

            return __ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control118()
        {
            global::System.Web.UI.WebControls.ListItem __ctrl;
            __ctrl = new System.Web.UI.WebControls.ListItem();

            __ctrl.Value = "3";

            return __ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control119()
        {
            global::System.Web.UI.WebControls.ListItem __ctrl;
            __ctrl = new System.Web.UI.WebControls.ListItem();

            __ctrl.Value = "4";

            return __ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control120()
        {
            global::System.Web.UI.WebControls.ListItem __ctrl;
            __ctrl = new System.Web.UI.WebControls.ListItem();

            __ctrl.Value = "5";

            return __ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control121()
        {
            global::System.Web.UI.WebControls.ListItem __ctrl;
            __ctrl = new System.Web.UI.WebControls.ListItem();

            __ctrl.Value = "6";

            return __ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control122()
        {
            global::System.Web.UI.WebControls.ListItem __ctrl;
            __ctrl = new System.Web.UI.WebControls.ListItem();

            __ctrl.Value = "7";

            return __ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control123()
        {
            global::System.Web.UI.WebControls.ListItem __ctrl;
            __ctrl = new System.Web.UI.WebControls.ListItem();

            __ctrl.Value = "8";

            return __ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control124()
        {
            global::System.Web.UI.WebControls.ListItem __ctrl;
            __ctrl = new System.Web.UI.WebControls.ListItem();

            __ctrl.Value = "9";

            return __ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control125()
        {
            global::System.Web.UI.WebControls.ListItem __ctrl;
            __ctrl = new System.Web.UI.WebControls.ListItem();

            __ctrl.Value = "10";

            return __ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control126()
        {
            global::System.Web.UI.WebControls.ListItem __ctrl;
            __ctrl = new System.Web.UI.WebControls.ListItem();

            __ctrl.Value = "11";

            return __ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control127()
        {
            global::System.Web.UI.WebControls.ListItem __ctrl;
            __ctrl = new System.Web.UI.WebControls.ListItem();

            __ctrl.Value = "12";

            return __ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control128()
        {
            global::System.Web.UI.WebControls.ListItem __ctrl;
            __ctrl = new System.Web.UI.WebControls.ListItem();

            __ctrl.Value = "13";

            return __ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control129()
        {
            global::System.Web.UI.WebControls.ListItem __ctrl;
            __ctrl = new System.Web.UI.WebControls.ListItem();

            __ctrl.Value = "14";

            return __ctrl;
        }

        /// <summary>
        /// The value jumps from "14" to "16", so this list offers sixteen options in total and 15
        /// cannot be chosen from it.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control130()
        {
            global::System.Web.UI.WebControls.ListItem __ctrl;
            __ctrl = new System.Web.UI.WebControls.ListItem();

            __ctrl.Value = "16";

            return __ctrl;
        }

        /// <summary>
        /// Fills the audio device list with its sixteen options in ascending order. Add keeps
        /// insertion order, so the order of these calls is the order shown to the user and the
        /// index each option gets in Items.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control114(global::System.Web.UI.WebControls.ListItemCollection @__ctrl)
        {
            global::System.Web.UI.WebControls.ListItem __ctrl1;

            __ctrl1 = this.__BuildControl__control115();
            @__ctrl.Add(__ctrl1);

            __ctrl1 = this.__BuildControl__control116();
            @__ctrl.Add(__ctrl1);

            __ctrl1 = this.__BuildControl__control117();
            @__ctrl.Add(__ctrl1);

            __ctrl1 = this.__BuildControl__control118();
            @__ctrl.Add(__ctrl1);

            __ctrl1 = this.__BuildControl__control119();
            @__ctrl.Add(__ctrl1);

            __ctrl1 = this.__BuildControl__control120();
            @__ctrl.Add(__ctrl1);

            __ctrl1 = this.__BuildControl__control121();
            @__ctrl.Add(__ctrl1);

            __ctrl1 = this.__BuildControl__control122();
            @__ctrl.Add(__ctrl1);

            __ctrl1 = this.__BuildControl__control123();
            @__ctrl.Add(__ctrl1);

            __ctrl1 = this.__BuildControl__control124();
            @__ctrl.Add(__ctrl1);

            __ctrl1 = this.__BuildControl__control125();
            @__ctrl.Add(__ctrl1);

            __ctrl1 = this.__BuildControl__control126();
            @__ctrl.Add(__ctrl1);

            __ctrl1 = this.__BuildControl__control127();
            @__ctrl.Add(__ctrl1);

            __ctrl1 = this.__BuildControl__control128();
            @__ctrl.Add(__ctrl1);

            __ctrl1 = this.__BuildControl__control129();
            @__ctrl.Add(__ctrl1);

            __ctrl1 = this.__BuildControl__control130();
            @__ctrl.Add(__ctrl1);
        }

        /// <summary>
        /// Creates the audio device selector: a single-row, single-select ListBox holding the
        /// numbers 0–14 and 16.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxAudioDevice()
        {
            global::System.Web.UI.WebControls.ListBox @__ctrl;
            System.IServiceProvider __activator = System.Web.HttpRuntime.WebObjectActivator;
            if (__activator != null)
            {
                @__ctrl = ((global::System.Web.UI.WebControls.ListBox)(__activator.GetService(typeof(global::System.Web.UI.WebControls.ListBox))));
            }
            else
            {
                @__ctrl = new System.Web.UI.WebControls.ListBox();
            }

            // Kept in a page field so page code can read SelectedValue after postback or preselect
            // an option before rendering.
            this.ListBoxAudioDevice = @__ctrl;
            // TemplateControl points at the page so that relative paths and resources inside the
            // list resolve against this page.
            @__ctrl.TemplateControl = this;
            // Applying the stylesheet-theme skin first lets the explicit ID, Width, Rows and
            // SelectionMode set below override any skin values. Calling it after those would
            // reverse that precedence.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "ListBoxAudioDevice";
            // Fixed 70-pixel width, which leaves room for the two-digit values this list holds.
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(70, System.Web.UI.WebControls.UnitType.Pixel);
            // One visible row makes the browser render the select as a drop-down rather than a
            // scrolling box.
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;

            // Options are added last, after all display properties, into the list's own Items
            // collection.
            this.__BuildControl__control114(@__ctrl.Items);

            return @__ctrl;
        }

        /// <summary>
        /// Template body for the device sub-row: just the audio device ListBox between indent
        /// literals.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control113(System.Web.UI.Control __ctrl)
        {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));

            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));

      global::System.Web.UI.WebControls.ListBox __ctrl1 = this.__BuildControlListBoxAudioDevice();

            __parser.AddParsedSubObject(__ctrl1);

            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
        }

        /// <summary>
        /// Builds the sub-row that labels and holds the audio device selector inside the audio
        /// input row.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configsubrowcontrol_ascx __BuildControlConfigSubRowAudioDevice()
        {
            usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            System.IServiceProvider __activator = System.Web.HttpRuntime.WebObjectActivator;
            if (__activator != null)
            {
                @__ctrl = ((usercontrols_config_configsubrowcontrol_ascx)(__activator.GetService(typeof(usercontrols_config_configsubrowcontrol_ascx))));
            }
            else
            {
                @__ctrl = new usercontrols_config_configsubrowcontrol_ascx();
            }
            this.ConfigSubRowAudioDevice = @__ctrl;
            // The device ListBox is built only when this sub-row instantiates its Content.
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(__BuildControl__control113));
            ((global::System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigSubRowAudioDevice";
            // Localized label for the device number. This sub-row does not set IsLastSubRow,
            // unlike the input sub-row that follows it.
            @__ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_VIDEO_DEVICE_NUMBER"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }

        /// <summary>
        /// First option of the audio input list. This is a separate object from the device list's
        /// "0". ListItem carries its own Selected flag, so sharing instances would tie the
        /// selections of the two lists together.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control133()
        {
            global::System.Web.UI.WebControls.ListItem __ctrl;
            __ctrl = new System.Web.UI.WebControls.ListItem();

            __ctrl.Value = "0";

            return __ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control134()
        {
            global::System.Web.UI.WebControls.ListItem __ctrl;
            __ctrl = new System.Web.UI.WebControls.ListItem();

            __ctrl.Value = "1";

            return __ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control135()
        {
            global::System.Web.UI.WebControls.ListItem __ctrl;
            __ctrl = new System.Web.UI.WebControls.ListItem();

            __ctrl.Value = "2";

            return __ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control136()
        {
            global::System.Web.UI.WebControls.ListItem __ctrl;
            __ctrl = new System.Web.UI.WebControls.ListItem();

            __ctrl.Value = "3";

            return __ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control137()
        {
            global::System.Web.UI.WebControls.ListItem __ctrl;
            __ctrl = new System.Web.UI.WebControls.ListItem();

            __ctrl.Value = "4";

            return __ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control138()
        {
            global::System.Web.UI.WebControls.ListItem __ctrl;
            __ctrl = new System.Web.UI.WebControls.ListItem();

            __ctrl.Value = "5";

            return __ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control139()
        {
            global::System.Web.UI.WebControls.ListItem __ctrl;
            __ctrl = new System.Web.UI.WebControls.ListItem();

            __ctrl.Value = "6";

            return __ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control140()
        {
            global::System.Web.UI.WebControls.ListItem __ctrl;
            __ctrl = new System.Web.UI.WebControls.ListItem();

            __ctrl.Value = "7";

            return __ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control141()
        {
            global::System.Web.UI.WebControls.ListItem __ctrl;
            __ctrl = new System.Web.UI.WebControls.ListItem();

            __ctrl.Value = "8";

            return __ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control142()
        {
            global::System.Web.UI.WebControls.ListItem __ctrl;
            __ctrl = new System.Web.UI.WebControls.ListItem();

            __ctrl.Value = "9";

            return __ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control143()
        {
            global::System.Web.UI.WebControls.ListItem __ctrl;
            __ctrl = new System.Web.UI.WebControls.ListItem();

            __ctrl.Value = "10";

            return __ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control144()
        {
            global::System.Web.UI.WebControls.ListItem __ctrl;
            __ctrl = new System.Web.UI.WebControls.ListItem();

            __ctrl.Value = "11";

            return __ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control145()
        {
            global::System.Web.UI.WebControls.ListItem __ctrl;
            __ctrl = new System.Web.UI.WebControls.ListItem();

            __ctrl.Value = "12";

            return __ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control146()
        {
            global::System.Web.UI.WebControls.ListItem __ctrl;
            __ctrl = new System.Web.UI.WebControls.ListItem();

            __ctrl.Value = "13";

            return __ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control147()
        {
            global::System.Web.UI.WebControls.ListItem __ctrl;
            __ctrl = new System.Web.UI.WebControls.ListItem();

            __ctrl.Value = "14";

            return __ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control148()
        {
            global::System.Web.UI.WebControls.ListItem __ctrl;
            __ctrl = new System.Web.UI.WebControls.ListItem();

            // As in the device list, the values skip 15 and end at 16.
            __ctrl.Value = "16";

            return __ctrl;
        }

        /// <summary>
        /// Fills the audio input list with the same sixteen values, in the same order, as
        /// __BuildControl__control114 does for the device list.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control132(global::System.Web.UI.WebControls.ListItemCollection @__ctrl)
        {
            global::System.Web.UI.WebControls.ListItem __ctrl1;

            __ctrl1 = this.__BuildControl__control133();
            @__ctrl.Add(__ctrl1);

            __ctrl1 = this.__BuildControl__control134();
            @__ctrl.Add(__ctrl1);

            __ctrl1 = this.__BuildControl__control135();
            @__ctrl.Add(__ctrl1);

            __ctrl1 = this.__BuildControl__control136();
            @__ctrl.Add(__ctrl1);

            __ctrl1 = this.__BuildControl__control137();
            @__ctrl.Add(__ctrl1);

            __ctrl1 = this.__BuildControl__control138();
            @__ctrl.Add(__ctrl1);

            __ctrl1 = this.__BuildControl__control139();
            @__ctrl.Add(__ctrl1);

            __ctrl1 = this.__BuildControl__control140();
            @__ctrl.Add(__ctrl1);

            __ctrl1 = this.__BuildControl__control141();
            @__ctrl.Add(__ctrl1);

            __ctrl1 = this.__BuildControl__control142();
            @__ctrl.Add(__ctrl1);

            __ctrl1 = this.__BuildControl__control143();
            @__ctrl.Add(__ctrl1);

            __ctrl1 = this.__BuildControl__control144();
            @__ctrl.Add(__ctrl1);

            __ctrl1 = this.__BuildControl__control145();
            @__ctrl.Add(__ctrl1);

            __ctrl1 = this.__BuildControl__control146();
            @__ctrl.Add(__ctrl1);

            __ctrl1 = this.__BuildControl__control147();
            @__ctrl.Add(__ctrl1);

            __ctrl1 = this.__BuildControl__control148();
            @__ctrl.Add(__ctrl1);
        }

        /// <summary>
        /// Creates the audio input channel selector. It is configured exactly like the device
        /// selector, but has its own ID, field and option objects.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxAudioInput()
        {
            global::System.Web.UI.WebControls.ListBox @__ctrl;
            System.IServiceProvider __activator = System.Web.HttpRuntime.WebObjectActivator;
            if (__activator != null)
            {
                @__ctrl = ((global::System.Web.UI.WebControls.ListBox)(__activator.GetService(typeof(global::System.Web.UI.WebControls.ListBox))));
            }
            else
            {
                @__ctrl = new System.Web.UI.WebControls.ListBox();
            }

            // Page field for the channel selection, read and written independently of
            // ListBoxAudioDevice.
            this.ListBoxAudioInput = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "ListBoxAudioInput";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(70, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;

            // Options are added after the display properties, so the skin applied above never sees
            // a populated list.
            this.__BuildControl__control132(@__ctrl.Items);

            return @__ctrl;
        }

        /// <summary>
        /// Template body for the input sub-row, holding the channel ListBox.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control131(System.Web.UI.Control __ctrl)
        {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));

            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));

      global::System.Web.UI.WebControls.ListBox __ctrl1 = this.__BuildControlListBoxAudioInput();

            __parser.AddParsedSubObject(__ctrl1);

            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
        }

        /// <summary>
        /// Builds the second and final sub-row of the audio input row, labelled with the
        /// channel-number resource.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configsubrowcontrol_ascx __BuildControlConfigSubRowAudioInput()
        {
            usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            System.IServiceProvider __activator = System.Web.HttpRuntime.WebObjectActivator;
            if (__activator != null)
            {
                @__ctrl = ((usercontrols_config_configsubrowcontrol_ascx)(__activator.GetService(typeof(usercontrols_config_configsubrowcontrol_ascx))));
            }
            else
            {
                @__ctrl = new usercontrols_config_configsubrowcontrol_ascx();
            }
            this.ConfigSubRowAudioInput = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(__BuildControl__control131));
            ((global::System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigSubRowAudioInput";
            // Marks this as the closing sub-row. It is added after the device sub-row in
            // __BuildControl__control112, so the flag matches its position. Reordering the two
            // sub-rows would need this flag moved as well.
            @__ctrl.IsLastSubRow = true;
            @__ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_VIDEO_CHANNEL_NUMBER"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }

        /// <summary>
        /// Template body for the audio input row: the device sub-row and then the channel sub-row,
        /// in that order.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control112(System.Web.UI.Control __ctrl)
        {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));

            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));

      // The device sub-row is built and attached first.
      usercontrols_config_configsubrowcontrol_ascx __ctrl1 = this.__BuildControlConfigSubRowAudioDevice();

            __parser.AddParsedSubObject(__ctrl1);

            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));

      // The channel sub-row is attached second; it is the one flagged as the last sub-row.
      usercontrols_config_configsubrowcontrol_ascx __ctrl2 = this.__BuildControlConfigSubRowAudioInput();

            __parser.AddParsedSubObject(__ctrl2);

            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
        }

        /// <summary>
        /// Builds the audio input row. It has a title but no subtitle, and its content is the two
        /// sub-rows.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowAudio()
        {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider __activator = System.Web.HttpRuntime.WebObjectActivator;
            if (__activator != null)
            {
                @__ctrl = ((usercontrols_config_configrowcontrol_ascx)(__activator.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
            }
            else
            {
                @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowAudio = @__ctrl;
            // The sub-rows, and the list boxes inside them, are built only when this row
            // instantiates its Content.
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(__BuildControl__control112));
            ((global::System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowAudio";
            @__ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_VIDEO_AUDIO_INPUT"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }

        /// <summary>
        /// Template body for the audio tab: the video-with-audio row followed by the audio input
        /// row.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control110(System.Web.UI.Control __ctrl)
        {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));

            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));

      // The recording switch row comes first, so the switch appears above the device and channel
      // choices it relates to.
      usercontrols_config_configrowcontrol_ascx __ctrl1 = this.__BuildControlConfigRowVideoWithAudio();

            __parser.AddParsedSubObject(__ctrl1);

            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));

      // The audio input row follows. It is the only row here with sub-rows nested inside.
      usercontrols_config_configrowcontrol_ascx __ctrl2 = this.__BuildControlConfigRowAudio();

            __parser.AddParsedSubObject(__ctrl2);

            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
        }

        /// <summary>
        /// Creates the audio tab with its localized caption and heading. Its two rows are deferred
        /// to the __BuildControl__control110 template.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configtabcontrol_ascx __BuildControlConfigTabAudio()
        {
            usercontrols_config_configtabcontrol_ascx @__ctrl;
            System.IServiceProvider __activator = System.Web.HttpRuntime.WebObjectActivator;
            if (__activator != null)
            {
                @__ctrl = ((usercontrols_config_configtabcontrol_ascx)(__activator.GetService(typeof(usercontrols_config_configtabcontrol_ascx))));
            }
            else
            {
                @__ctrl = new usercontrols_config_configtabcontrol_ascx();
            }
            this.ConfigTabAudio = @__ctrl;
            // The tab's content is deferred to its template, in the same way as the video tab.
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(__BuildControl__control110));
            ((global::System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigTabAudio";
            // Caption key "AUDIO", paired with a distinct heading key below.
            @__ctrl.Tab = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "AUDIO"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_VIDEO_AUDIO_SETTINGS"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }

        /// <summary>
        /// Builds a bold title-only row captioned with the same "VIDEO" resource as the video tab.
        /// It gets no ID and is not stored in a page field, so the framework assigns it an
        /// automatic ID and page code can reach it only through the control tree.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowcontrol_ascx __BuildControl__control150()
        {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider __activator = System.Web.HttpRuntime.WebObjectActivator;
            if (__activator != null)
            {
                @__ctrl = ((usercontrols_config_configrowcontrol_ascx)(__activator.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
            }
            else
            {
                @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            }

            ((global::System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            // Bold styling sets this row apart as a heading rather than a settings row; no content
            // template is assigned.
            @__ctrl.IsBold = true;
            // Reuses the tab caption key, so this heading and the video tab label always show the
            // same localized text.
            @__ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "VIDEO"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }

        /// <summary>
        /// Option with value "1". Like the others, it shows its Value as its text because Text is
        /// not set.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control153()
        {
            global::System.Web.UI.WebControls.ListItem __ctrl;
            __ctrl = new System.Web.UI.WebControls.ListItem();

            // This set runs from "1", not "0", unlike the two sixteen-option lists above.
            __ctrl.Value = "1";
            return __ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control154()
        {
            global::System.Web.UI.WebControls.ListItem __ctrl;
            __ctrl = new System.Web.UI.WebControls.ListItem();

            __ctrl.Value = "2";
            return __ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control155()
        {
            global::System.Web.UI.WebControls.ListItem __ctrl;
            __ctrl = new System.Web.UI.WebControls.ListItem();

            // Third option in the set that starts at "1".
            __ctrl.Value = "3";
            return __ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control156()
        {
            global::System.Web.UI.WebControls.ListItem __ctrl;
            __ctrl = new System.Web.UI.WebControls.ListItem();

            // Highest value in this set; with the three before it, the set covers 1 to 4 with no
            // gaps.
            __ctrl.Value = "4";
            return __ctrl;
        }
    }
}
