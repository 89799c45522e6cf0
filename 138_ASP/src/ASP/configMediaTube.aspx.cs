/*
 * Builds a settings page's control tree in code. Create methods construct one control, store most
 * of them in a page field, and take IDs and texts from StringLookup.LookupTable.TeSlYeK2BU. Build
 * methods receive a container and append markup literals and those controls in render order. Tabs
 * and rows get their inner content as a CompiledTemplateBuilder wrapping another Build method, so
 * nesting runs tab, then rows, then inputs; the sounds row goes one level deeper through an
 * UpdatePanel. Because every Build call runs its Create methods again, a field always points at
 * the instance from the most recent template instantiation.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;

namespace ASP
{
    public partial class panels_computer_media_config_configmediatube_aspx : global::Panels_Computer_Media_Config_ConfigMediaTube, IHttpHandler
    {
        /// <summary>
        /// Template callback for the programs tab: ten literal fragments alternate with nine row
        /// controls, starting and ending with a literal. Each row comes from its own call
        /// (D6rU5m8J3l through ggSUkBoDm4). The order of AddParsedSubObject calls is the order the
        /// rows render in.
        /// </summary>
        private void BuildProgramsTabContent(Control container)
        {
            // AddParsedSubObject is reached through IParserAccessor, the same path a parsed page
            // uses. It appends to the container's Controls in call order.
            IParserAccessor parser = container;
            parser.AddParsedSubObject(new LiteralControl(StringLookup.LookupTable.TeSlYeK2BU(21996)));
            usercontrols_config_configrowcontrol_ascx firstRow = D6rU5m8J3l();
            parser.AddParsedSubObject(firstRow);
            parser.AddParsedSubObject(new LiteralControl(StringLookup.LookupTable.TeSlYeK2BU(22028)));
            usercontrols_config_configrowcontrol_ascx secondRow = RVaURc0aTs();
            parser.AddParsedSubObject(secondRow);
            parser.AddParsedSubObject(new LiteralControl(StringLookup.LookupTable.TeSlYeK2BU(22060)));
            usercontrols_config_configrowcontrol_ascx thirdRow = dviUwtcCtA();
            parser.AddParsedSubObject(thirdRow);
            parser.AddParsedSubObject(new LiteralControl(StringLookup.LookupTable.TeSlYeK2BU(22092)));
            usercontrols_config_configrowcontrol_ascx fourthRow = UopUKr2Eht();
            parser.AddParsedSubObject(fourthRow);
            parser.AddParsedSubObject(new LiteralControl(StringLookup.LookupTable.TeSlYeK2BU(22124)));
            usercontrols_config_configrowcontrol_ascx fifthRow = GtNUmlqJoh();
            parser.AddParsedSubObject(fifthRow);
            parser.AddParsedSubObject(new LiteralControl(StringLookup.LookupTable.TeSlYeK2BU(22156)));
            usercontrols_config_configrowcontrol_ascx sixthRow = yHuUYAIApv();
            parser.AddParsedSubObject(sixthRow);
            parser.AddParsedSubObject(new LiteralControl(StringLookup.LookupTable.TeSlYeK2BU(22188)));
            usercontrols_config_configrowcontrol_ascx seventhRow = dXdUq7EEvU();
            parser.AddParsedSubObject(seventhRow);
            parser.AddParsedSubObject(new LiteralControl(StringLookup.LookupTable.TeSlYeK2BU(22220)));
            usercontrols_config_configrowcontrol_ascx eighthRow = ruVU8GTHn5();
            parser.AddParsedSubObject(eighthRow);
            parser.AddParsedSubObject(new LiteralControl(StringLookup.LookupTable.TeSlYeK2BU(22252)));
            usercontrols_config_configrowcontrol_ascx ninthRow = ggSUkBoDm4();
            parser.AddParsedSubObject(ninthRow);
            parser.AddParsedSubObject(new LiteralControl(StringLookup.LookupTable.TeSlYeK2BU(22284)));
        }

        /// <summary>
        /// Creates the programs tab and stores it in ConfigTabPrograms before it is configured.
        /// BuildProgramsTabContent does not run here; CompiledTemplateBuilder calls it only when
        /// the tab instantiates its Content template into a container.
        /// </summary>
        private usercontrols_config_configtabcontrol_ascx CreateProgramsTab()
        {
            usercontrols_config_configtabcontrol_ascx tab = new usercontrols_config_configtabcontrol_ascx();
            ConfigTabPrograms = tab;
            tab.Content = new CompiledTemplateBuilder(new BuildTemplateMethod(BuildProgramsTabContent));
            // Sets the new instance up as a user control of the current page, as it would be when
            // loaded from markup. ID and Tab are assigned afterwards.
            tab.InitializeAsUserControl(Page);
            tab.ID = StringLookup.LookupTable.TeSlYeK2BU(22308);
            tab.Tab = StringLookup.LookupTable.TeSlYeK2BU(22346);
            return tab;
        }

        /// <summary>
        /// Placeholder kept in PlaceHolderExternalSources so code in the page class can add
        /// per-source controls to it at run time. Its content starts empty here.
        /// </summary>
        private PlaceHolder CreateExternalSourcesPlaceholder()
        {
            PlaceHolder placeHolder = new PlaceHolder();
            PlaceHolderExternalSources = placeHolder;
            // Binds the placeholder to this page as its template control, so paths and names
            // resolve against the page.
            placeHolder.TemplateControl = this;
            placeHolder.ID = StringLookup.LookupTable.TeSlYeK2BU(22368);
            return placeHolder;
        }

        /// <summary>
        /// The create-source button is a user control, not a WebControls.Button. It gets Width and
        /// Height as plain numbers and a Color text from the lookup, and raises Click like a normal
        /// button.
        /// </summary>
        private usercontrols_button_ascx CreateNewSourceButton()
        {
            usercontrols_button_ascx button = new usercontrols_button_ascx();
            ButtonCreateNewExternalSource = button;
            button.InitializeAsUserControl(Page);
            button.ID = StringLookup.LookupTable.TeSlYeK2BU(22424);
            button.Width = 180;
            button.Height = 40;
            button.Text = StringLookup.LookupTable.TeSlYeK2BU(22486);
            button.Color = StringLookup.LookupTable.TeSlYeK2BU(22522);
            // A click on this button runs ButtonCreateNewExternalSourceClicked on this page during
            // postback event handling. The handler is attached each time the button is created.
            button.Click += new EventHandler(ButtonCreateNewExternalSourceClicked);
            return button;
        }

        /// <summary>
        /// Template callback for the add-source row: a literal, the create-source button, then a
        /// closing literal.
        /// </summary>
        private void BuildCreateNewSourceContent(Control container)
        {
            IParserAccessor parser = container;
            parser.AddParsedSubObject(new LiteralControl(StringLookup.LookupTable.TeSlYeK2BU(22538)));
            usercontrols_button_ascx newSourceButton = CreateNewSourceButton();
            parser.AddParsedSubObject(newSourceButton);
            parser.AddParsedSubObject(new LiteralControl(StringLookup.LookupTable.TeSlYeK2BU(22688)));
        }

        /// <summary>
        /// Row that holds the create-source button, stored in ConfigRowAddExternalSource. The
        /// button only exists once this row instantiates its Content template.
        /// </summary>
        private usercontrols_config_configrowcontrol_ascx CreateAddSourceRow()
        {
            usercontrols_config_configrowcontrol_ascx row = new usercontrols_config_configrowcontrol_ascx();
            ConfigRowAddExternalSource = row;
            row.Content = new CompiledTemplateBuilder(new BuildTemplateMethod(BuildCreateNewSourceContent));
            row.InitializeAsUserControl(Page);
            row.ID = StringLookup.LookupTable.TeSlYeK2BU(22776);
            row.Title = StringLookup.LookupTable.TeSlYeK2BU(22832);
            return row;
        }

        /// <summary>
        /// Plain postback button, stored in ButtonRefreshSources, whose click runs
        /// ButtonRefreshSourcesClicked.
        /// </summary>
        private Button CreateRefreshSourcesButton()
        {
            Button button = new Button();
            ButtonRefreshSources = button;
            button.TemplateControl = this;
            // The stylesheet skin is applied before any property is set here, so the values
            // assigned below override the skin's values.
            button.ApplyStyleSheetSkin(this);
            button.ID = StringLookup.LookupTable.TeSlYeK2BU(22858);
            // Adds one raw HTML attribute to the rendered element; both the attribute name and the
            // value come from the lookup table.
            button.Attributes[StringLookup.LookupTable.TeSlYeK2BU(22902)] = StringLookup.LookupTable.TeSlYeK2BU(22916);
            button.Click += new EventHandler(ButtonRefreshSourcesClicked);
            return button;
        }

        /// <summary>
        /// Template callback for the external-sources tab. Its content renders in a fixed order:
        /// the sources placeholder first, then the add-source row, then the refresh button, each
        /// separated by literal markup.
        /// </summary>
        private void BuildExternalSourcesContent(Control container)
        {
            IParserAccessor parser = container;
            parser.AddParsedSubObject(new LiteralControl(StringLookup.LookupTable.TeSlYeK2BU(22944)));
            PlaceHolder sourcesPlaceHolder = CreateExternalSourcesPlaceholder();
            parser.AddParsedSubObject(sourcesPlaceHolder);
            parser.AddParsedSubObject(new LiteralControl(StringLookup.LookupTable.TeSlYeK2BU(22976)));
            usercontrols_config_configrowcontrol_ascx addSourceRow = CreateAddSourceRow();
            parser.AddParsedSubObject(addSourceRow);
            parser.AddParsedSubObject(new LiteralControl(StringLookup.LookupTable.TeSlYeK2BU(23008)));
            Button refreshButton = CreateRefreshSourcesButton();
            parser.AddParsedSubObject(refreshButton);
            parser.AddParsedSubObject(new LiteralControl(StringLookup.LookupTable.TeSlYeK2BU(23040)));
        }

        /// <summary>
        /// Same pattern as CreateExternalSourcesTab's sibling CreateProgramsTab: store the tab in
        /// ConfigTabExternalSources, then attach its content builder and initialize it under Page.
        /// </summary>
        private usercontrols_config_configtabcontrol_ascx CreateExternalSourcesTab()
        {
            usercontrols_config_configtabcontrol_ascx tab = new usercontrols_config_configtabcontrol_ascx();
            ConfigTabExternalSources = tab;
            tab.Content = new CompiledTemplateBuilder(new BuildTemplateMethod(BuildExternalSourcesContent));
            tab.InitializeAsUserControl(Page);
            tab.ID = StringLookup.LookupTable.TeSlYeK2BU(23064);
            tab.Tab = StringLookup.LookupTable.TeSlYeK2BU(23116);
            return tab;
        }

        /// <summary>
        /// Creates the on/off control and stores it in BoolAnnounceActive, giving page code access
        /// to its state. Only an ID is set; the control gets no title here.
        /// </summary>
        private usercontrols_config_boolcontrol_ascx CreateAnnounceActiveBoolRow()
        {
            usercontrols_config_boolcontrol_ascx bol = new usercontrols_config_boolcontrol_ascx();
            BoolAnnounceActive = bol;
            bol.InitializeAsUserControl(Page);
            bol.ID = StringLookup.LookupTable.TeSlYeK2BU(23150);
            return bol;
        }

        /// <summary>
        /// Template callback placing the on/off control between two literals inside the announce
        /// row.
        /// </summary>
        private void BuildAnnounceActiveContent(Control container)
        {
            IParserAccessor parser = container;
            parser.AddParsedSubObject(new LiteralControl(StringLookup.LookupTable.TeSlYeK2BU(23190)));
            usercontrols_config_boolcontrol_ascx announceBool = CreateAnnounceActiveBoolRow();
            parser.AddParsedSubObject(announceBool);
            parser.AddParsedSubObject(new LiteralControl(StringLookup.LookupTable.TeSlYeK2BU(23238)));
        }

        /// <summary>
        /// The announce row is stored in ConfigRowAnnounceActive and, unlike the gain rows, sets an
        /// ID, a Title and a Subtitle.
        /// </summary>
        private usercontrols_config_configrowcontrol_ascx CreateAnnounceActiveRow()
        {
            usercontrols_config_configrowcontrol_ascx row = new usercontrols_config_configrowcontrol_ascx();
            ConfigRowAnnounceActive = row;
            row.Content = new CompiledTemplateBuilder(new BuildTemplateMethod(BuildAnnounceActiveContent));
            row.InitializeAsUserControl(Page);
            row.ID = StringLookup.LookupTable.TeSlYeK2BU(23278);
            row.Title = StringLookup.LookupTable.TeSlYeK2BU(23328);
            row.Subtitle = StringLookup.LookupTable.TeSlYeK2BU(23354);
            return row;
        }

        /// <summary>
        /// Text box for the sound gain, kept in TextBoxSoundGain. Only its width is set here; this
        /// code gives it no value and no validation.
        /// </summary>
        private TextBox CreateSoundGainTextBox()
        {
            TextBox tb = new TextBox();
            TextBoxSoundGain = tb;
            tb.TemplateControl = this;
            tb.ApplyStyleSheetSkin(this);
            tb.ID = StringLookup.LookupTable.TeSlYeK2BU(23444);
            // Unit.Pixel(50) renders as a 50px width in the style attribute.
            tb.Width = Unit.Pixel(50);
            return tb;
        }

        /// <summary>
        /// Template callback placing the sound-gain text box between two literals.
        /// </summary>
        private void BuildSoundGainContent(Control container)
        {
            IParserAccessor parser = container;
            parser.AddParsedSubObject(new LiteralControl(StringLookup.LookupTable.TeSlYeK2BU(23480)));
            TextBox soundGainBox = CreateSoundGainTextBox();
            parser.AddParsedSubObject(soundGainBox);
            parser.AddParsedSubObject(new LiteralControl(StringLookup.LookupTable.TeSlYeK2BU(23528)));
        }

        /// <summary>
        /// The sound-gain row is not stored in a field and gets no ID here. ASP.NET assigns an
        /// automatic ID if one is needed, so page code reaches the input through TextBoxSoundGain,
        /// not through the row.
        /// </summary>
        private usercontrols_config_configrowcontrol_ascx CreateSoundGainRow()
        {
            usercontrols_config_configrowcontrol_ascx row = new usercontrols_config_configrowcontrol_ascx();
            row.Content = new CompiledTemplateBuilder(new BuildTemplateMethod(BuildSoundGainContent));
            row.InitializeAsUserControl(Page);
            row.Title = StringLookup.LookupTable.TeSlYeK2BU(23568);
            row.Subtitle = StringLookup.LookupTable.TeSlYeK2BU(23622);
            return row;
        }

        /// <summary>
        /// Voice-gain counterpart of CreateSoundGainTextBox: it is stored in TextBoxVoiceGain, has
        /// its own ID and is 50 pixels wide.
        /// </summary>
        private TextBox CreateVoiceGainTextBox()
        {
            TextBox tb = new TextBox();
            TextBoxVoiceGain = tb;
            tb.TemplateControl = this;
            tb.ApplyStyleSheetSkin(this);
            tb.ID = StringLookup.LookupTable.TeSlYeK2BU(23766);
            tb.Width = Unit.Pixel(50);
            return tb;
        }

        private void BuildVoiceGainContent(Control container)
        {
            IParserAccessor parser = container;
            parser.AddParsedSubObject(new LiteralControl(StringLookup.LookupTable.TeSlYeK2BU(23802)));
            TextBox voiceGainBox = CreateVoiceGainTextBox();
            parser.AddParsedSubObject(voiceGainBox);
            parser.AddParsedSubObject(new LiteralControl(StringLookup.LookupTable.TeSlYeK2BU(23850)));
        }

        /// <summary>
        /// Like CreateSoundGainRow, this row keeps no field reference and no explicit ID. It only
        /// frames the voice-gain text box with a title and a subtitle.
        /// </summary>
        private usercontrols_config_configrowcontrol_ascx CreateVoiceGainRow()
        {
            usercontrols_config_configrowcontrol_ascx row = new usercontrols_config_configrowcontrol_ascx();
            row.Content = new CompiledTemplateBuilder(new BuildTemplateMethod(BuildVoiceGainContent));
            row.InitializeAsUserControl(Page);
            row.Title = StringLookup.LookupTable.TeSlYeK2BU(23890);
            row.Subtitle = StringLookup.LookupTable.TeSlYeK2BU(23942);
            return row;
        }

        /// <summary>
        /// File picker stored in FileUploadSounds. The selected file is read from this control on
        /// the postback that submits it.
        /// </summary>
        private FileUpload CreateSoundsFileUpload()
        {
            FileUpload upload = new FileUpload();
            FileUploadSounds = upload;
            upload.TemplateControl = this;
            upload.ApplyStyleSheetSkin(this);
            upload.ID = StringLookup.LookupTable.TeSlYeK2BU(24086);
            return upload;
        }

        /// <summary>
        /// Upload submit button stored in ButtonFileUploadSounds, sized 105 by 25 pixels, with one
        /// extra HTML attribute. Its click runs ButtonFileUploadSoundsClicked.
        /// </summary>
        private Button CreateSoundsUploadButton()
        {
            Button submitButton = new Button();
            ButtonFileUploadSounds = submitButton;
            submitButton.TemplateControl = this;
            submitButton.ApplyStyleSheetSkin(this);
            submitButton.ID = StringLookup.LookupTable.TeSlYeK2BU(24122);
            submitButton.Text = StringLookup.LookupTable.TeSlYeK2BU(24170);
            submitButton.Width = Unit.Pixel(105);
            submitButton.Height = Unit.Pixel(25);
            submitButton.Attributes[StringLookup.LookupTable.TeSlYeK2BU(24192)] = StringLookup.LookupTable.TeSlYeK2BU(24206);
            submitButton.Click += new EventHandler(ButtonFileUploadSoundsClicked);
            return submitButton;
        }

        /// <summary>
        /// Label stored in LabelFileUploadSounds. It starts with no text and carries one extra HTML
        /// attribute.
        /// </summary>
        private Label CreateSoundsUploadLabel()
        {
            Label label = new Label();
            LabelFileUploadSounds = label;
            label.TemplateControl = this;
            label.ApplyStyleSheetSkin(this);
            label.ID = StringLookup.LookupTable.TeSlYeK2BU(24234);
            label.Attributes[StringLookup.LookupTable.TeSlYeK2BU(24280)] = StringLookup.LookupTable.TeSlYeK2BU(24294);
            return label;
        }

        /// <summary>
        /// Validator stored in RegularExpressionValidatorFileUploadSounds. It checks the text of
        /// the control named by ControlToValidate against ValidationExpression and shows
        /// ErrorMessage on a mismatch.
        /// </summary>
        private RegularExpressionValidator CreateSoundsFileValidator()
        {
            RegularExpressionValidator validate = new RegularExpressionValidator();
            RegularExpressionValidatorFileUploadSounds = validate;
            validate.TemplateControl = this;
            validate.ApplyStyleSheetSkin(this);
            validate.ID = StringLookup.LookupTable.TeSlYeK2BU(24316);
            validate.ErrorMessage = StringLookup.LookupTable.TeSlYeK2BU(24404);
            validate.ValidationExpression = StringLookup.LookupTable.TeSlYeK2BU(24510);
            // ControlToValidate is matched by ID within the same naming container, so this name
            // must match a control created in the same template. An empty value passes a
            // RegularExpressionValidator; only a RequiredFieldValidator rejects it.
            validate.ControlToValidate = StringLookup.LookupTable.TeSlYeK2BU(24560);
            return validate;
        }

        /// <summary>
        /// Template callback for the UpdatePanel's content. Five literals are interleaved with the
        /// file picker, the submit button, the result label and the validator, in that render
        /// order.
        /// </summary>
        private void BuildSoundsUploadContent(Control container)
        {
            IParserAccessor parser = container;
            parser.AddParsedSubObject(new LiteralControl(StringLookup.LookupTable.TeSlYeK2BU(24596)));
            FileUpload upload = CreateSoundsFileUpload();
            parser.AddParsedSubObject(upload);
            parser.AddParsedSubObject(new LiteralControl(StringLookup.LookupTable.TeSlYeK2BU(24652)));
            Button submitButton = CreateSoundsUploadButton();
            parser.AddParsedSubObject(submitButton);
            parser.AddParsedSubObject(new LiteralControl(StringLookup.LookupTable.TeSlYeK2BU(24708)));
            Label label = CreateSoundsUploadLabel();
            parser.AddParsedSubObject(label);
            parser.AddParsedSubObject(new LiteralControl(StringLookup.LookupTable.TeSlYeK2BU(24840)));
            RegularExpressionValidator validate = CreateSoundsFileValidator();
            parser.AddParsedSubObject(validate);
            parser.AddParsedSubObject(new LiteralControl(StringLookup.LookupTable.TeSlYeK2BU(24896)));
        }

        /// <summary>
        /// A PostBackTrigger makes the control it names post the whole page instead of sending an
        /// asynchronous partial update. A FileUpload can only deliver its file through a full
        /// postback.
        /// </summary>
        private PostBackTrigger CreateUploadPostBackTrigger()
        {
            PostBackTrigger trigger = new PostBackTrigger();
            trigger.ControlID = StringLookup.LookupTable.TeSlYeK2BU(24946);
            return trigger;
        }

        /// <summary>
        /// Adds the single upload trigger to the panel's trigger collection.
        /// </summary>
        private void AddPostBackTriggers(UpdatePanelTriggerCollection triggers)
        {
            PostBackTrigger trigger = CreateUploadPostBackTrigger();
            triggers.Add(trigger);
        }

        /// <summary>
        /// UpdatePanel stored in UpdatePanelFileUpload, wrapping the upload controls.
        /// </summary>
        private UpdatePanel CreateSoundsUpdatePanel()
        {
            UpdatePanel panel = new UpdatePanel();
            UpdatePanelFileUpload = panel;
            panel.TemplateControl = this;
            // The panel builds its content through ContentTemplate, so the upload controls are
            // created when the panel instantiates that template, not by this method.
            panel.ContentTemplate = new CompiledTemplateBuilder(new BuildTemplateMethod(BuildSoundsUploadContent));
            panel.ID = StringLookup.LookupTable.TeSlYeK2BU(24994);
            // With UpdateMode Always, the panel re-renders on every asynchronous postback on the
            // page, not only those that target it.
            panel.UpdateMode = UpdatePanelUpdateMode.Always;
            // Triggers are added while the panel is still being configured, before it is returned
            // and added to the control tree.
            AddPostBackTriggers(panel.Triggers);
            return panel;
        }

        /// <summary>
        /// Template callback for the sounds row: it wraps the UpdatePanel in two literals.
        /// </summary>
        private void BuildSoundsUpdatePanelContent(Control container)
        {
            IParserAccessor parser = container;
            parser.AddParsedSubObject(new LiteralControl(StringLookup.LookupTable.TeSlYeK2BU(25040)));
            UpdatePanel panel = CreateSoundsUpdatePanel();
            parser.AddParsedSubObject(panel);
            parser.AddParsedSubObject(new LiteralControl(StringLookup.LookupTable.TeSlYeK2BU(25088)));
        }

        /// <summary>
        /// Outermost builder for the sounds area. The chain runs row, then
        /// BuildSoundsUpdatePanelContent, then UpdatePanel, then BuildSoundsUploadContent, then the
        /// upload controls. The row itself is neither stored nor given an ID, and sets only a
        /// Title.
        /// </summary>
        private usercontrols_config_configrowcontrol_ascx CreateSoundsRow()
        {
            usercontrols_config_configrowcontrol_ascx row = new usercontrols_config_configrowcontrol_ascx();
            row.Content = new CompiledTemplateBuilder(new BuildTemplateMethod(BuildSoundsUpdatePanelContent));
            row.InitializeAsUserControl(Page);
            row.Title = StringLookup.LookupTable.TeSlYeK2BU(25128);
            return row;
        }
    }
}
