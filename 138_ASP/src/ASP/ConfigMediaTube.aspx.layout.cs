/*
 * Builds the media tube configuration page's control tree by hand. There is one mixer tab, and
 * each config row wraps one program editor between two pieces of fixed literal markup. Each Create
 * method follows the same steps: construct a user control, store it in the page field the
 * code-behind reads, bind it to the page with InitializeAsUserControl, then set its ID and display
 * text from StringLookup.LookupTable.TeSlYeK2BU by number. Tab and row content is not built when
 * the control is created. The CompiledTemplateBuilder that wraps the matching Build method runs
 * only when the owning control instantiates its Content template, and only then is the nested
 * editor created and its field filled.
 */
using System.Web.UI;

namespace ASP
{
    public partial class panels_computer_media_config_configmediatube_aspx : global::Panels_Computer_Media_Config_ConfigMediaTube, System.Web.IHttpHandler
    {
        /// <summary>
        /// Template body of the mixer tab. Literal markup alternates with the mixer rows: seven
        /// literals around six rows. AddParsedSubObject appends children in call order, so the page
        /// renders them in exactly the order written here, and moving a line moves its markup with
        /// it. The row controls are created by these calls, when the template runs, and not before.
        /// </summary>
        private void BuildConfigTabContent(Control container)
        {
            // Control implements IParserAccessor explicitly, so the container is cast to that
            // interface to reach AddParsedSubObject; every Build method below uses the same cast.
            IParserAccessor parser = container;
            parser.AddParsedSubObject(new LiteralControl(StringLookup.LookupTable.TeSlYeK2BU(18526)));
            parser.AddParsedSubObject(CreateMixerPathRow());
            parser.AddParsedSubObject(new LiteralControl(StringLookup.LookupTable.TeSlYeK2BU(18558)));
            parser.AddParsedSubObject(CreateMixerVolumeRow());
            parser.AddParsedSubObject(new LiteralControl(StringLookup.LookupTable.TeSlYeK2BU(18590)));
            parser.AddParsedSubObject(CreateMixerBalanceRow());
            parser.AddParsedSubObject(new LiteralControl(StringLookup.LookupTable.TeSlYeK2BU(18622)));
            parser.AddParsedSubObject(CreateMixerToneRow());
            parser.AddParsedSubObject(new LiteralControl(StringLookup.LookupTable.TeSlYeK2BU(18654)));
            parser.AddParsedSubObject(CreateMixerPowerRow());
            parser.AddParsedSubObject(new LiteralControl(StringLookup.LookupTable.TeSlYeK2BU(18686)));
            parser.AddParsedSubObject(CreateMixerGotoConfigRow());
            parser.AddParsedSubObject(new LiteralControl(StringLookup.LookupTable.TeSlYeK2BU(18718)));
        }

        /// <summary>
        /// Creates the mixer tab and stores it in ConfigTabMixer first, so the field is set even
        /// before any of the tab's content exists. Content receives a delegate rather than
        /// ready-made children, so BuildConfigTabContent runs only when the tab instantiates that
        /// template. Content is assigned before InitializeAsUserControl, so the template is already
        /// in place when the tab is bound to the page.
        /// </summary>
        private usercontrols_config_configtabcontrol_ascx CreateConfigTab()
        {
            usercontrols_config_configtabcontrol_ascx tab = new usercontrols_config_configtabcontrol_ascx();
            ConfigTabMixer = tab;
            tab.Content = new CompiledTemplateBuilder(BuildConfigTabContent);
            tab.InitializeAsUserControl(Page);
            // ID and Tab are assigned after initialization. The ID is what FindControl and the
            // rendered client id are derived from, so changing this lookup number changes how the
            // tab is addressed.
            tab.ID = StringLookup.LookupTable.TeSlYeK2BU(18742);
            tab.Tab = StringLookup.LookupTable.TeSlYeK2BU(18774);
            return tab;
        }

        /// <summary>
        /// Builds the Play program editor and stores it in PrgEditPlay. Only
        /// BuildConfigRowPlayContent calls this method, so the field stays unset until the Play
        /// row's template runs. Each run of that template replaces the field with a new editor.
        /// </summary>
        private usercontrols_config_prgeditcontrol_ascx CreatePrgEditPlay()
        {
            usercontrols_config_prgeditcontrol_ascx editor = new usercontrols_config_prgeditcontrol_ascx();
            PrgEditPlay = editor;
            editor.InitializeAsUserControl(Page);
            editor.ID = StringLookup.LookupTable.TeSlYeK2BU(18788);
            // Desc is the only text set on the editor here; no Command value is given at creation.
            editor.Desc = StringLookup.LookupTable.TeSlYeK2BU(18814);
            return editor;
        }

