/*
 * Builds part of a configuration page's control tree in code, with tabs, rows, sub-rows and form
 * fields nested into each other. Each Create method makes one control, stores it in the page field
 * for that control, and sets its ID, text and layout. Each Build method fills a container through
 * IParserAccessor, adding literal markup and child controls in the order they render. A container
 * control gets its Build method as a CompiledTemplateBuilder on its Content property, so its
 * children are made only when that template is instantiated. For example, CreateConfigTabMedia
 * leads through BuildConfigTabRowsTemplate to CreateConfigRowMasterTube and then to
 * ListBoxMasterTube.
 */
namespace ASP {

using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;

    public partial class panels_computer_media_config_configmediatube_aspx : Panels_Computer_Media_Config_ConfigMediaTube, IHttpHandler {
        
        /// <summary>
        /// Makes the closing speaker sub-row, stores it in ConfigSubRowSelectSpeaker and returns
        /// it; BuildConfigRowOutputTemplate adds it as the second sub-row inside the output row.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private usercontrols_config_configsubrowcontrol_ascx CreateLastConfigSubRow() {
            // Each call creates a new instance and overwrites the page field, so the field points
            // at the control made by the latest call.
            usercontrols_config_configsubrowcontrol_ascx @__ctrl = new usercontrols_config_configsubrowcontrol_ascx();
            this.ConfigSubRowSelectSpeaker = @__ctrl;
            // The sub-row's inner content is built later by the iLfFtYk8T delegate; no children
            // exist until the user control instantiates this template.
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.iLfFtYk8T));
            // Binds the user control to the current page before its ID and other properties are
            // set; Content is assigned before this call.
            @__ctrl.InitializeAsUserControl(this.Page);
            // The ID and Title come from the string lookup table by index; changing an index
            // changes the ID, which affects how the control is found on postback.
            @__ctrl.ID = StringLookup.LookupTable.TeSlYeK2BU(8884);
            @__ctrl.Title = StringLookup.LookupTable.TeSlYeK2BU(8938);
            // Flags this sub-row as the final one in its row, in contrast to the sub-row returned
            // by Yp97nOsBq, which gets no such flag here.
            @__ctrl.IsLastSubRow = true;
            return @__ctrl;
        }
        
        /// <summary>
        /// Template body for the output row: literal markup around two sub-rows, added in render
        /// order.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void BuildConfigRowOutputTemplate(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // The literal markup before, between and after the sub-rows also comes from the lookup
            // table; these pieces wrap the two controls in the page's HTML.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(StringLookup.LookupTable.TeSlYeK2BU(8952)));
            // The first sub-row comes from Yp97nOsBq; its result is added exactly like the last
            // sub-row below.
            usercontrols_config_configsubrowcontrol_ascx @__ctrl1 = this.Yp97nOsBq();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(StringLookup.LookupTable.TeSlYeK2BU(9044)));
            // Adding the last sub-row after the first one keeps the sub-row flagged IsLastSubRow
            // at the end of the rendered order.
            usercontrols_config_configsubrowcontrol_ascx @__ctrl2 = this.CreateLastConfigSubRow();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(StringLookup.LookupTable.TeSlYeK2BU(9092)));
        }
        
        /// <summary>
        /// Makes the output row, stores it in ConfigRowOutput, and gives it a template that holds
        /// the two sub-rows.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private usercontrols_config_configrowcontrol_ascx CreateConfigRowOutput() {
            usercontrols_config_configrowcontrol_ascx @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            this.ConfigRowOutput = @__ctrl;
            // BuildConfigRowOutputTemplate runs only when this row instantiates its Content, so
            // ConfigSubRowSelectSpeaker stays null until then.
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.BuildConfigRowOutputTemplate));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = StringLookup.LookupTable.TeSlYeK2BU(9132);
            @__ctrl.Title = StringLookup.LookupTable.TeSlYeK2BU(9166);
            @__ctrl.Subtitle = StringLookup.LookupTable.TeSlYeK2BU(9184);
            // Unlike the master tube, stop delay and radio reconnect rows, this row is flagged as
            // holding sub-rows, which matches the sub-row controls in its template.
            @__ctrl.HasConfigSubRows = true;
            return @__ctrl;
        }
        
        /// <summary>
        /// Makes the single-choice list for the master tube and stores it in ListBoxMasterTube; the
        /// items are not added here.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private System.Web.UI.WebControls.ListBox CreateMasterTubeListBox() {
            System.Web.UI.WebControls.ListBox @__ctrl = new System.Web.UI.WebControls.ListBox();
            this.ListBoxMasterTube = @__ctrl;
            // TemplateControl ties the list box to this page before the skin is applied.
            @__ctrl.TemplateControl = this;
            // The page's stylesheet theme skin is applied first, so the width, rows and selection
            // mode set below win over any skin values.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = @"ListBoxMasterTube";
            // With Rows set to 1 the list shows one visible entry at a time, and Single selection
            // lets the user pick only one tube.
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.@Single;
            @__ctrl.Width = System.Web.UI.WebControls.Unit.Pixel(200);
            return @__ctrl;
        }
        
        /// <summary>
        /// Template body for the master tube row: the list box framed by whitespace literals.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void BuildMasterTubeRowTemplate(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // The whitespace literals only affect the emitted HTML text and carry no layout
            // meaning on their own.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"
    "));
            System.Web.UI.WebControls.ListBox @__ctrl1 = this.CreateMasterTubeListBox();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"
