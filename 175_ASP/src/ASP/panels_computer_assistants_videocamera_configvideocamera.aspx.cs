/*
 * Builds in code the control tree for the audio section of a video-camera configuration page. The
 * tree is a tab holding rows, a row holding sub-rows, and each sub-row holding a one-line list box
 * with a fixed set of options. Every literal markup fragment, control ID, title and option value
 * comes from Lookups.ResourceLookup.GetString by numeric key. Nesting works through template
 * delegates. Each container gets a CompiledTemplateBuilder that wraps a Build...Template method,
 * and that method runs when the container instantiates its content, adding children in order
 * through IParserAccessor. Most created controls are also stored in page members such as
 * ConfigTabAudio or ListBoxAudioInput.
 */
using System.Web.UI;
using System.Web.UI.WebControls;

namespace ASP
{
    public partial class panels_computer_assistants_videocamera_configvideocamera_aspx : global::Panels_Computer_Assistants_VideoCamera_ConfigVideoCamera, System.Web.IHttpHandler
    {
        /// <summary>
        /// Only Value is set. ListItem.Text falls back to Value when no text is assigned, so the
        /// list shows the same string it posts back. The same holds for every option factory below.
        /// </summary>
        private ListItem CreateDeviceOption12()
        {
            ListItem item = new ListItem();
            item.Value = Lookups.ResourceLookup.GetString(19970);
            return item;
        }

        private ListItem CreateDeviceOption13()
        {
            ListItem item = new ListItem();
            item.Value = Lookups.ResourceLookup.GetString(19978);
            return item;
        }

        private ListItem CreateDeviceOption14()
        {
            ListItem item = new ListItem();
            item.Value = Lookups.ResourceLookup.GetString(19986);
            return item;
        }

        private ListItem CreateDeviceOption15()
        {
            ListItem item = new ListItem();
            item.Value = Lookups.ResourceLookup.GetString(19994);
            return item;
        }

        private ListItem CreateDeviceOption16()
        {
            ListItem item = new ListItem();
            item.Value = Lookups.ResourceLookup.GetString(20002);
            return item;
        }

        /// <summary>
        /// Adds sixteen options in a fixed order: eleven from the CreateValueItem factories, then
        /// options 12 to 16 from this file. The position of each option in the list follows the
        /// order of these calls, so reordering them changes the option indexes.
        /// </summary>
        private void AddAudioDeviceOptions(ListItemCollection items)
        {
            items.Add(CreateValueItemOne());
            items.Add(CreateValueItemTwo());
            items.Add(CreateValueItemThree());
            items.Add(CreateValueItemFour());
            items.Add(CreateValueItemFive());
            items.Add(CreateValueItemSix());
            items.Add(CreateValueItemSeven());
            items.Add(CreateValueItemEight());
            items.Add(CreateValueItemNine());
            items.Add(CreateValueItemTen());
            items.Add(CreateValueItemEleven());
            items.Add(CreateDeviceOption12());
            items.Add(CreateDeviceOption13());
            items.Add(CreateDeviceOption14());
            items.Add(CreateDeviceOption15());
            items.Add(CreateDeviceOption16());
        }

        /// <summary>
        /// Creates the audio-device selector that BuildAudioDeviceTemplate places inside its
        /// sub-row.
        /// </summary>
        private ListBox BuildAudioDeviceListBox()
        {
            ListBox listBox = new ListBox();
            // The control is stored in the page member first, so the member refers to the same
            // instance that is later added to the template container.
            ListBoxAudioDevice = listBox;
            listBox.TemplateControl = this;
            // TemplateControl is set before the skin is applied, and the skin is applied before
            // ID, Width and the other properties. Values assigned afterwards replace whatever the
            // stylesheet skin set.
            listBox.ApplyStyleSheetSkin(this);
            listBox.ID = Lookups.ResourceLookup.GetString(20010);
            listBox.Width = new Unit(70d, UnitType.Pixel);
            // A single visible row with single selection renders as a one-line select that holds
            // at most one chosen option.
            listBox.Rows = 1;
            listBox.SelectionMode = ListSelectionMode.Single;
            AddAudioDeviceOptions(listBox.Items);
            return listBox;
        }

