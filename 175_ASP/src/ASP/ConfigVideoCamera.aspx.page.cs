/*
 * Builds the control tree of the video camera configuration page. FrameworkInitialize sets the
 * master page and registers one content template, and that template adds the configuration tabs in
 * a fixed order, including a streaming tab whose rows come from nested template callbacks. Each
 * Build method creates a control, stores it in an inherited field where the page's own code reads
 * it, binds it to the page and sets its ID and texts from k7aGRMB5vy lookups by numeric key.
 * Literal markup fragments sit between the child controls, so the order of AddParsedSubObject
 * calls is the order of output.
 */
using System.Web.UI;
using System.Web.UI.WebControls;

namespace ASP
{
    public partial class panels_computer_assistants_videocamera_configvideocamera_aspx : global::Panels_Computer_Assistants_VideoCamera_ConfigVideoCamera
    {
        /// <summary>
        /// Creates the streaming port row. Its content comes from the C1HizGbUjl callback, which
        /// runs later, when the row instantiates its Content template, not during this call.
        /// </summary>
        private usercontrols_config_configrowcontrol_ascx BuildStreamingPortRow()
        {
            usercontrols_config_configrowcontrol_ascx row = new usercontrols_config_configrowcontrol_ascx();
            // The field is assigned before initialization, so the base page can read and set this
            // row once the tree exists.
            ConfigRowStreamingPort = row;
            row.Content = new CompiledTemplateBuilder(C1HizGbUjl);
            // Binds the control to this page before any of its properties are set.
            row.InitializeAsUserControl(Page);
            row.ID = Lookups.ResourceLookup.k7aGRMB5vy(38504);
            row.Title = Lookups.ResourceLookup.k7aGRMB5vy(38552);
            row.Subtitle = Lookups.ResourceLookup.k7aGRMB5vy(38584);
            return row;
        }

        /// <summary>
        /// Unlike the rows, the toggle has no content template; only its ID and its separate on and
        /// off labels are set.
        /// </summary>
        private usercontrols_config_boolcontrol_ascx BuildMjpegEnableToggle()
        {
            usercontrols_config_boolcontrol_ascx toggle = new usercontrols_config_boolcontrol_ascx();
            BoolStreamingMjpegEnablePorts = toggle;
            toggle.InitializeAsUserControl(Page);
            toggle.ID = Lookups.ResourceLookup.k7aGRMB5vy(38884);
            toggle.OnText = Lookups.ResourceLookup.k7aGRMB5vy(38946);
            toggle.OffText = Lookups.ResourceLookup.k7aGRMB5vy(38954);
            return toggle;
        }

        /// <summary>
        /// Template callback for the MJPEG sub row. It wraps the toggle between two literal
        /// fragments, and every time the template is instantiated a new toggle is built and
        /// reassigned to BoolStreamingMjpegEnablePorts.
        /// </summary>
        private void BuildMjpegEnableTemplate(Control container)
        {
            IParserAccessor parser = container;
            parser.AddParsedSubObject(new LiteralControl(Lookups.ResourceLookup.k7aGRMB5vy(38966)));
            parser.AddParsedSubObject(BuildMjpegEnableToggle());
            parser.AddParsedSubObject(new LiteralControl(Lookups.ResourceLookup.k7aGRMB5vy(39014)));
        }

        /// <summary>
        /// The sub row hosts the toggle through BuildMjpegEnableTemplate instead of holding it
        /// directly.
        /// </summary>
        private usercontrols_config_configsubrowcontrol_ascx BuildStreamingSubRow()
        {
            usercontrols_config_configsubrowcontrol_ascx subRow = new usercontrols_config_configsubrowcontrol_ascx();
            subRow.Content = new CompiledTemplateBuilder(BuildMjpegEnableTemplate);
            subRow.InitializeAsUserControl(Page);
            subRow.Title = Lookups.ResourceLookup.k7aGRMB5vy(39070);
            subRow.Subtitle = Lookups.ResourceLookup.k7aGRMB5vy(39120);
            // Set to true because this is the only sub row that BuildStreamingSubRowTemplate
            // places in the MJPEG row.
            subRow.IsLastSubRow = true;
            return subRow;
        }

