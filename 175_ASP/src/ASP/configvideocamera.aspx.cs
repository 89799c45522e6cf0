/*
 * Builds, in code, the control tree for the video camera settings page. A tab control's template
 * adds a fixed sequence of configuration rows separated by literal markup. Each row's content
 * comes from its own template method, which creates the inner control, such as a list box, a
 * boolean control or a program-edit control. Builders that create a named control first store it
 * in the matching page member so page code can read and set it. Remaining methods create fixed
 * list items whose Value and Text either come from ResourceLookup.k7aGRMB5vy with an integer
 * argument or are plain string literals.
 */
#pragma warning disable 1591

namespace ASP
{
    
    
    public partial class panels_computer_assistants_videocamera_configvideocamera_aspx : global::Panels_Computer_Assistants_VideoCamera_ConfigVideoCamera, global::System.Web.IHttpHandler
    {
        
        /// <summary>
        /// Creates the single-row quality list box, stores it in ListBoxStandPicQuality, and fills
        /// it with its thirteen items before returning it to BuildQualityListTemplate.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListBox CreateQualityListBox() {
            global::System.Web.UI.WebControls.ListBox @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            // The member is assigned before any property is set, so page code that reads
            // ListBoxStandPicQuality always gets this same instance.
            this.ListBoxStandPicQuality = @__ctrl;
            @__ctrl.TemplateControl = this;
            // The page's stylesheet skin is applied before ID, Width, Rows and SelectionMode are
            // set, so these explicit values override any matching skin values rather than being
            // replaced by them.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "ListBoxStandPicQuality";
            @__ctrl.Width = new global::System.Web.UI.WebControls.Unit(70D, global::System.Web.UI.WebControls.UnitType.Pixel);
            // With Rows set to 1 and single selection, the box shows one visible line, and at most
            // one quality item can be selected at a time.
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = global::System.Web.UI.WebControls.ListSelectionMode.Single;
            // Items are added directly into the list box's own Items collection, so the list is
            // complete when the box is returned and placed in the row template.
            this.AddQualityItems(@__ctrl.Items);
            return @__ctrl;
        }
        