        /// <summary>
        /// Runs when the device sub-row instantiates its Content template. It adds the opening
        /// literal, the list box and the closing literal in that order, and that order is the order
        /// they render.
        /// </summary>
        private void BuildAudioDeviceTemplate(Control container)
        {
            IParserAccessor parser = container;
            parser.AddParsedSubObject(new LiteralControl(Lookups.ResourceLookup.GetString(20050)));
            // Each call builds a new ListBox and reassigns ListBoxAudioDevice. If the template is
            // instantiated more than once, the member refers to the most recent instance.
            parser.AddParsedSubObject(BuildAudioDeviceListBox());
            parser.AddParsedSubObject(new LiteralControl(Lookups.ResourceLookup.GetString(20114)));
        }

        /// <summary>
        /// Creates the first of the two audio sub-rows and stores it in ConfigSubRowAudioDevice.
        /// </summary>
        private usercontrols_config_configsubrowcontrol_ascx CreateAudioDeviceSubRow()
        {
            usercontrols_config_configsubrowcontrol_ascx subRow = new usercontrols_config_configsubrowcontrol_ascx();
            ConfigSubRowAudioDevice = subRow;
            // The template is assigned before InitializeAsUserControl, so the delegate is already
            // in place when the user control is set up against the page.
            subRow.Content = new CompiledTemplateBuilder(new BuildTemplateMethod(BuildAudioDeviceTemplate));
            subRow.InitializeAsUserControl(Page);
            // ID and Title come after initialization, and both are resource strings.
            subRow.ID = Lookups.ResourceLookup.GetString(20170);
            subRow.Title = Lookups.ResourceLookup.GetString(20220);
            return subRow;
        }

        private ListItem CreateInputOption1()
        {
            ListItem item = new ListItem();
            item.Value = Lookups.ResourceLookup.GetString(20248);
            return item;
        }

        private ListItem CreateInputOption2()
        {
            ListItem item = new ListItem();
            item.Value = Lookups.ResourceLookup.GetString(20254);
            return item;
        }

        private ListItem CreateInputOption3()
        {
            ListItem item = new ListItem();
            item.Value = Lookups.ResourceLookup.GetString(20260);
            return item;
        }

        private ListItem CreateInputOption4()
        {
            ListItem item = new ListItem();
            item.Value = Lookups.ResourceLookup.GetString(20266);
            return item;
        }

        private ListItem CreateInputOption5()
        {
            ListItem item = new ListItem();
            item.Value = Lookups.ResourceLookup.GetString(20272);
            return item;
        }

        private ListItem CreateInputOption6()
        {
            ListItem item = new ListItem();
            item.Value = Lookups.ResourceLookup.GetString(20278);
            return item;
        }

        private ListItem CreateInputOption7()
        {
            ListItem item = new ListItem();
            item.Value = Lookups.ResourceLookup.GetString(20284);
            return item;
        }

        private ListItem CreateInputOption8()
        {
            ListItem item = new ListItem();
            item.Value = Lookups.ResourceLookup.GetString(20290);
            return item;
        }

        private ListItem CreateInputOption9()
        {
            ListItem item = new ListItem();
            item.Value = Lookups.ResourceLookup.GetString(20296);
            return item;
        }

        private ListItem CreateInputOption10()
        {
            ListItem item = new ListItem();
            item.Value = Lookups.ResourceLookup.GetString(20302);
            return item;
        }

        private ListItem CreateInputOption11()
        {
            ListItem item = new ListItem();
            item.Value = Lookups.ResourceLookup.GetString(20308);
            return item;
        }

        private ListItem CreateInputOption12()
        {
            ListItem item = new ListItem();
            item.Value = Lookups.ResourceLookup.GetString(20316);
            return item;
        }

        private ListItem CreateInputOption13()
        {
            ListItem item = new ListItem();
            item.Value = Lookups.ResourceLookup.GetString(20324);
            return item;
        }

        private ListItem CreateInputOption14()
        {
            ListItem item = new ListItem();
            item.Value = Lookups.ResourceLookup.GetString(20332);
            return item;
        }

        private ListItem CreateInputOption15()
        {
            ListItem item = new ListItem();
            item.Value = Lookups.ResourceLookup.GetString(20340);
            return item;
        }

        private ListItem CreateInputOption16()
        {
            ListItem item = new ListItem();
            item.Value = Lookups.ResourceLookup.GetString(20348);
            return item;
        }