        /// <summary>
        /// Template body of the Play row: literal, editor, literal. The editor sits between the two
        /// fixed pieces of markup, and reordering the three calls changes where it renders.
        /// </summary>
        private void BuildConfigRowPlayContent(Control container)
        {
            IParserAccessor parser = container;
            parser.AddParsedSubObject(new LiteralControl(StringLookup.LookupTable.TeSlYeK2BU(18834)));
            parser.AddParsedSubObject(CreatePrgEditPlay());
            parser.AddParsedSubObject(new LiteralControl(StringLookup.LookupTable.TeSlYeK2BU(18882)));
        }

        /// <summary>
        /// Creates the Play row and records it in ConfigRowPrgPlay. It hands the row
        /// BuildConfigRowPlayContent as its Content template, then initializes the row and sets ID,
        /// Title and Subtitle from the lookup table. Every row method below follows these same
        /// steps. Only the field, the Build method and the lookup numbers differ.
        /// </summary>
        private usercontrols_config_configrowcontrol_ascx CreateConfigRowPlay()
        {
            usercontrols_config_configrowcontrol_ascx row = new usercontrols_config_configrowcontrol_ascx();
            ConfigRowPrgPlay = row;
            row.Content = new CompiledTemplateBuilder(BuildConfigRowPlayContent);
            row.InitializeAsUserControl(Page);
            row.ID = StringLookup.LookupTable.TeSlYeK2BU(18922);
            row.Title = StringLookup.LookupTable.TeSlYeK2BU(18958);
            row.Subtitle = StringLookup.LookupTable.TeSlYeK2BU(18994);
            return row;
        }

        /// <summary>
        /// Stop editor, stored in PrgEditStop; it is created only when the Stop row's template
        /// runs, through BuildConfigRowStopContent.
        /// </summary>
        private usercontrols_config_prgeditcontrol_ascx CreatePrgEditStop()
        {
            usercontrols_config_prgeditcontrol_ascx editor = new usercontrols_config_prgeditcontrol_ascx();
            PrgEditStop = editor;
            editor.InitializeAsUserControl(Page);
            editor.ID = StringLookup.LookupTable.TeSlYeK2BU(19112);
            editor.Desc = StringLookup.LookupTable.TeSlYeK2BU(19138);
            return editor;
        }

        /// <summary>
        /// Template body of the Stop row, in the same literal, editor, literal order as the Play
        /// row.
        /// </summary>
        private void BuildConfigRowStopContent(Control container)
        {
            IParserAccessor parser = container;
            parser.AddParsedSubObject(new LiteralControl(StringLookup.LookupTable.TeSlYeK2BU(19158)));
            parser.AddParsedSubObject(CreatePrgEditStop());
            parser.AddParsedSubObject(new LiteralControl(StringLookup.LookupTable.TeSlYeK2BU(19206)));
        }

        /// <summary>
        /// Stop row, recorded in ConfigRowPrgStop before initialization. Its content comes from
        /// BuildConfigRowStopContent when the template is instantiated.
        /// </summary>
        private usercontrols_config_configrowcontrol_ascx CreateConfigRowStop()
        {
            usercontrols_config_configrowcontrol_ascx row = new usercontrols_config_configrowcontrol_ascx();
            ConfigRowPrgStop = row;
            row.Content = new CompiledTemplateBuilder(BuildConfigRowStopContent);
            row.InitializeAsUserControl(Page);
            row.ID = StringLookup.LookupTable.TeSlYeK2BU(19246);
            row.Title = StringLookup.LookupTable.TeSlYeK2BU(19282);
            row.Subtitle = StringLookup.LookupTable.TeSlYeK2BU(19318);
            return row;
        }

        /// <summary>
        /// Radio editor, stored in PrgEditRadio when BuildConfigRowRadioContent runs; before that
        /// the field is unset.
        /// </summary>
        private usercontrols_config_prgeditcontrol_ascx CreatePrgEditRadio()
        {
            usercontrols_config_prgeditcontrol_ascx editor = new usercontrols_config_prgeditcontrol_ascx();
            PrgEditRadio = editor;
            editor.InitializeAsUserControl(Page);
            editor.ID = StringLookup.LookupTable.TeSlYeK2BU(19632);
            editor.Desc = StringLookup.LookupTable.TeSlYeK2BU(19660);
            return editor;
        }