        /// <summary>
        /// Middle level of the MJPEG nesting: the row, then this template, then the sub row, then
        /// BuildMjpegEnableTemplate, then the toggle.
        /// </summary>
        private void BuildStreamingSubRowTemplate(Control container)
        {
            IParserAccessor parser = container;
            parser.AddParsedSubObject(new LiteralControl(Lookups.ResourceLookup.k7aGRMB5vy(39352)));
            parser.AddParsedSubObject(BuildStreamingSubRow());
            parser.AddParsedSubObject(new LiteralControl(Lookups.ResourceLookup.k7aGRMB5vy(39400)));
        }

        /// <summary>
        /// Unlike the port, PRG and URL rows, this row gets no Subtitle. Its description comes from
        /// the sub row inside it.
        /// </summary>
        private usercontrols_config_configrowcontrol_ascx BuildMjpegEnableRow()
        {
            usercontrols_config_configrowcontrol_ascx row = new usercontrols_config_configrowcontrol_ascx();
            ConfigRowStreamingMjpegEnablePorts = row;
            row.Content = new CompiledTemplateBuilder(BuildStreamingSubRowTemplate);
            row.InitializeAsUserControl(Page);
            row.ID = Lookups.ResourceLookup.k7aGRMB5vy(39440);
            row.Title = Lookups.ResourceLookup.k7aGRMB5vy(39512);
            return row;
        }

        /// <summary>
        /// The editor is stored in PrgStreamingOverlay, and its description text is set through
        /// Desc.
        /// </summary>
        private usercontrols_config_prgeditcontrol_ascx BuildPrgOverlayEditor()
        {
            usercontrols_config_prgeditcontrol_ascx editor = new usercontrols_config_prgeditcontrol_ascx();
            PrgStreamingOverlay = editor;
            editor.InitializeAsUserControl(Page);
            editor.ID = Lookups.ResourceLookup.k7aGRMB5vy(39562);
            editor.Desc = Lookups.ResourceLookup.k7aGRMB5vy(39604);
            // Hides the editor's test button on this page.
            editor.HideTestButton = true;
            return editor;
        }

        private void BuildPrgRowTemplate(Control container)
        {
            IParserAccessor parser = container;
            parser.AddParsedSubObject(new LiteralControl(Lookups.ResourceLookup.k7aGRMB5vy(39650)));
            parser.AddParsedSubObject(BuildPrgOverlayEditor());
            parser.AddParsedSubObject(new LiteralControl(Lookups.ResourceLookup.k7aGRMB5vy(39698)));
        }

        /// <summary>
        /// The row gets no ID and no field. The page keeps a reference only to the editor inside
        /// it.
        /// </summary>
        private usercontrols_config_configrowcontrol_ascx BuildPrgRow()
        {
            usercontrols_config_configrowcontrol_ascx row = new usercontrols_config_configrowcontrol_ascx();
            row.Content = new CompiledTemplateBuilder(BuildPrgRowTemplate);
            row.InitializeAsUserControl(Page);
            row.Title = Lookups.ResourceLookup.k7aGRMB5vy(39738);
            row.Subtitle = Lookups.ResourceLookup.k7aGRMB5vy(39812);
            return row;
        }

        /// <summary>
        /// A plain TextBox, not a user control, so it is attached with TemplateControl and
        /// ApplyStyleSheetSkin instead of InitializeAsUserControl.
        /// </summary>
        private TextBox BuildStreamingUrlsTextBox()
        {
            TextBox textBox = new TextBox();
            TextBoxStreamingUrls = textBox;
            textBox.TemplateControl = this;
            textBox.ApplyStyleSheetSkin(this);
            textBox.ID = Lookups.ResourceLookup.k7aGRMB5vy(40002);
            // Multi-line mode. The next statement then adds one extra HTML attribute, with
            // looked-up name and value, through IAttributeAccessor.
            textBox.TextMode = TextBoxMode.MultiLine;
            ((IAttributeAccessor)textBox).SetAttribute(Lookups.ResourceLookup.k7aGRMB5vy(40046), Lookups.ResourceLookup.k7aGRMB5vy(40060));
            return textBox;
        }

        private void BuildStreamingUrlsTemplate(Control container)
        {
            IParserAccessor parser = container;
            parser.AddParsedSubObject(new LiteralControl(Lookups.ResourceLookup.k7aGRMB5vy(40138)));
            parser.AddParsedSubObject(BuildStreamingUrlsTextBox());
            parser.AddParsedSubObject(new LiteralControl(Lookups.ResourceLookup.k7aGRMB5vy(40186)));
        }