"));
        }
        
        /// <summary>
        /// Makes the master tube row, stores it in ConfigRowMasterTube, and gives it the list box
        /// template; HasConfigSubRows is not set here.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private usercontrols_config_configrowcontrol_ascx CreateConfigRowMasterTube() {
            usercontrols_config_configrowcontrol_ascx @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            this.ConfigRowMasterTube = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.BuildMasterTubeRowTemplate));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = StringLookup.LookupTable.TeSlYeK2BU(9464);
            @__ctrl.Title = StringLookup.LookupTable.TeSlYeK2BU(9506);
            @__ctrl.Subtitle = StringLookup.LookupTable.TeSlYeK2BU(9536);
            return @__ctrl;
        }
        
        /// <summary>
        /// Makes the integer input for the stop delay and stores it in IntStopDelayInSec; it takes
        /// no Content template, so it has no child controls added here.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private usercontrols_config_integercontrol_ascx CreateStopDelayIntegerControl() {
            usercontrols_config_integercontrol_ascx @__ctrl = new usercontrols_config_integercontrol_ascx();
            this.IntStopDelayInSec = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = @"IntStopDelayInSec";
            // The unit label shown next to the number comes from the lookup table, not from the
            // ID.
            @__ctrl.Unit = StringLookup.LookupTable.TeSlYeK2BU(9694);
            return @__ctrl;
        }
        
        /// <summary>
        /// Template body for the stop delay row, holding only the integer input between whitespace
        /// literals.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void BuildStopDelayIntegerTemplate(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"
    "));
            usercontrols_config_integercontrol_ascx @__ctrl1 = this.CreateStopDelayIntegerControl();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"
"));
        }
        
        /// <summary>
        /// Makes the stop delay row, stores it in ConfigRowStopDelayInSec, and lets its template
        /// create IntStopDelayInSec when instantiated.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private usercontrols_config_configrowcontrol_ascx CreateConfigRowStopDelay() {
            usercontrols_config_configrowcontrol_ascx @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            this.ConfigRowStopDelayInSec = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.BuildStopDelayIntegerTemplate));
            @__ctrl.InitializeAsUserControl(this.Page);
            // The row's ID, Title and Subtitle all come from the lookup table, while the inner
            // integer control uses a fixed ID.
            @__ctrl.ID = StringLookup.LookupTable.TeSlYeK2BU(9788);
            @__ctrl.Title = StringLookup.LookupTable.TeSlYeK2BU(9838);
            @__ctrl.Subtitle = StringLookup.LookupTable.TeSlYeK2BU(9898);
            return @__ctrl;
        }
        
        /// <summary>
        /// Makes the integer input for the radio reconnect timeout and stores it in
        /// IntRadioReconnectTimeout; it is set up the same way as the stop delay input.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private usercontrols_config_integercontrol_ascx CreateRadioReconnectIntegerControl() {
            usercontrols_config_integercontrol_ascx @__ctrl = new usercontrols_config_integercontrol_ascx();
            this.IntRadioReconnectTimeout = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = @"IntRadioReconnectTimeout";
            @__ctrl.Unit = StringLookup.LookupTable.TeSlYeK2BU(10342);
            return @__ctrl;
        }
        
        /// <summary>
        /// Template body for the radio reconnect row, holding only its integer input.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void BuildRadioReconnectIntegerTemplate(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"
    "));
            usercontrols_config_integercontrol_ascx @__ctrl1 = this.CreateRadioReconnectIntegerControl();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"