        /// <summary>
        /// Mirrors AddAudioDeviceOptions for the input selector, with sixteen options added in call
        /// order.
        /// </summary>
        private void AddAudioInputOptions(ListItemCollection items)
        {
            items.Add(CreateInputOption1());
            items.Add(CreateInputOption2());
            items.Add(CreateInputOption3());
            items.Add(CreateInputOption4());
            items.Add(CreateInputOption5());
            items.Add(CreateInputOption6());
            items.Add(CreateInputOption7());
            items.Add(CreateInputOption8());
            items.Add(CreateInputOption9());
            items.Add(CreateInputOption10());
            items.Add(CreateInputOption11());
            items.Add(CreateInputOption12());
            items.Add(CreateInputOption13());
            items.Add(CreateInputOption14());
            items.Add(CreateInputOption15());
            items.Add(CreateInputOption16());
        }

        /// <summary>
        /// Same construction order and settings as BuildAudioDeviceListBox: 70 pixels wide, one
        /// row, single selection. Only the target member, the ID key and the option set differ.
        /// </summary>
        private ListBox BuildAudioInputListBox()
        {
            ListBox listBox = new ListBox();
            ListBoxAudioInput = listBox;
            listBox.TemplateControl = this;
            listBox.ApplyStyleSheetSkin(this);
            listBox.ID = Lookups.ResourceLookup.GetString(20356);
            listBox.Width = new Unit(70d, UnitType.Pixel);
            listBox.Rows = 1;
            listBox.SelectionMode = ListSelectionMode.Single;
            AddAudioInputOptions(listBox.Items);
            return listBox;
        }

        /// <summary>
        /// Content template of the input sub-row: a literal, the input list box, then a literal.
        /// </summary>
        private void BuildAudioInputTemplate(Control container)
        {
            IParserAccessor parser = container;
            parser.AddParsedSubObject(new LiteralControl(Lookups.ResourceLookup.GetString(20394)));
            parser.AddParsedSubObject(BuildAudioInputListBox());
            parser.AddParsedSubObject(new LiteralControl(Lookups.ResourceLookup.GetString(20458)));
        }

        /// <summary>
        /// Second audio sub-row, stored in ConfigSubRowAudioInput.
        /// </summary>
        private usercontrols_config_configsubrowcontrol_ascx CreateAudioInputSubRow()
        {
            usercontrols_config_configsubrowcontrol_ascx subRow = new usercontrols_config_configsubrowcontrol_ascx();
            ConfigSubRowAudioInput = subRow;
            subRow.Content = new CompiledTemplateBuilder(new BuildTemplateMethod(BuildAudioInputTemplate));
            subRow.InitializeAsUserControl(Page);
            subRow.ID = Lookups.ResourceLookup.GetString(20514);
            subRow.Title = Lookups.ResourceLookup.GetString(20562);
            // Only this sub-row sets IsLastSubRow. It matches the order in
            // BuildAudioSubRowsTemplate, where the input sub-row is added after the device
            // sub-row. If the order changes, this flag should move with it.
            subRow.IsLastSubRow = true;
            return subRow;
        }

        /// <summary>
        /// Content template of the audio row. Literal fragments are interleaved with the device and
        /// input sub-rows, so the sub-rows appear in that order inside the row.
        /// </summary>
        private void BuildAudioSubRowsTemplate(Control container)
        {
            IParserAccessor parser = container;
            parser.AddParsedSubObject(new LiteralControl(Lookups.ResourceLookup.GetString(20588)));
            parser.AddParsedSubObject(CreateAudioDeviceSubRow());
            parser.AddParsedSubObject(new LiteralControl(Lookups.ResourceLookup.GetString(20636)));
            parser.AddParsedSubObject(CreateAudioInputSubRow());
            parser.AddParsedSubObject(new LiteralControl(Lookups.ResourceLookup.GetString(20684)));
        }

        /// <summary>
        /// Creates the row that holds both audio sub-rows and stores it in ConfigRowAudio. As with
        /// the sub-rows, Content is set before initialization, and ID and Title are set after it.
        /// </summary>
        private usercontrols_config_configrowcontrol_ascx CreateAudioRow()
        {
            usercontrols_config_configrowcontrol_ascx row = new usercontrols_config_configrowcontrol_ascx();
            ConfigRowAudio = row;
            row.Content = new CompiledTemplateBuilder(new BuildTemplateMethod(BuildAudioSubRowsTemplate));
            row.InitializeAsUserControl(Page);
            row.ID = Lookups.ResourceLookup.GetString(20724);
            row.Title = Lookups.ResourceLookup.GetString(20756);
            return row;
        }