        /// <summary>
        /// Adds the thirteen quality items in a fixed order, so each item's index matches its
        /// position here. For example, the item from CreateFirstQualityItem is index 0 and the one
        /// from CreateThirteenthQualityItem is index 12. Reordering these calls changes both the
        /// displayed order and the index each selection maps to.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void AddQualityItems(global::System.Web.UI.WebControls.ListItemCollection @__ctrl) {
            global::System.Web.UI.WebControls.ListItem @__ctrl1;
            @__ctrl1 = this.CreateFirstQualityItem();
            @__ctrl.Add(@__ctrl1);
            global::System.Web.UI.WebControls.ListItem @__ctrl2;
            @__ctrl2 = this.CreateSecondQualityItem();
            @__ctrl.Add(@__ctrl2);
            global::System.Web.UI.WebControls.ListItem @__ctrl3;
            @__ctrl3 = this.CreateThirdQualityItem();
            @__ctrl.Add(@__ctrl3);
            global::System.Web.UI.WebControls.ListItem @__ctrl4;
            @__ctrl4 = this.CreateFourthQualityItem();
            @__ctrl.Add(@__ctrl4);
            global::System.Web.UI.WebControls.ListItem @__ctrl5;
            @__ctrl5 = this.CreateFifthQualityItem();
            @__ctrl.Add(@__ctrl5);
            global::System.Web.UI.WebControls.ListItem @__ctrl6;
            @__ctrl6 = this.CreateSixthQualityItem();
            @__ctrl.Add(@__ctrl6);
            global::System.Web.UI.WebControls.ListItem @__ctrl7;
            @__ctrl7 = this.CreateSeventhQualityItem();
            @__ctrl.Add(@__ctrl7);
            global::System.Web.UI.WebControls.ListItem @__ctrl8;
            @__ctrl8 = this.CreateEighthQualityItem();
            @__ctrl.Add(@__ctrl8);
            global::System.Web.UI.WebControls.ListItem @__ctrl9;
            @__ctrl9 = this.CreateNinthQualityItem();
            @__ctrl.Add(@__ctrl9);
            global::System.Web.UI.WebControls.ListItem @__ctrl10;
            @__ctrl10 = this.CreateTenthQualityItem();
            @__ctrl.Add(@__ctrl10);
            global::System.Web.UI.WebControls.ListItem @__ctrl11;
            @__ctrl11 = this.CreateEleventhQualityItem();
            @__ctrl.Add(@__ctrl11);
            global::System.Web.UI.WebControls.ListItem @__ctrl12;
            @__ctrl12 = this.CreateTwelfthQualityItem();
            @__ctrl.Add(@__ctrl12);
            global::System.Web.UI.WebControls.ListItem @__ctrl13;
            @__ctrl13 = this.CreateThirteenthQualityItem();
            @__ctrl.Add(@__ctrl13);
        }
        
        /// <summary>
        /// Creates the configuration row that holds the quality list box and stores it in
        /// ConfigRowStandPicQuality. Its Content template is BuildQualityListTemplate, so the list
        /// box is created only when the row instantiates that template.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx CreateQualityConfigRow() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            this.ConfigRowStandPicQuality = @__ctrl;
            // Content is assigned before InitializeAsUserControl, so the row already has its
            // template when it is initialized with the page.
            @__ctrl.Content = new global::System.Web.UI.CompiledTemplateBuilder(new global::System.Web.UI.BuildTemplateMethod(this.BuildQualityListTemplate));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowStandPicQuality";
            // Title and Subtitle receive these literal strings as written, and no lookup happens
            // in this method.
            @__ctrl.Title = "ConfigRowStandPicQuality.Title";
            @__ctrl.Subtitle = "ConfigRowStandPicQuality.Subtitle";
            return @__ctrl;
        }
        
        /// <summary>
        /// Runs when the quality row instantiates its Content template. It adds the list box
        /// between two whitespace literals into the container passed in, so the container's child
        /// order is literal, list box, literal.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void BuildQualityListTemplate(global::System.Web.UI.Control @__ctrl) {
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            // This literal control only carries line-break and indentation text, which keeps the
            // rendered markup spaced the same way as the surrounding controls.
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        "));
            global::System.Web.UI.WebControls.ListBox @__ctrl1;
            @__ctrl1 = this.CreateQualityListBox();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        "));
        }
        
        /// <summary>
        /// Creates the program-edit control for the overlay setting and stores it in
        /// PrgStandPicOverlay before it is initialized with the page, so the member is set whenever
        /// this builder has run.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_prgeditcontrol_ascx @__BuildControlPrgStandPicOverlay() {
            global::ASP.usercontrols_config_prgeditcontrol_ascx @__ctrl;
            @__ctrl = new global::ASP.usercontrols_config_prgeditcontrol_ascx();
            this.PrgStandPicOverlay = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "PrgStandPicOverlay";
            @__ctrl.Desc = "PrgStandPicOverlay.Desc";
            // HideTestButton is set to true for this instance only; what it hides is decided
            // inside the program-edit control.
            @__ctrl.HideTestButton = true;
            return @__ctrl;
        }
        
        /// <summary>
        /// Template for the program-edit row: it builds the PrgStandPicOverlay control and places
        /// it between two whitespace literals in the container the row supplies.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void BuildPrgEditTemplate(global::System.Web.UI.Control @__ctrl) {
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        "));
            global::ASP.usercontrols_config_prgeditcontrol_ascx @__ctrl1;
            @__ctrl1 = this.@__BuildControlPrgStandPicOverlay();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        "));
        }
        
        /// <summary>
        /// Creates the row that wraps the program-edit template. Unlike the other rows, it gets no
        /// ID and is stored in no page member, so it can be reached only through the control tree
        /// it is added to in BuildConfigRowsTemplate.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx CreatePrgConfigRow() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            @__ctrl.Content = new global::System.Web.UI.CompiledTemplateBuilder(new global::System.Web.UI.BuildTemplateMethod(this.BuildPrgEditTemplate));
            @__ctrl.InitializeAsUserControl(this.Page);
            // Title and Subtitle get these exact strings, including the leading "$ " and the
            // embedded call text; this method evaluates nothing inside them.
            @__ctrl.Title = "$ this.GetLocalResourceObject(\"Lbl.Text\")";
            @__ctrl.Subtitle = "$ this.GetLocalResourceObject(\"Lbl.ToolTip\")";
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the pictures-per-minute row, stores it in ConfigRowStandPicPerMinute, and
        /// attaches BuildPicPerMinuteTemplate as its Content before page initialization.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx CreatePicPerMinuteRow() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            this.ConfigRowStandPicPerMinute = @__ctrl;
            @__ctrl.Content = new global::System.Web.UI.CompiledTemplateBuilder(new global::System.Web.UI.BuildTemplateMethod(this.BuildPicPerMinuteTemplate));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowStandPicPerMinute";
            @__ctrl.Title = "ConfigRowStandPicPerMinute.Title";
            @__ctrl.Subtitle = "ConfigRowStandPicPerMinute.Subtitle";
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void BuildPicPerMinuteTemplate(global::System.Web.UI.Control @__ctrl) {
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        "));
            global::System.Web.UI.WebControls.ListBox @__ctrl1;
            // The list box comes from @__BuildControlListBoxStandPicPerMinute, so its items and
            // settings are defined there and not in this template.
            @__ctrl1 = this.@__BuildControlListBoxStandPicPerMinute();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        "));
        }
        
        /// <summary>
        /// Creates the first quality option, which AddQualityItems places at index 0.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem CreateFirstQualityItem() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            // Value and Text are fetched with two different integer arguments, so the submitted
            // value and the visible caption are separate strings and need not match.
            @__ctrl.Value = global::Lookups.ResourceLookup.k7aGRMB5vy(18146);
            @__ctrl.Text = global::Lookups.ResourceLookup.k7aGRMB5vy(18154);
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem CreateSecondQualityItem() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = global::Lookups.ResourceLookup.k7aGRMB5vy(18164);
            @__ctrl.Text = global::Lookups.ResourceLookup.k7aGRMB5vy(18172);
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem CreateThirdQualityItem() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = global::Lookups.ResourceLookup.k7aGRMB5vy(18182);
            @__ctrl.Text = global::Lookups.ResourceLookup.k7aGRMB5vy(18190);
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem CreateFourthQualityItem() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = global::Lookups.ResourceLookup.k7aGRMB5vy(18200);
            @__ctrl.Text = global::Lookups.ResourceLookup.k7aGRMB5vy(18208);
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem CreateFifthQualityItem() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = global::Lookups.ResourceLookup.k7aGRMB5vy(18218);
            @__ctrl.Text = global::Lookups.ResourceLookup.k7aGRMB5vy(18226);
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem CreateSixthQualityItem() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = global::Lookups.ResourceLookup.k7aGRMB5vy(18236);
            @__ctrl.Text = global::Lookups.ResourceLookup.k7aGRMB5vy(18244);
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem CreateSeventhQualityItem() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = global::Lookups.ResourceLookup.k7aGRMB5vy(18254);
            @__ctrl.Text = global::Lookups.ResourceLookup.k7aGRMB5vy(18262);
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem CreateEighthQualityItem() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = global::Lookups.ResourceLookup.k7aGRMB5vy(18272);
            @__ctrl.Text = global::Lookups.ResourceLookup.k7aGRMB5vy(18280);
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem CreateNinthQualityItem() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = global::Lookups.ResourceLookup.k7aGRMB5vy(18290);
            @__ctrl.Text = global::Lookups.ResourceLookup.k7aGRMB5vy(18298);
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem CreateTenthQualityItem() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = global::Lookups.ResourceLookup.k7aGRMB5vy(18308);
            @__ctrl.Text = global::Lookups.ResourceLookup.k7aGRMB5vy(18316);
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem CreateEleventhQualityItem() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = global::Lookups.ResourceLookup.k7aGRMB5vy(18326);
            @__ctrl.Text = global::Lookups.ResourceLookup.k7aGRMB5vy(18334);
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem CreateTwelfthQualityItem() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = global::Lookups.ResourceLookup.k7aGRMB5vy(18344);
            @__ctrl.Text = global::Lookups.ResourceLookup.k7aGRMB5vy(18352);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the last quality option, which AddQualityItems places at index 12. Like the
        /// other twelve, it takes both Value and Text from ResourceLookup.k7aGRMB5vy.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem CreateThirteenthQualityItem() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = global::Lookups.ResourceLookup.k7aGRMB5vy(18362);
            @__ctrl.Text = global::Lookups.ResourceLookup.k7aGRMB5vy(18372);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the video configuration tab and stores it in ConfigTabVideo. All the rows are
        /// built lazily through BuildConfigRowsTemplate, which runs when the tab instantiates its
        /// Content template.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configtabcontrol_ascx CreateConfigTabVideo() {
            global::ASP.usercontrols_config_configtabcontrol_ascx @__ctrl;
            @__ctrl = new global::ASP.usercontrols_config_configtabcontrol_ascx();
            this.ConfigTabVideo = @__ctrl;
            @__ctrl.Content = new global::System.Web.UI.CompiledTemplateBuilder(new global::System.Web.UI.BuildTemplateMethod(this.BuildConfigRowsTemplate));
            @__ctrl.InitializeAsUserControl(this.Page);
            // ID, Tab and Title are set after InitializeAsUserControl; Tab and Title get literal
            // strings exactly as written.
            @__ctrl.ID = "ConfigTabVideo";
            @__ctrl.Tab = "ConfigTabVideo.Tab";
            @__ctrl.Title = "ConfigTabVideo.Title";
            return @__ctrl;
        }
        
        /// <summary>
        /// Fills the tab with eight configuration rows in a fixed order: resolution, flip, URL,
        /// user credentials, the fifth row, pictures per minute, quality and program edit. Each row
        /// is preceded by a literal fetched from ResourceLookup.k7aGRMB5vy, and one more literal
        /// closes the sequence. The order of AddParsedSubObject calls is the render order, so
        /// moving a call moves that row on the page.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void BuildConfigRowsTemplate(global::System.Web.UI.Control @__ctrl) {
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            // Each separator literal comes from a different lookup argument, so the markup between
            // rows can differ from one gap to the next.
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(global::Lookups.ResourceLookup.k7aGRMB5vy(19108)));
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl1;
            @__ctrl1 = this.CreateConfigRowVideoResolution();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(global::Lookups.ResourceLookup.k7aGRMB5vy(19140)));
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl2;
            @__ctrl2 = this.CreateConfigRowFlip();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(global::Lookups.ResourceLookup.k7aGRMB5vy(19172)));
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl3;
            @__ctrl3 = this.CreateConfigRowVideoUrl();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(global::Lookups.ResourceLookup.k7aGRMB5vy(19204)));
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl4;
            @__ctrl4 = this.CreateConfigRowVideoUserCredentials();
            @__parser.AddParsedSubObject(@__ctrl4);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(global::Lookups.ResourceLookup.k7aGRMB5vy(19236)));
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl5;
            // The fifth row comes from CreateFifthConfigRow, so its content is defined there.
            @__ctrl5 = this.CreateFifthConfigRow();
            @__parser.AddParsedSubObject(@__ctrl5);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(global::Lookups.ResourceLookup.k7aGRMB5vy(19268)));
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl6;
            // The pictures-per-minute row sits sixth, right after the fifth row and before the
            // quality row.
            @__ctrl6 = this.CreatePicPerMinuteRow();
            @__parser.AddParsedSubObject(@__ctrl6);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(global::Lookups.ResourceLookup.k7aGRMB5vy(19300)));
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl7;
            // The quality row is seventh; its list box exists only after this row instantiates
            // BuildQualityListTemplate.
            @__ctrl7 = this.CreateQualityConfigRow();
            @__parser.AddParsedSubObject(@__ctrl7);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(global::Lookups.ResourceLookup.k7aGRMB5vy(19332)));
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl8;
            // The program-edit row is added last, and the trailing literal below closes the tab's
            // content.
            @__ctrl8 = this.CreatePrgConfigRow();
            @__parser.AddParsedSubObject(@__ctrl8);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(global::Lookups.ResourceLookup.k7aGRMB5vy(19364)));
        }
        
        /// <summary>
        /// Creates the boolean control for the video-with-audio setting and stores it in
        /// BoolVideoWithAudio before initializing it with the page.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_boolcontrol_ascx CreateBoolVideoControl() {
            global::ASP.usercontrols_config_boolcontrol_ascx @__ctrl;
            @__ctrl = new global::ASP.usercontrols_config_boolcontrol_ascx();
            this.BoolVideoWithAudio = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "BoolVideoWithAudio";
            return @__ctrl;
        }
        
        /// <summary>
        /// Template for the video-with-audio row: it adds the boolean control between two
        /// whitespace literals in the container the row supplies.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void BuildBoolTemplate(global::System.Web.UI.Control @__ctrl) {
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        "));
            global::ASP.usercontrols_config_boolcontrol_ascx @__ctrl1;
            @__ctrl1 = this.CreateBoolVideoControl();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        "));
        }
        
        /// <summary>
        /// Creates the video-with-audio row, stores it in ConfigRowVideoWithAudio, and attaches
        /// BuildBoolTemplate as its Content, so BoolVideoWithAudio is created when this row
        /// instantiates its template.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx CreateVideoWithAudioRow() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            this.ConfigRowVideoWithAudio = @__ctrl;
            @__ctrl.Content = new global::System.Web.UI.CompiledTemplateBuilder(new global::System.Web.UI.BuildTemplateMethod(this.BuildBoolTemplate));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowVideoWithAudio";
            @__ctrl.Title = "ConfigRowVideoWithAudio.Title";
            @__ctrl.Subtitle = "ConfigRowVideoWithAudio.Subtitle";
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates a list item with only Value set. In ASP.NET a ListItem whose Text was never set
        /// returns its Value as Text, so this item both shows and submits "1280x720".
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem CreateValueItemOne() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            // The string is used exactly as written, both as the submitted value and as the
            // visible text.
            @__ctrl.Value = "1280x720";
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem CreateValueItemTwo() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "640x480";
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem CreateValueItemThree() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "320x240";
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem CreateValueItemFour() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "176x144";
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem CreateValueItemFive() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            // This item and the six numeric items after it set only Value, so each one displays
            // and posts the same string; for example, this item shows and submits "25".
            @__ctrl.Value = "25";
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem CreateValueItemSix() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "20";
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem CreateValueItemSeven() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "15";
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem CreateValueItemEight() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "10";
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem CreateValueItemNine() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "5";
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem CreateValueItemTen() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            // The numeric items do not appear in descending order: this item's "24" comes after
            // "5" and before "30". Any list that adds them in call order shows them in that same
            // order.
            @__ctrl.Value = "24";
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem CreateValueItemEleven() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "30";
            return @__ctrl;
        }
    }
}