"));
        }
        
        /// <summary>
        /// Makes the radio reconnect row and stores it in ConfigRowRadioReconnectTimeoutInMin; its
        /// integer input exists only after the template runs.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private usercontrols_config_configrowcontrol_ascx CreateConfigRowRadioReconnect() {
            usercontrols_config_configrowcontrol_ascx @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            this.ConfigRowRadioReconnectTimeoutInMin = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.BuildRadioReconnectIntegerTemplate));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = StringLookup.LookupTable.TeSlYeK2BU(10440);
            @__ctrl.Title = StringLookup.LookupTable.TeSlYeK2BU(10514);
            @__ctrl.Subtitle = StringLookup.LookupTable.TeSlYeK2BU(10612);
            return @__ctrl;
        }
        
        /// <summary>
        /// Template body for the media tab: four rows added in this order, output, master tube,
        /// stop delay and radio reconnect, each followed by a newline literal.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void BuildConfigTabRowsTemplate(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"
"));
            // Each Create call both builds a row and sets its page field, so calling this template
            // again replaces all four row fields with new instances.
            usercontrols_config_configrowcontrol_ascx @__ctrl1 = this.CreateConfigRowOutput();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"
"));
            usercontrols_config_configrowcontrol_ascx @__ctrl2 = this.CreateConfigRowMasterTube();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"
"));
            usercontrols_config_configrowcontrol_ascx @__ctrl3 = this.CreateConfigRowStopDelay();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"
"));
            usercontrols_config_configrowcontrol_ascx @__ctrl4 = this.CreateConfigRowRadioReconnect();
            @__parser.AddParsedSubObject(@__ctrl4);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"
