/*
 * Builds the control tree of the ConfigMediaTube configuration page in code: a shared config tab
 * set to "Tube", and sub-rows whose content templates hold single-row list boxes with fixed option
 * values. The constructor records the page's virtual path and, for the first instance, stores a
 * wrapped list of file dependencies in static fields that all later instances share. Each Create
 * method makes a control, stores it in a page field, sets its ID and properties, and returns it.
 * Each Add method fills an item collection from the option factories in a fixed order. The Build
 * methods append a label, a list box and trailing whitespace to a template container.
 */
namespace ASP {
    using System;
    using System.Web;
    using System.Web.Profile;
    using System.Web.UI;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;
    using System.Web.UI.HtmlControls;
    using System.Web.Security;
    using System.Web.DynamicData;
    
    
    public partial class panels_computer_media_config_configmediatube_aspx : Panels_Computer_Media_Config_ConfigMediaTube, System.Web.IHttpHandler {
        /// <summary>
        /// Static flag that every instance shares; once the constructor sets it, later instances
        /// skip building the dependency list.
        /// </summary>
        private static bool isInitialized;
        /// <summary>
        /// Holds the wrapped dependency list from GetWrappedFileDependencies, built once and then
        /// kept for the life of the type.
        /// </summary>
        private static object fileDependencies;
        /// <summary>
        /// Runs for every page instance; the path assignment happens every time, while the
        /// dependency block runs only while isInitialized is still false.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public panels_computer_media_config_configmediatube_aspx() {
            string[] dependencies;
            // Set before the flag check, so each instance gets its own path even when the static
            // dependency list already exists.
            this.AppRelativeVirtualPath = "~/Panels/Computer/Media/Config/ConfigMediaTube.aspx";
            // The first construction takes this branch; after that the flag stays true and the
            // block is skipped.
            if ((panels_computer_media_config_configmediatube_aspx.isInitialized == false)) {
                // The array has 36 slots. Some paths appear more than once, for example the page
                // itself at indexes 0 and 6, and ConfigSubRowControl.ascx at indexes 3 to 5.
                dependencies = new string[36];
                // Indexes 0 to 6 are app-relative paths starting with "~/". Indexes 7 to 35 have
                // no "~/" prefix and include .aspx, .html and .inc files.
                dependencies[0] = "~/Panels/Computer/Media/Config/ConfigMediaTube.aspx";
                dependencies[1] = "~/UserControls/Config/ConfigTabCommon.ascx";
                dependencies[2] = "~/UserControls/Config/ConfigTabCommon.ascx";
                dependencies[3] = "~/UserControls/Config/ConfigSubRowControl.ascx";
                dependencies[4] = "~/UserControls/Config/ConfigSubRowControl.ascx";
                dependencies[5] = "~/UserControls/Config/ConfigSubRowControl.ascx";
                dependencies[6] = "~/Panels/Computer/Media/Config/ConfigMediaTube.aspx";
                dependencies[7] = "Panels/BBCodeDefault.aspx";
                dependencies[8] = "Panels/BBcode.aspx";
                dependencies[9] = "Panels/Command.aspx";
                dependencies[10] = "Panels/ControlPad.aspx";
                dependencies[11] = "Panels/IRconfig.aspx";
                dependencies[12] = "Panels/RC-Keyboard.html";
                dependencies[13] = "Panels/RC-Mouse.html";
                dependencies[14] = "Panels/server.aspx";
                dependencies[15] = "Panels/upload.aspx";
                dependencies[16] = "Panels/Computer/config/computer.aspx";
                dependencies[17] = "Panels/Computer/event/event.aspx";
                dependencies[18] = "Panels/Computer/ir/config.aspx";
                dependencies[19] = "Panels/Computer/macro/default.aspx";
                dependencies[20] = "Panels/Computer/macro/edit.aspx";
                dependencies[21] = "Panels/Computer/media/config.aspx";
                dependencies[22] = "Panels/config/context.aspx";
                dependencies[23] = "Panels/config/global.aspx";
                dependencies[24] = "Panels/GPIO/default.aspx";
                dependencies[25] = "Panels/mpcontrol/mpcontrol.inc";
                dependencies[26] = "Panels/mpcontrol/mpcontrol_cmdtab.inc";
                dependencies[27] = "Panels/mpcontrol/mpcontrol_dtv.inc";
                dependencies[28] = "Panels/mpcontrol/mpcontrol_footer.inc";
                dependencies[29] = "Panels/mpcontrol/mpcontrol_header.inc";
                dependencies[30] = "Panels/mpcontrol/mpcontrol_macrotab.inc";
                dependencies[31] = "Panels/mpcontrol/mpcontrol_mediainfo.inc";
                dependencies[32] = "Panels/mpcontrol/mpcontrol_nodata.inc";
                dependencies[33] = "Panels/mpcontrol/mpcontrol_playlist.inc";
                dependencies[34] = "Panels/mpcontrol/mpcontrol_presetstab.inc";
                dependencies[35] = "Panels/mpcontrol/mpcontrol_skintab.inc";
                // The raw string array is passed to GetWrappedFileDependencies, and the wrapped
                // object it returns is kept in the static field, not the array itself.
                panels_computer_media_config_configmediatube_aspx.fileDependencies = this.GetWrappedFileDependencies(dependencies);
                // The flag is set after the field is assigned, so in this sequence it only becomes
                // true once the wrapped list is stored.
                panels_computer_media_config_configmediatube_aspx.isInitialized = true;
            }
        }
        /// <summary>
        /// Creates the shared config tab user control and stores it in ConfigTabCommon before any
        /// of its properties are set, so page code reaches the same instance through that field.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private usercontrols_config_configtabcommoncontrol_ascx CreateConfigTabCommonControl() {
            usercontrols_config_configtabcommoncontrol_ascx @__ctrl;
            @__ctrl = new usercontrols_config_configtabcommoncontrol_ascx();
            this.ConfigTabCommon = @__ctrl;
            System.Web.UI.UserControl @__parser = @__ctrl;
            // The control is initialized against the page before its ID, Tab and
            // ShowMediaManagerStartStop are assigned, so those assignments land on a control that
            // is already tied to this page.
            @__parser.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigTabCommon";
            // Tab takes the literal "Tube" and ShowMediaManagerStartStop is turned on; both are
            // plain property assignments with no other logic here.
            @__ctrl.Tab = "Tube";
            @__ctrl.ShowMediaManagerStartStop = true;
            return @__ctrl;
        }
        /// <summary>
        /// Each of the sixteen sound device option factories follows one pattern: it creates a
        /// ListItem, sets only its Value, and returns it. Option N gets "KeyMap.N", so option 01
        /// gets "KeyMap.1" and option 16 gets "KeyMap.16".
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private System.Web.UI.WebControls.ListItem CreateSoundDeviceOption01() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            System.Web.UI.WebControls.ListItem @__parser = @__ctrl;
            // No Text is assigned, and a ListItem without Text reports its Value as its Text, so
            // the list displays "KeyMap.1" as this entry's label.
            @__parser.Value = "KeyMap.1";
            return @__ctrl;
        }
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private System.Web.UI.WebControls.ListItem CreateSoundDeviceOption02() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            System.Web.UI.WebControls.ListItem @__parser = @__ctrl;
            @__parser.Value = "KeyMap.2";
            return @__ctrl;
        }
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private System.Web.UI.WebControls.ListItem CreateSoundDeviceOption03() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            System.Web.UI.WebControls.ListItem @__parser = @__ctrl;
            @__parser.Value = "KeyMap.3";
            return @__ctrl;
        }
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private System.Web.UI.WebControls.ListItem CreateSoundDeviceOption04() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            System.Web.UI.WebControls.ListItem @__parser = @__ctrl;
            @__parser.Value = "KeyMap.4";
            return @__ctrl;
        }
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private System.Web.UI.WebControls.ListItem CreateSoundDeviceOption05() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            System.Web.UI.WebControls.ListItem @__parser = @__ctrl;
            @__parser.Value = "KeyMap.5";
            return @__ctrl;
        }
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private System.Web.UI.WebControls.ListItem CreateSoundDeviceOption06() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            System.Web.UI.WebControls.ListItem @__parser = @__ctrl;
            @__parser.Value = "KeyMap.6";
            return @__ctrl;
        }
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private System.Web.UI.WebControls.ListItem CreateSoundDeviceOption07() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            System.Web.UI.WebControls.ListItem @__parser = @__ctrl;
            @__parser.Value = "KeyMap.7";
            return @__ctrl;
        }
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private System.Web.UI.WebControls.ListItem CreateSoundDeviceOption08() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            System.Web.UI.WebControls.ListItem @__parser = @__ctrl;
            @__parser.Value = "KeyMap.8";
            return @__ctrl;
        }
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private System.Web.UI.WebControls.ListItem CreateSoundDeviceOption09() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            System.Web.UI.WebControls.ListItem @__parser = @__ctrl;
            @__parser.Value = "KeyMap.9";
            return @__ctrl;
        }
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private System.Web.UI.WebControls.ListItem CreateSoundDeviceOption10() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            System.Web.UI.WebControls.ListItem @__parser = @__ctrl;
            @__parser.Value = "KeyMap.10";
            return @__ctrl;
        }
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private System.Web.UI.WebControls.ListItem CreateSoundDeviceOption11() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            System.Web.UI.WebControls.ListItem @__parser = @__ctrl;
            @__parser.Value = "KeyMap.11";
            return @__ctrl;
        }
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private System.Web.UI.WebControls.ListItem CreateSoundDeviceOption12() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            System.Web.UI.WebControls.ListItem @__parser = @__ctrl;
            @__parser.Value = "KeyMap.12";
            return @__ctrl;
        }
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private System.Web.UI.WebControls.ListItem CreateSoundDeviceOption13() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            System.Web.UI.WebControls.ListItem @__parser = @__ctrl;
            @__parser.Value = "KeyMap.13";
            return @__ctrl;
        }
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private System.Web.UI.WebControls.ListItem CreateSoundDeviceOption14() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            System.Web.UI.WebControls.ListItem @__parser = @__ctrl;
            @__parser.Value = "KeyMap.14";
            return @__ctrl;
        }
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private System.Web.UI.WebControls.ListItem CreateSoundDeviceOption15() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            System.Web.UI.WebControls.ListItem @__parser = @__ctrl;
            @__parser.Value = "KeyMap.15";
            return @__ctrl;
        }
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private System.Web.UI.WebControls.ListItem CreateSoundDeviceOption16() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            System.Web.UI.WebControls.ListItem @__parser = @__ctrl;
            @__parser.Value = "KeyMap.16";
            return @__ctrl;
        }
        /// <summary>
        /// Adds the sixteen options in numeric order, so the zero-based index i holds
        /// "KeyMap.(i+1)". For example, SelectedIndex 4 maps to "KeyMap.5". Reordering these calls
        /// changes which value each index yields.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private void AddSoundDeviceOptions(System.Web.UI.WebControls.ListItemCollection @__ctrl) {
            @__ctrl.Add(this.CreateSoundDeviceOption01());
            @__ctrl.Add(this.CreateSoundDeviceOption02());
            @__ctrl.Add(this.CreateSoundDeviceOption03());
            @__ctrl.Add(this.CreateSoundDeviceOption04());
            @__ctrl.Add(this.CreateSoundDeviceOption05());
            @__ctrl.Add(this.CreateSoundDeviceOption06());
            @__ctrl.Add(this.CreateSoundDeviceOption07());
            @__ctrl.Add(this.CreateSoundDeviceOption08());
            @__ctrl.Add(this.CreateSoundDeviceOption09());
            @__ctrl.Add(this.CreateSoundDeviceOption10());
            @__ctrl.Add(this.CreateSoundDeviceOption11());
            @__ctrl.Add(this.CreateSoundDeviceOption12());
            @__ctrl.Add(this.CreateSoundDeviceOption13());
            @__ctrl.Add(this.CreateSoundDeviceOption14());
            @__ctrl.Add(this.CreateSoundDeviceOption15());
            @__ctrl.Add(this.CreateSoundDeviceOption16());
        }
        /// <summary>
        /// Builds the sound device list box, stores it in ListBoxSoundDevice and fills it. Each
        /// call creates a new list box and overwrites that field, so the field refers to the list
        /// box built most recently.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private System.Web.UI.WebControls.ListBox CreateSoundDeviceListBox() {
            System.Web.UI.WebControls.ListBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListBox();
            this.ListBoxSoundDevice = @__ctrl;
            System.Web.UI.WebControls.ListBox @__parser = @__ctrl;
            // TemplateControl is set to this page before the skin is applied.
            @__parser.TemplateControl = this;
            // The theme skin is applied before Width, Rows and SelectionMode are set, so those
            // explicit values take precedence over the same settings in a skin.
            @__parser.ApplyStyleSheetSkin(this.Page);
            // The control ID "listBoxSoundDevice" differs in case from the field
            // ListBoxSoundDevice. ID-based lookups must use the ID string, not the field name.
            @__ctrl.ID = "listBoxSoundDevice";
            @__ctrl.Width = System.Web.UI.WebControls.Unit.Pixel(250);
            // Rows = 1 shows one visible row, and Single selection lets the user pick at most one
            // of the sixteen entries.
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            // Items are added after every other property is set, so the list starts with exactly
            // the sixteen KeyMap entries and nothing from the skin step is replaced.
            AddSoundDeviceOptions(@__ctrl.Items);
            return @__ctrl;
        }
        /// <summary>
        /// Template body for the sound device sub-row. It casts the container to IParserAccessor
        /// and appends three children in order: a label, the new list box, and whitespace. Because
        /// they render in the order they are added, the label appears before the list.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private void BuildSoundDeviceRow(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // The label text is "Tuner Output", while the sub-row's Title is "SoundDevice". The
            // two strings are set independently of each other.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("Tuner Output"));
            System.Web.UI.WebControls.ListBox @__ctrl1;
            // A fresh list box is created each time this template body runs, which also replaces
            // ListBoxSoundDevice with the new instance.
            @__ctrl1 = this.CreateSoundDeviceListBox();
            @__parser.AddParsedSubObject(@__ctrl1);
            // This literal contains only line breaks and spaces, so it changes the markup layout
            // but adds no visible content.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    \r\n                    \r\n                "));
        }
        /// <summary>
        /// Creates the sound device sub-row user control and stores it in ConfigSubRowSoundDevice.
        /// It gives the control a template whose body is BuildSoundDeviceRow, then initializes the
        /// control and sets its ID and Title.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private usercontrols_config_configsubrowcontrol_ascx CreateConfigSubRowControl() {
            usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            @__ctrl = new usercontrols_config_configsubrowcontrol_ascx();
            this.ConfigSubRowSoundDevice = @__ctrl;
            System.Web.UI.CompiledTemplateBuilder @__builder;
            // CompiledTemplateBuilder wraps the BuildSoundDeviceRow delegate as a template. Each
            // time the template is instantiated, the delegate runs against the container it is
            // given.
            @__builder = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.BuildSoundDeviceRow));
            // Content receives the builder, not built controls. The label and list box exist only
            // after the sub-row instantiates this template.
            @__ctrl.Content = @__builder;
            System.Web.UI.UserControl @__parser = @__ctrl;
            // As with the config tab, the sub-row is initialized against the page before its ID
            // and Title are assigned.
            @__parser.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigSubRowSoundDevice";
            @__ctrl.Title = "SoundDevice";
            return @__ctrl;
        }
        /// <summary>
        /// Each of the sixteen speaker option factories sets only a Value, counting from zero.
        /// Option N gets N-1, so option 01 gets "0", option 10 gets "9" and option 16 gets "15".
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private System.Web.UI.WebControls.ListItem CreateSpeakerOption01() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            System.Web.UI.WebControls.ListItem @__parser = @__ctrl;
            // With no Text set, the entry displays its Value, so the user sees "0" for the first
            // item.
            @__parser.Value = "0";
            return @__ctrl;
        }
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private System.Web.UI.WebControls.ListItem CreateSpeakerOption02() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            System.Web.UI.WebControls.ListItem @__parser = @__ctrl;
            @__parser.Value = "1";
            return @__ctrl;
        }
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private System.Web.UI.WebControls.ListItem CreateSpeakerOption03() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            System.Web.UI.WebControls.ListItem @__parser = @__ctrl;
            @__parser.Value = "2";
            return @__ctrl;
        }
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private System.Web.UI.WebControls.ListItem CreateSpeakerOption04() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            System.Web.UI.WebControls.ListItem @__parser = @__ctrl;
            @__parser.Value = "3";
            return @__ctrl;
        }
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private System.Web.UI.WebControls.ListItem CreateSpeakerOption05() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            System.Web.UI.WebControls.ListItem @__parser = @__ctrl;
            @__parser.Value = "4";
            return @__ctrl;
        }
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private System.Web.UI.WebControls.ListItem CreateSpeakerOption06() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            System.Web.UI.WebControls.ListItem @__parser = @__ctrl;
            @__parser.Value = "5";
            return @__ctrl;
        }
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private System.Web.UI.WebControls.ListItem CreateSpeakerOption07() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            System.Web.UI.WebControls.ListItem @__parser = @__ctrl;
            @__parser.Value = "6";
            return @__ctrl;
        }
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private System.Web.UI.WebControls.ListItem CreateSpeakerOption08() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            System.Web.UI.WebControls.ListItem @__parser = @__ctrl;
            @__parser.Value = "7";
            return @__ctrl;
        }
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private System.Web.UI.WebControls.ListItem CreateSpeakerOption09() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            System.Web.UI.WebControls.ListItem @__parser = @__ctrl;
            @__parser.Value = "8";
            return @__ctrl;
        }
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private System.Web.UI.WebControls.ListItem CreateSpeakerOption10() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            System.Web.UI.WebControls.ListItem @__parser = @__ctrl;
            @__parser.Value = "9";
            return @__ctrl;
        }
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private System.Web.UI.WebControls.ListItem CreateSpeakerOption11() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            System.Web.UI.WebControls.ListItem @__parser = @__ctrl;
            @__parser.Value = "10";
            return @__ctrl;
        }
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private System.Web.UI.WebControls.ListItem CreateSpeakerOption12() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            System.Web.UI.WebControls.ListItem @__parser = @__ctrl;
            @__parser.Value = "11";
            return @__ctrl;
        }
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private System.Web.UI.WebControls.ListItem CreateSpeakerOption13() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            System.Web.UI.WebControls.ListItem @__parser = @__ctrl;
            @__parser.Value = "12";
            return @__ctrl;
        }
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private System.Web.UI.WebControls.ListItem CreateSpeakerOption14() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            System.Web.UI.WebControls.ListItem @__parser = @__ctrl;
            @__parser.Value = "13";
            return @__ctrl;
        }
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private System.Web.UI.WebControls.ListItem CreateSpeakerOption15() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            System.Web.UI.WebControls.ListItem @__parser = @__ctrl;
            @__parser.Value = "14";
            return @__ctrl;
        }
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private System.Web.UI.WebControls.ListItem CreateSpeakerOption16() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            System.Web.UI.WebControls.ListItem @__parser = @__ctrl;
            @__parser.Value = "15";
            return @__ctrl;
        }
        /// <summary>
        /// Adds the speaker options in order, so each zero-based index equals the item's value:
        /// index 0 holds "0" and index 15 holds "15". This holds only while the call order matches
        /// the option numbering.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private void AddSpeakerOptions(System.Web.UI.WebControls.ListItemCollection @__ctrl) {
            @__ctrl.Add(this.CreateSpeakerOption01());
            @__ctrl.Add(this.CreateSpeakerOption02());
            @__ctrl.Add(this.CreateSpeakerOption03());
            @__ctrl.Add(this.CreateSpeakerOption04());
            @__ctrl.Add(this.CreateSpeakerOption05());
            @__ctrl.Add(this.CreateSpeakerOption06());
            @__ctrl.Add(this.CreateSpeakerOption07());
            @__ctrl.Add(this.CreateSpeakerOption08());
            @__ctrl.Add(this.CreateSpeakerOption09());
            @__ctrl.Add(this.CreateSpeakerOption10());
            @__ctrl.Add(this.CreateSpeakerOption11());
            @__ctrl.Add(this.CreateSpeakerOption12());
            @__ctrl.Add(this.CreateSpeakerOption13());
            @__ctrl.Add(this.CreateSpeakerOption14());
            @__ctrl.Add(this.CreateSpeakerOption15());
            @__ctrl.Add(this.CreateSpeakerOption16());
        }
        /// <summary>
        /// Builds the speaker list box, stores it in ListBoxSelectSpeaker and fills it with the
        /// sixteen numeric entries. Each call overwrites that field with a new instance.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private System.Web.UI.WebControls.ListBox CreateSpeakerListBox() {
            System.Web.UI.WebControls.ListBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListBox();
            // The field is assigned before styling and items, so the field and the list box being
            // configured are the same object from this point on.
            this.ListBoxSelectSpeaker = @__ctrl;
            System.Web.UI.WebControls.ListBox @__parser = @__ctrl;
            @__parser.TemplateControl = this;
            // The skin is applied before Width, Rows and SelectionMode, so those three values
            // override the same settings in a skin.
            @__parser.ApplyStyleSheetSkin(this.Page);
            // The ID "listBoxSoundSpeaker" does not match the field name ListBoxSelectSpeaker, so
            // a lookup by ID needs this exact string.
            @__ctrl.ID = "listBoxSoundSpeaker";
            @__ctrl.Width = System.Web.UI.WebControls.Unit.Pixel(250);
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            // Items are added last, leaving exactly the sixteen entries valued "0" to "15", with
            // index equal to value.
            AddSpeakerOptions(@__ctrl.Items);
            return @__ctrl;
        }
        /// <summary>
        /// Template body for a speaker row. It appends the label "Speaker Layout", a new speaker
        /// list box, and whitespace to the container through IParserAccessor, in that order.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
        private void BuildSpeakerRow(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("Speaker Layout"));
            System.Web.UI.WebControls.ListBox @__ctrl1;
            // Each run creates a new list box and replaces ListBoxSelectSpeaker, so page code sees
            // the most recent instance.
            @__ctrl1 = this.CreateSpeakerListBox();
            @__parser.AddParsedSubObject(@__ctrl1);
            // This trailing literal holds only line breaks and spaces and adds no visible content.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    \r\n                "));
        }
    }
}