        /// <summary>
        /// Like the PRG row, this row has no ID or field. Page code reaches only
        /// TextBoxStreamingUrls.
        /// </summary>
        private usercontrols_config_configrowcontrol_ascx BuildStreamingUrlsRow()
        {
            usercontrols_config_configrowcontrol_ascx row = new usercontrols_config_configrowcontrol_ascx();
            row.Content = new CompiledTemplateBuilder(BuildStreamingUrlsTemplate);
            row.InitializeAsUserControl(Page);
            row.Title = Lookups.ResourceLookup.k7aGRMB5vy(40226);
            row.Subtitle = Lookups.ResourceLookup.k7aGRMB5vy(40258);
            return row;
        }

        /// <summary>
        /// Content of the streaming tab: the port, MJPEG enable, PRG overlay and URL rows in
        /// display order, each separated by literal markup. Moving a call moves that row on the
        /// page.
        /// </summary>
        private void BuildTabContentTemplate(Control container)
        {
            IParserAccessor parser = container;
            parser.AddParsedSubObject(new LiteralControl(Lookups.ResourceLookup.k7aGRMB5vy(40320)));
            parser.AddParsedSubObject(BuildStreamingPortRow());
            parser.AddParsedSubObject(new LiteralControl(Lookups.ResourceLookup.k7aGRMB5vy(40352)));
            parser.AddParsedSubObject(BuildMjpegEnableRow());
            parser.AddParsedSubObject(new LiteralControl(Lookups.ResourceLookup.k7aGRMB5vy(40384)));
            parser.AddParsedSubObject(BuildPrgRow());
            parser.AddParsedSubObject(new LiteralControl(Lookups.ResourceLookup.k7aGRMB5vy(40416)));
            parser.AddParsedSubObject(BuildStreamingUrlsRow());
            parser.AddParsedSubObject(new LiteralControl(Lookups.ResourceLookup.k7aGRMB5vy(40448)));
        }

        /// <summary>
        /// Builds the streaming tab. Its rows are created only when the tab instantiates
        /// BuildTabContentTemplate, not here.
        /// </summary>
        private usercontrols_config_configtabcontrol_ascx BuildConfigTabControl()
        {
            usercontrols_config_configtabcontrol_ascx tab = new usercontrols_config_configtabcontrol_ascx();
            ConfigTabStreaming = tab;
            tab.Content = new CompiledTemplateBuilder(BuildTabContentTemplate);
            tab.InitializeAsUserControl(Page);
            tab.ID = Lookups.ResourceLookup.k7aGRMB5vy(40472);
            // The Tab property takes a separate lookup from the ID.
            tab.Tab = Lookups.ResourceLookup.k7aGRMB5vy(40512);
            return tab;
        }

        private usercontrols_config_configtabfunctiondescriptioncontrol_ascx BuildFunctionDescription()
        {
            usercontrols_config_configtabfunctiondescriptioncontrol_ascx description = new usercontrols_config_configtabfunctiondescriptioncontrol_ascx();
            ConfigTabFunctionDesc = description;
            description.InitializeAsUserControl(Page);
            description.ID = Lookups.ResourceLookup.k7aGRMB5vy(40534);
            return description;
        }

        /// <summary>
        /// The restart buttons are stored in fields so the base page can show or hide them.
        /// </summary>
        private usercontrols_button_ascx BuildRestartConfirmedButton()
        {
            usercontrols_button_ascx button = new usercontrols_button_ascx();
            ButtonRestartVideoServerConfirmed = button;
            button.InitializeAsUserControl(Page);
            button.ID = Lookups.ResourceLookup.k7aGRMB5vy(40580);
            // Subscribing while the button is built lets a click posted back on this button reach
            // ButtonRestartVideoServerConfirmedClicked.
            button.Click += ButtonRestartVideoServerConfirmedClicked;
            return button;
        }

        private usercontrols_button_ascx BuildRestartNotConfirmedButton()
        {
            usercontrols_button_ascx button = new usercontrols_button_ascx();
            ButtonRestartVideoServerNotConfirmed = button;
            button.InitializeAsUserControl(Page);
            button.ID = Lookups.ResourceLookup.k7aGRMB5vy(40650);
            // The second button is wired the same way to its own handler.
            button.Click += ButtonRestartVideoServerNotConfirmedClicked;
            return button;
        }