"));
        }
        
        /// <summary>
        /// Makes the media tab, stores it in ConfigTabMediaTube, and hangs the four-row template on
        /// it as Content.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private usercontrols_config_configtabcontrol_ascx CreateConfigTabMedia() {
            usercontrols_config_configtabcontrol_ascx @__ctrl = new usercontrols_config_configtabcontrol_ascx();
            this.ConfigTabMediaTube = @__ctrl;
            // This template is the top of the chain: instantiating it creates the rows, whose
            // templates in turn create the list box and integer inputs.
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.BuildConfigTabRowsTemplate));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = StringLookup.LookupTable.TeSlYeK2BU(11394);
            // Tab takes a value from the lookup table and is set after InitializeAsUserControl,
            // like the ID.
            @__ctrl.Tab = StringLookup.LookupTable.TeSlYeK2BU(11434);
            return @__ctrl;
        }
        
        /// <summary>
        /// Makes the visualisation tab and stores it in ConfigTabVisu; it gets only an ID here and
        /// no Content template.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private usercontrols_config_configtabvisualisationcontrol_ascx CreateConfigTabVisu() {
            usercontrols_config_configtabvisualisationcontrol_ascx @__ctrl = new usercontrols_config_configtabvisualisationcontrol_ascx();
            this.ConfigTabVisu = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = @"ConfigTabVisu";
            return @__ctrl;
        }
        
        /// <summary>
        /// Makes a 200 pixel label with lookup text; the label is not stored in a page field and is
        /// reachable only through its parent's controls.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private System.Web.UI.WebControls.Label CreateWideLabel() {
            System.Web.UI.WebControls.Label @__ctrl = new System.Web.UI.WebControls.Label();
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            // The 200 pixel width matches the mixer list boxes, so this label lines up above the
            // mixer column.
            @__ctrl.Width = System.Web.UI.WebControls.Unit.Pixel(200);
            @__ctrl.Text = StringLookup.LookupTable.TeSlYeK2BU(11486);
            return @__ctrl;
        }
        
        /// <summary>
        /// Makes the first 90 pixel label, matching the width of the output list boxes; it has no
        /// ID and no page field.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private System.Web.UI.WebControls.Label CreateNarrowLabelOne() {
            System.Web.UI.WebControls.Label @__ctrl = new System.Web.UI.WebControls.Label();
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.Width = System.Web.UI.WebControls.Unit.Pixel(90);
            @__ctrl.Text = StringLookup.LookupTable.TeSlYeK2BU(11500);
            return @__ctrl;
        }
        
        /// <summary>
        /// Makes the second 90 pixel label, matching the width of the input list boxes; it is
        /// otherwise the same as the first narrow label.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private System.Web.UI.WebControls.Label CreateNarrowLabelTwo() {
            System.Web.UI.WebControls.Label @__ctrl = new System.Web.UI.WebControls.Label();
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.Width = System.Web.UI.WebControls.Unit.Pixel(90);
            @__ctrl.Text = StringLookup.LookupTable.TeSlYeK2BU(11518);
            return @__ctrl;
        }
        
        /// <summary>
        /// Template body for the header sub-row: literals from the lookup table around the wide
        /// label and the two narrow labels, in column order.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void BuildSubRowLabelsTemplate(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // The literals here carry the markup that surrounds each label, so their order must
            // stay in step with the label order below.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(StringLookup.LookupTable.TeSlYeK2BU(11536)));
            System.Web.UI.WebControls.Label @__ctrl1 = this.CreateWideLabel();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(StringLookup.LookupTable.TeSlYeK2BU(11600)));
            System.Web.UI.WebControls.Label @__ctrl2 = this.CreateNarrowLabelOne();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(StringLookup.LookupTable.TeSlYeK2BU(11664)));
            System.Web.UI.WebControls.Label @__ctrl3 = this.CreateNarrowLabelTwo();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(StringLookup.LookupTable.TeSlYeK2BU(11728)));
        }
        
        /// <summary>
        /// Makes the header sub-row, stores it in ConfigSubRow1, and gives it the three-label
        /// template.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private usercontrols_config_configsubrowcontrol_ascx CreateConfigSubRowOne() {
            usercontrols_config_configsubrowcontrol_ascx @__ctrl = new usercontrols_config_configsubrowcontrol_ascx();
            this.ConfigSubRow1 = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.BuildSubRowLabelsTemplate));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = @"ConfigSubRow1";
            // Width is set as a plain number on this user control, the same value the mixer
            // sub-row uses.
            @__ctrl.Width = 60;
            return @__ctrl;
        }
        
        /// <summary>
        /// Makes the first mixer list, stores it in ListBoxTubeSwitchMixer1, and wires its
        /// selection change to MixerChanged.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private System.Web.UI.WebControls.ListBox CreateTubeSwitchMixerListBoxOne() {
            System.Web.UI.WebControls.ListBox @__ctrl = new System.Web.UI.WebControls.ListBox();
            this.ListBoxTubeSwitchMixer1 = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = @"ListBoxTubeSwitchMixer1";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.@Single;
            @__ctrl.Width = System.Web.UI.WebControls.Unit.Pixel(200);
            // AutoPostBack sends the form back to the server as soon as the selection changes,
            // which is what lets SelectedIndexChanged fire during that request.
            @__ctrl.AutoPostBack = true;
            // The second mixer list subscribes the same handler, so MixerChanged receives
            // whichever list changed as its sender.
            @__ctrl.SelectedIndexChanged += new System.EventHandler(this.MixerChanged);
            return @__ctrl;
        }
        
        /// <summary>
        /// Makes the first output list, 90 pixels wide, and stores it in ListBoxTubeSwitchOutput1;
        /// unlike the mixer list it does not post back on change.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private System.Web.UI.WebControls.ListBox CreateTubeSwitchOutputListBoxOne() {
            System.Web.UI.WebControls.ListBox @__ctrl = new System.Web.UI.WebControls.ListBox();
            this.ListBoxTubeSwitchOutput1 = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = @"ListBoxTubeSwitchOutput1";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.@Single;
            @__ctrl.Width = System.Web.UI.WebControls.Unit.Pixel(90);
            return @__ctrl;
        }
        
        /// <summary>
        /// Makes the first input list, 90 pixels wide, and stores it in ListBoxTubeSwitchInput1; it
        /// also has no change handler.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private System.Web.UI.WebControls.ListBox CreateTubeSwitchInputListBoxOne() {
            System.Web.UI.WebControls.ListBox @__ctrl = new System.Web.UI.WebControls.ListBox();
            this.ListBoxTubeSwitchInput1 = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = @"ListBoxTubeSwitchInput1";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.@Single;
            @__ctrl.Width = System.Web.UI.WebControls.Unit.Pixel(90);
            return @__ctrl;
        }
        
        /// <summary>
        /// Makes the first hidden field and stores it in HiddenFieldTubeSwitchMixer1; its value
        /// travels with the form on each postback.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private System.Web.UI.WebControls.HiddenField CreateTubeSwitchMixerHiddenFieldOne() {
            System.Web.UI.WebControls.HiddenField @__ctrl = new System.Web.UI.WebControls.HiddenField();
            this.HiddenFieldTubeSwitchMixer1 = @__ctrl;
            // No stylesheet skin is applied to the hidden field, unlike the list boxes and labels.
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = @"HiddenFieldTubeSwitchMixer1";
            return @__ctrl;
        }
        
        /// <summary>
        /// Template body for the first mixer sub-row: mixer, output and input lists followed by the
        /// hidden field, in the same column order as the header labels.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void BuildSubRowMixerTemplate(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"
    "));
            System.Web.UI.WebControls.ListBox @__ctrl1 = this.CreateTubeSwitchMixerListBoxOne();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"
                                                                "));
            System.Web.UI.WebControls.ListBox @__ctrl2 = this.CreateTubeSwitchOutputListBoxOne();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"
                                                                "));
            System.Web.UI.WebControls.ListBox @__ctrl3 = this.CreateTubeSwitchInputListBoxOne();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"
                                                                        "));
            // The hidden field is added last, after the three visible lists.
            System.Web.UI.WebControls.HiddenField @__ctrl4 = this.CreateTubeSwitchMixerHiddenFieldOne();
            @__parser.AddParsedSubObject(@__ctrl4);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"
    "));
        }
        
        /// <summary>
        /// Makes the first mixer sub-row, stores it in SubRowMixer1, and gives it the mixer
        /// template.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private usercontrols_config_configsubrowcontrol_ascx CreateSubRowMixer() {
            usercontrols_config_configsubrowcontrol_ascx @__ctrl = new usercontrols_config_configsubrowcontrol_ascx();
            this.SubRowMixer1 = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.BuildSubRowMixerTemplate));
            @__ctrl.InitializeAsUserControl(this.Page);
            // The ID and Title come from the lookup table, while the controls inside use fixed IDs
            // ending in 1.
            @__ctrl.ID = StringLookup.LookupTable.TeSlYeK2BU(12304);
            @__ctrl.Title = StringLookup.LookupTable.TeSlYeK2BU(12332);
            @__ctrl.Width = 60;
            return @__ctrl;
        }
        
        /// <summary>
        /// Makes the second mixer list and stores it in ListBoxTubeSwitchMixer2; its settings match
        /// the first mixer list except for the ID and field.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private System.Web.UI.WebControls.ListBox CreateTubeSwitchMixerListBoxTwo() {
            System.Web.UI.WebControls.ListBox @__ctrl = new System.Web.UI.WebControls.ListBox();
            this.ListBoxTubeSwitchMixer2 = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = @"ListBoxTubeSwitchMixer2";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.@Single;
            @__ctrl.Width = System.Web.UI.WebControls.Unit.Pixel(200);
            // The same post-back and handler wiring as the first mixer list, so a change in either
            // list reaches MixerChanged.
            @__ctrl.AutoPostBack = true;
            @__ctrl.SelectedIndexChanged += new System.EventHandler(this.MixerChanged);
            return @__ctrl;
        }
        
        /// <summary>
        /// Makes the second output list and stores it in ListBoxTubeSwitchOutput2, with the same 90
        /// pixel, single-row setup as the first.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private System.Web.UI.WebControls.ListBox CreateTubeSwitchOutputListBoxTwo() {
            System.Web.UI.WebControls.ListBox @__ctrl = new System.Web.UI.WebControls.ListBox();
            this.ListBoxTubeSwitchOutput2 = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = @"ListBoxTubeSwitchOutput2";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.@Single;
            @__ctrl.Width = System.Web.UI.WebControls.Unit.Pixel(90);
            return @__ctrl;
        }
        
        /// <summary>
        /// Makes the second input list and stores it in ListBoxTubeSwitchInput2, with the same
        /// setup as the first input list.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private System.Web.UI.WebControls.ListBox CreateTubeSwitchInputListBoxTwo() {
            System.Web.UI.WebControls.ListBox @__ctrl = new System.Web.UI.WebControls.ListBox();
            this.ListBoxTubeSwitchInput2 = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = @"ListBoxTubeSwitchInput2";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.@Single;
            @__ctrl.Width = System.Web.UI.WebControls.Unit.Pixel(90);
            return @__ctrl;
        }
        
        /// <summary>
        /// Makes the second hidden field and stores it in HiddenFieldTubeSwitchMixer2; like the
        /// first one, it gets no skin.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private System.Web.UI.WebControls.HiddenField CreateTubeSwitchMixerHiddenFieldTwo() {
            System.Web.UI.WebControls.HiddenField @__ctrl = new System.Web.UI.WebControls.HiddenField();
            this.HiddenFieldTubeSwitchMixer2 = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = @"HiddenFieldTubeSwitchMixer2";
            return @__ctrl;
        }
    }
}