        /// <summary>
        /// Radio row content: the editor is placed between two literals, in call order.
        /// </summary>
        private void BuildConfigRowRadioContent(Control container)
        {
            IParserAccessor parser = container;
            parser.AddParsedSubObject(new LiteralControl(StringLookup.LookupTable.TeSlYeK2BU(19682)));
            parser.AddParsedSubObject(CreatePrgEditRadio());
            parser.AddParsedSubObject(new LiteralControl(StringLookup.LookupTable.TeSlYeK2BU(19730)));
        }

        /// <summary>
        /// Radio row, recorded in ConfigRowPrgRadio and given BuildConfigRowRadioContent as its
        /// template, then bound to the page and labelled from the lookup table.
        /// </summary>
        private usercontrols_config_configrowcontrol_ascx CreateConfigRowRadio()
        {
            usercontrols_config_configrowcontrol_ascx row = new usercontrols_config_configrowcontrol_ascx();
            ConfigRowPrgRadio = row;
            row.Content = new CompiledTemplateBuilder(BuildConfigRowRadioContent);
            row.InitializeAsUserControl(Page);
            row.ID = StringLookup.LookupTable.TeSlYeK2BU(19770);
            row.Title = StringLookup.LookupTable.TeSlYeK2BU(19808);
            row.Subtitle = StringLookup.LookupTable.TeSlYeK2BU(19830);
            return row;
        }

        /// <summary>
        /// Jukebox editor, stored in PrgEditJukebox. Like every editor here, it gets its ID and
        /// Desc only after InitializeAsUserControl.
        /// </summary>
        private usercontrols_config_prgeditcontrol_ascx CreatePrgEditJukebox()
        {
            usercontrols_config_prgeditcontrol_ascx editor = new usercontrols_config_prgeditcontrol_ascx();
            PrgEditJukebox = editor;
            editor.InitializeAsUserControl(Page);
            editor.ID = StringLookup.LookupTable.TeSlYeK2BU(19974);
            editor.Desc = StringLookup.LookupTable.TeSlYeK2BU(20006);
            return editor;
        }

        /// <summary>
        /// Jukebox row content; the literal, editor, literal order decides what the page renders
        /// around the editor.
        /// </summary>
        private void BuildConfigRowJukeboxContent(Control container)
        {
            IParserAccessor parser = container;
            parser.AddParsedSubObject(new LiteralControl(StringLookup.LookupTable.TeSlYeK2BU(20032)));
            parser.AddParsedSubObject(CreatePrgEditJukebox());
            parser.AddParsedSubObject(new LiteralControl(StringLookup.LookupTable.TeSlYeK2BU(20080)));
        }

        /// <summary>
        /// Jukebox row, recorded in ConfigRowPrgJukebox. Its editor is created later, through
        /// BuildConfigRowJukeboxContent.
        /// </summary>
        private usercontrols_config_configrowcontrol_ascx CreateConfigRowJukebox()
        {
            usercontrols_config_configrowcontrol_ascx row = new usercontrols_config_configrowcontrol_ascx();
            ConfigRowPrgJukebox = row;
            row.Content = new CompiledTemplateBuilder(BuildConfigRowJukeboxContent);
            row.InitializeAsUserControl(Page);
            row.ID = StringLookup.LookupTable.TeSlYeK2BU(20120);
            row.Title = StringLookup.LookupTable.TeSlYeK2BU(20162);
            row.Subtitle = StringLookup.LookupTable.TeSlYeK2BU(20184);
            return row;
        }

        /// <summary>
        /// Balance editor, stored in PrgEditBalance when the Balance row template is instantiated.
        /// </summary>
        private usercontrols_config_prgeditcontrol_ascx CreatePrgEditBalance()
        {
            usercontrols_config_prgeditcontrol_ascx editor = new usercontrols_config_prgeditcontrol_ascx();
            PrgEditBalance = editor;
            editor.InitializeAsUserControl(Page);
            editor.ID = StringLookup.LookupTable.TeSlYeK2BU(20336);
            editor.Desc = StringLookup.LookupTable.TeSlYeK2BU(20368);
            return editor;
        }

        /// <summary>
        /// Balance row content, built in the same three steps as the other rows.
        /// </summary>
        private void BuildConfigRowBalanceContent(Control container)
        {
            IParserAccessor parser = container;
            parser.AddParsedSubObject(new LiteralControl(StringLookup.LookupTable.TeSlYeK2BU(20400)));
            parser.AddParsedSubObject(CreatePrgEditBalance());
            parser.AddParsedSubObject(new LiteralControl(StringLookup.LookupTable.TeSlYeK2BU(20448)));
        }