        /// <summary>
        /// Content template of the audio tab. It places the row built by CreateVideoWithAudioRow
        /// first and the audio row second, separated by literal fragments.
        /// </summary>
        private void BuildAudioRowsTemplate(Control container)
        {
            IParserAccessor parser = container;
            parser.AddParsedSubObject(new LiteralControl(Lookups.ResourceLookup.GetString(20786)));
            parser.AddParsedSubObject(CreateVideoWithAudioRow());
            parser.AddParsedSubObject(new LiteralControl(Lookups.ResourceLookup.GetString(20818)));
            parser.AddParsedSubObject(CreateAudioRow());
            parser.AddParsedSubObject(new LiteralControl(Lookups.ResourceLookup.GetString(20850)));
        }

        /// <summary>
        /// Top of this branch of the tree. The tab's template creates the rows, and each row's
        /// template creates its sub-rows, so the nested controls are built only when each level
        /// instantiates its content.
        /// </summary>
        private usercontrols_config_configtabcontrol_ascx CreateAudioTab()
        {
            usercontrols_config_configtabcontrol_ascx tab = new usercontrols_config_configtabcontrol_ascx();
            ConfigTabAudio = tab;
            tab.Content = new CompiledTemplateBuilder(new BuildTemplateMethod(BuildAudioRowsTemplate));
            tab.InitializeAsUserControl(Page);
            tab.ID = Lookups.ResourceLookup.GetString(20874);
            // Unlike the rows, the tab takes a separate Tab string besides Title, and both come
            // from resource keys.
            tab.Tab = Lookups.ResourceLookup.GetString(20906);
            tab.Title = Lookups.ResourceLookup.GetString(20920);
            return tab;
        }

        /// <summary>
        /// Builds a row with no Content template and no ID, marked bold and given only a title.
        /// Unlike the other factories, it stores nothing in a page member, so callers can reach it
        /// only through the returned reference.
        /// </summary>
        private usercontrols_config_configrowcontrol_ascx CreateBoldAudioRow()
        {
            usercontrols_config_configrowcontrol_ascx row = new usercontrols_config_configrowcontrol_ascx();
            row.InitializeAsUserControl(Page);
            // IsBold is set after InitializeAsUserControl, in the same order the other factories
            // use for their properties.
            row.IsBold = true;
            row.Title = Lookups.ResourceLookup.GetString(20962);
            return row;
        }

        /// <summary>
        /// The CreateSelectOption factories build option items for another list in the same way as
        /// the audio option factories, with only Value set.
        /// </summary>
        private ListItem CreateSelectOption1()
        {
            ListItem item = new ListItem();
            item.Value = Lookups.ResourceLookup.GetString(20976);
            return item;
        }

        private ListItem CreateSelectOption2()
        {
            ListItem item = new ListItem();
            item.Value = Lookups.ResourceLookup.GetString(20982);
            return item;
        }

        private ListItem CreateSelectOption3()
        {
            ListItem item = new ListItem();
            item.Value = Lookups.ResourceLookup.GetString(20988);
            return item;
        }

        private ListItem CreateSelectOption4()
        {
            ListItem item = new ListItem();
            item.Value = Lookups.ResourceLookup.GetString(20994);
            return item;
        }

        private ListItem CreateSelectOption5()
        {
            ListItem item = new ListItem();
            item.Value = Lookups.ResourceLookup.GetString(21000);
            return item;
        }

        private ListItem CreateSelectOption6()
        {
            ListItem item = new ListItem();
            item.Value = Lookups.ResourceLookup.GetString(21006);
            return item;
        }

        private ListItem CreateSelectOption7()
        {
            ListItem item = new ListItem();
            item.Value = Lookups.ResourceLookup.GetString(21012);
            return item;
        }

        private ListItem CreateSelectOption8()
        {
            ListItem item = new ListItem();
            item.Value = Lookups.ResourceLookup.GetString(21018);
            return item;
        }

        /// <summary>
        /// The resource keys step by 6 up to option 8 and by 8 from option 9, so each key is
        /// written out separately rather than derived from the option number.
        /// </summary>
        private ListItem CreateSelectOption9()
        {
            ListItem item = new ListItem();
            item.Value = Lookups.ResourceLookup.GetString(21026);
            return item;
        }

        private ListItem CreateSelectOption10()
        {
            ListItem item = new ListItem();
            item.Value = Lookups.ResourceLookup.GetString(21034);
            return item;
        }
    }
}