        /// <summary>
        /// Body of the content placeholder: the tabs from the Create methods and rDDibYiMDp, then
        /// the streaming tab, the function description and the two restart buttons. Between the
        /// description and the confirmed button, the literal comes from
        /// CreateResourceBasedLiteralControl(0, 657, true), not from k7aGRMB5vy.
        /// </summary>
        private void BuildConfigTabsTemplate(Control container)
        {
            IParserAccessor parser = container;
            parser.AddParsedSubObject(new LiteralControl(Lookups.ResourceLookup.k7aGRMB5vy(40726)));
            parser.AddParsedSubObject(CreateConfigTabCommon());
            parser.AddParsedSubObject(new LiteralControl(Lookups.ResourceLookup.k7aGRMB5vy(40742)));
            parser.AddParsedSubObject(CreateConfigTabVisualisation());
            parser.AddParsedSubObject(new LiteralControl(Lookups.ResourceLookup.k7aGRMB5vy(40758)));
            parser.AddParsedSubObject(CreateConfigTabVideo());
            parser.AddParsedSubObject(new LiteralControl(Lookups.ResourceLookup.k7aGRMB5vy(40774)));
            parser.AddParsedSubObject(CreateAudioTab());
            parser.AddParsedSubObject(new LiteralControl(Lookups.ResourceLookup.k7aGRMB5vy(40790)));
            parser.AddParsedSubObject(CreateRecordingTabControl());
            parser.AddParsedSubObject(new LiteralControl(Lookups.ResourceLookup.k7aGRMB5vy(40806)));
            parser.AddParsedSubObject(CreateConfigTab());
            parser.AddParsedSubObject(new LiteralControl(Lookups.ResourceLookup.k7aGRMB5vy(40822)));
            parser.AddParsedSubObject(rDDibYiMDp());
            parser.AddParsedSubObject(new LiteralControl(Lookups.ResourceLookup.k7aGRMB5vy(40838)));
            parser.AddParsedSubObject(BuildConfigTabControl());
            parser.AddParsedSubObject(new LiteralControl(Lookups.ResourceLookup.k7aGRMB5vy(40854)));
            parser.AddParsedSubObject(BuildFunctionDescription());
            parser.AddParsedSubObject(CreateResourceBasedLiteralControl(0, 657, true));
            parser.AddParsedSubObject(BuildRestartConfirmedButton());
            parser.AddParsedSubObject(new LiteralControl(Lookups.ResourceLookup.k7aGRMB5vy(40870)));
            parser.AddParsedSubObject(BuildRestartNotConfirmedButton());
            parser.AddParsedSubObject(new LiteralControl(Lookups.ResourceLookup.k7aGRMB5vy(40894)));
        }

        /// <summary>
        /// The master page file is set first, during framework initialization, because ASP.NET
        /// applies the master before PreInit ends. Then BuildConfigTabsTemplate is registered under
        /// a looked-up placeholder name.
        /// </summary>
        private void InitializePageContent(panels_computer_assistants_videocamera_configvideocamera_aspx page)
        {
            page.MasterPageFile = Lookups.ResourceLookup.k7aGRMB5vy(40926);
            InitializeCulture();
            AddContentTemplate(Lookups.ResourceLookup.k7aGRMB5vy(40984), new CompiledTemplateBuilder(BuildConfigTabsTemplate));
            IParserAccessor parser = page;
            // A trailing literal is added to the page itself, outside the content template.
            parser.AddParsedSubObject(new LiteralControl(Lookups.ResourceLookup.k7aGRMB5vy(41024)));
        }

        /// <summary>
        /// The order matters: the string resource pointer is set before the content is registered,
        /// so that the CreateResourceBasedLiteralControl call in the template can read from it.
        /// </summary>
        protected override void FrameworkInitialize()
        {
            base.FrameworkInitialize();
            SetStringResourcePointer(StringResourcePointer, 0);
            InitializePageContent(this);
            AddWrappedFileDependencies(FileDependencies);
            // Turns on request validation, so posted form values and query values are checked when
            // they are read.
            Request.ValidateInput();
        }
    }
}