        /// <summary>
        /// Balance row, recorded in ConfigRowPrgBalance with BuildConfigRowBalanceContent as its
        /// Content template.
        /// </summary>
        private usercontrols_config_configrowcontrol_ascx CreateConfigRowBalance()
        {
            usercontrols_config_configrowcontrol_ascx row = new usercontrols_config_configrowcontrol_ascx();
            ConfigRowPrgBalance = row;
            row.Content = new CompiledTemplateBuilder(BuildConfigRowBalanceContent);
            row.InitializeAsUserControl(Page);
            row.ID = StringLookup.LookupTable.TeSlYeK2BU(20488);
            row.Title = StringLookup.LookupTable.TeSlYeK2BU(20530);
            row.Subtitle = StringLookup.LookupTable.TeSlYeK2BU(20556);
            return row;
        }

        /// <summary>
        /// Bass editor, stored in PrgEditBass; the field is replaced each time the Bass row
        /// template runs.
        /// </summary>
        private usercontrols_config_prgeditcontrol_ascx CreatePrgEditBass()
        {
            usercontrols_config_prgeditcontrol_ascx editor = new usercontrols_config_prgeditcontrol_ascx();
            PrgEditBass = editor;
            editor.InitializeAsUserControl(Page);
            editor.ID = StringLookup.LookupTable.TeSlYeK2BU(20676);
            editor.Desc = StringLookup.LookupTable.TeSlYeK2BU(20702);
            return editor;
        }

        /// <summary>
        /// Bass row content: literal, editor, literal.
        /// </summary>
        private void BuildConfigRowBassContent(Control container)
        {
            IParserAccessor parser = container;
            parser.AddParsedSubObject(new LiteralControl(StringLookup.LookupTable.TeSlYeK2BU(20728)));
            parser.AddParsedSubObject(CreatePrgEditBass());
            parser.AddParsedSubObject(new LiteralControl(StringLookup.LookupTable.TeSlYeK2BU(20776)));
        }

        /// <summary>
        /// Bass row, recorded in ConfigRowPrgBass before its template or text is set.
        /// </summary>
        private usercontrols_config_configrowcontrol_ascx CreateConfigRowBass()
        {
            usercontrols_config_configrowcontrol_ascx row = new usercontrols_config_configrowcontrol_ascx();
            ConfigRowPrgBass = row;
            row.Content = new CompiledTemplateBuilder(BuildConfigRowBassContent);
            row.InitializeAsUserControl(Page);
            row.ID = StringLookup.LookupTable.TeSlYeK2BU(20816);
            row.Title = StringLookup.LookupTable.TeSlYeK2BU(20852);
            row.Subtitle = StringLookup.LookupTable.TeSlYeK2BU(20872);
            return row;
        }

        /// <summary>
        /// Middle editor, stored in PrgEditMiddle and created only by BuildConfigRowMiddleContent.
        /// </summary>
        private usercontrols_config_prgeditcontrol_ascx CreatePrgEditMiddle()
        {
            usercontrols_config_prgeditcontrol_ascx editor = new usercontrols_config_prgeditcontrol_ascx();
            PrgEditMiddle = editor;
            editor.InitializeAsUserControl(Page);
            editor.ID = StringLookup.LookupTable.TeSlYeK2BU(20992);
            editor.Desc = StringLookup.LookupTable.TeSlYeK2BU(21022);
            return editor;
        }

        /// <summary>
        /// Middle row content, appended in call order like the others.
        /// </summary>
        private void BuildConfigRowMiddleContent(Control container)
        {
            IParserAccessor parser = container;
            parser.AddParsedSubObject(new LiteralControl(StringLookup.LookupTable.TeSlYeK2BU(21052)));
            parser.AddParsedSubObject(CreatePrgEditMiddle());
            parser.AddParsedSubObject(new LiteralControl(StringLookup.LookupTable.TeSlYeK2BU(21100)));
        }

        /// <summary>
        /// Middle row, recorded in ConfigRowPrgMiddle and bound to the page before its ID, Title
        /// and Subtitle are set.
        /// </summary>
        private usercontrols_config_configrowcontrol_ascx CreateConfigRowMiddle()
        {
            usercontrols_config_configrowcontrol_ascx row = new usercontrols_config_configrowcontrol_ascx();
            ConfigRowPrgMiddle = row;
            row.Content = new CompiledTemplateBuilder(BuildConfigRowMiddleContent);
            row.InitializeAsUserControl(Page);
            row.ID = StringLookup.LookupTable.TeSlYeK2BU(21140);
            row.Title = StringLookup.LookupTable.TeSlYeK2BU(21180);
            row.Subtitle = StringLookup.LookupTable.TeSlYeK2BU(21204);
            return row;
        }

        /// <summary>
        /// Trebles editor, stored in PrgEditTrebles when the Trebles row template runs.
        /// </summary>
        private usercontrols_config_prgeditcontrol_ascx CreatePrgEditTrebles()
        {
            usercontrols_config_prgeditcontrol_ascx editor = new usercontrols_config_prgeditcontrol_ascx();
            PrgEditTrebles = editor;
            editor.InitializeAsUserControl(Page);
            editor.ID = StringLookup.LookupTable.TeSlYeK2BU(21324);
            editor.Desc = StringLookup.LookupTable.TeSlYeK2BU(21356);
            return editor;
        }

        /// <summary>
        /// Trebles row content; the editor is placed between two lookup literals.
        /// </summary>
        private void BuildConfigRowTreblesContent(Control container)
        {
            IParserAccessor parser = container;
            parser.AddParsedSubObject(new LiteralControl(StringLookup.LookupTable.TeSlYeK2BU(21388)));
            parser.AddParsedSubObject(CreatePrgEditTrebles());
            parser.AddParsedSubObject(new LiteralControl(StringLookup.LookupTable.TeSlYeK2BU(21436)));
        }

        /// <summary>
        /// Trebles row, recorded in ConfigRowPrgTrebles with BuildConfigRowTreblesContent as its
        /// template.
        /// </summary>
        private usercontrols_config_configrowcontrol_ascx CreateConfigRowTrebles()
        {
            usercontrols_config_configrowcontrol_ascx row = new usercontrols_config_configrowcontrol_ascx();
            ConfigRowPrgTrebles = row;
            row.Content = new CompiledTemplateBuilder(BuildConfigRowTreblesContent);
            row.InitializeAsUserControl(Page);
            row.ID = StringLookup.LookupTable.TeSlYeK2BU(21476);
            row.Title = StringLookup.LookupTable.TeSlYeK2BU(21518);
            row.Subtitle = StringLookup.LookupTable.TeSlYeK2BU(21544);
            return row;
        }

        /// <summary>
        /// Volume editor, stored in PrgEditVolume; it is created only once the Volume row
        /// instantiates its content.
        /// </summary>
        private usercontrols_config_prgeditcontrol_ascx CreatePrgEditVolume()
        {
            usercontrols_config_prgeditcontrol_ascx editor = new usercontrols_config_prgeditcontrol_ascx();
            PrgEditVolume = editor;
            editor.InitializeAsUserControl(Page);
            editor.ID = StringLookup.LookupTable.TeSlYeK2BU(21664);
            editor.Desc = StringLookup.LookupTable.TeSlYeK2BU(21694);
            return editor;
        }

        /// <summary>
        /// Volume row content, which closes the sequence of program rows built here.
        /// </summary>
        private void BuildConfigRowVolumeContent(Control container)
        {
            IParserAccessor parser = container;
            parser.AddParsedSubObject(new LiteralControl(StringLookup.LookupTable.TeSlYeK2BU(21724)));
            parser.AddParsedSubObject(CreatePrgEditVolume());
            parser.AddParsedSubObject(new LiteralControl(StringLookup.LookupTable.TeSlYeK2BU(21772)));
        }

        /// <summary>
        /// Volume row, recorded in ConfigRowPrgVolume, given BuildConfigRowVolumeContent as its
        /// Content template, then initialized and labelled from the lookup table.
        /// </summary>
        private usercontrols_config_configrowcontrol_ascx CreateConfigRowVolume()
        {
            usercontrols_config_configrowcontrol_ascx row = new usercontrols_config_configrowcontrol_ascx();
            ConfigRowPrgVolume = row;
            row.Content = new CompiledTemplateBuilder(BuildConfigRowVolumeContent);
            row.InitializeAsUserControl(Page);
            row.ID = StringLookup.LookupTable.TeSlYeK2BU(21812);
            row.Title = StringLookup.LookupTable.TeSlYeK2BU(21852);
            row.Subtitle = StringLookup.LookupTable.TeSlYeK2BU(21876);
            return row;
        }
    }
}
