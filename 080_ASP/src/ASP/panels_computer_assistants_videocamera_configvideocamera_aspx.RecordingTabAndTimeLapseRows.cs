/*
 * Builds part of the video camera configuration page's control tree from fixed settings, resolving
 * each control through the runtime's web object activator when one is registered. The recording
 * tab is a tab control whose content template places fifteen config rows, and the last of these
 * holds the recording program editor. A second group of builders nests bool, integer, text box,
 * label and list box controls inside config rows and sub-rows for the time-lapse settings. Each
 * nested builder runs only when its parent's template delegate is invoked. Builders that store
 * into a page field do so before the control is initialized and configured, so page code reads the
 * same instance that is rendered.
 */
namespace ASP {
    using System;
    using System.Diagnostics;
    using System.Globalization;
    using System.Resources;
    using System.Security.Authentication.ExtendedProtection;
    using System.Web;
    using System.Web.Caching;
    using System.Web.DynamicData;
    using System.Web.HtmlControls;
    using System.Web.Profile;
    using System.Web.Security;
    using System.Web.SessionState;
    using System.Web.UI;
    using System.Web.UI.HtmlControls;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;
    using Ext.Net;
    using HOUSEBASEDATA.My.Resources;
    
    
    /// <summary>
    ///panels_computer_assistants_videocamera_configvideocamera_aspx
    ///</summary>
    public partial class panels_computer_assistants_videocamera_configvideocamera_aspx : global::Panels_Computer_Assistants_VideoCamera_ConfigVideoCamera, System.Web.IHttpHandler {
        
        #region BuildControl Methods
        
        /// <summary>
        /// Builds an unnamed config row with a bold, fixed title and no content template. It stores
        /// no page field and sets no ID, so it is reached only through its position in the
        /// recording tab's children.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_config_configrowcontrol_ascx __BuildControl__control223() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            // WebObjectActivator is null unless the application registers a service provider. When
            // it is null, the control is created with its parameterless constructor.
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(HttpRuntime.WebObjectActivator));
            if ((serviceProvider != null)) {
                // The result of GetService is cast and then used with no null check, so a
                // registered provider must return an instance for this exact type. A null result
                // would fail at the first member call below.
                global::System.Web.UI.UserControl userControl = ((global::System.Web.UI.UserControl)(serviceProvider.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
                @__ctrl = ((usercontrols_config_configrowcontrol_ascx)(userControl));
            }
            else {
                @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            }
            ((global::System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            // The title is a literal string and not a resource lookup, so it does not change with
            // the current UI culture.
            @__ctrl.IsBold = true;
            @__ctrl.Title = "PopUp";
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the recording program editor and stores it in the PrgRecButton page field. This
        /// is the only control that the template of the program row places.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_config_prgeditcontrol_ascx __BuildControlPrgRecButton() {
            usercontrols_config_prgeditcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(HttpRuntime.WebObjectActivator));
            if ((serviceProvider != null)) {
                global::System.Web.UI.UserControl userControl = ((global::System.Web.UI.UserControl)(serviceProvider.GetService(typeof(usercontrols_config_prgeditcontrol_ascx))));
                @__ctrl = ((usercontrols_config_prgeditcontrol_ascx)(userControl));
            }
            else {
                @__ctrl = new usercontrols_config_prgeditcontrol_ascx();
            }
            // The field is assigned before initialization and before the ID is set, so any code
            // that reads PrgRecButton gets this same instance as soon as it exists.
            this.PrgRecButton = @__ctrl;
            ((global::System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            @__ctrl.ID = "PrgRecButton";
            // Desc is a fixed string and not a resource lookup, so it stays the same in every
            // culture.
            @__ctrl.Desc = "Prg_Rec_Button";
            return @__ctrl;
        }
        
        /// <summary>
        /// Template body for the recording program row. It adds whitespace, then the program
        /// editor, then more whitespace to whatever container the row passes in, so the editor ends
        /// up as the only non-literal child.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control225(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            
            // Literal controls keep the whitespace from the markup layout. Removing them changes
            // only the rendered spacing and not the control logic.
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            
            usercontrols_config_prgeditcontrol_ascx @__ctrl1;
            @__ctrl1 = this.__BuildControlPrgRecButton();
            __parser.AddParsedSubObject(@__ctrl1);
            
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
        }
        
        /// <summary>
        /// Builds the recording program row that holds the program editor. It gets no page field
        /// and no ID.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_config_configrowcontrol_ascx __BuildControl__control224() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(HttpRuntime.WebObjectActivator));
            if ((serviceProvider != null)) {
                global::System.Web.UI.UserControl userControl = ((global::System.Web.UI.UserControl)(serviceProvider.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
                @__ctrl = ((usercontrols_config_configrowcontrol_ascx)(userControl));
            }
            else {
                @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            }
            // Only a delegate is stored here. __BuildControl__control225, and so the creation of
            // PrgRecButton, runs only when the row instantiates its Content template. Until then,
            // the PrgRecButton field stays unset.
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control225));
            ((global::System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            // GetGlobalResourceObject returns an object, and Convert.ToString turns a missing
            // resource (null) into an empty string. A missing key therefore produces a blank title
            // rather than an exception.
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_VIDEO_RECORDING_PROGRAM"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_VIDEO_RECORDING_PROGRAM_DESC"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Template body for the recording tab. It adds fifteen config rows, separated by
        /// whitespace literals, in a fixed order, and that order is the order in which they render.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control149(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            
            // Each builder call below creates its row at the moment it is added. A row whose
            // builder also sets a page field only sets that field when this template runs.
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            
            usercontrols_config_configrowcontrol_ascx @__ctrl1;
            @__ctrl1 = this.__BuildControl__control150();
            __parser.AddParsedSubObject(@__ctrl1);
            
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            
            usercontrols_config_configrowcontrol_ascx @__ctrl2;
            @__ctrl2 = this.__BuildControlConfigRowVideoFps();
            __parser.AddParsedSubObject(@__ctrl2);
            
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            
            usercontrols_config_configrowcontrol_ascx @__ctrl3;
            @__ctrl3 = this.__BuildControl__control170();
            __parser.AddParsedSubObject(@__ctrl3);
            
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            
            usercontrols_config_configrowcontrol_ascx @__ctrl4;
            @__ctrl4 = this.__BuildControl__control183();
            __parser.AddParsedSubObject(@__ctrl4);
            
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            
            usercontrols_config_configrowcontrol_ascx @__ctrl5;
            @__ctrl5 = this.__BuildControlConfigRowVideoMaxLength();
            __parser.AddParsedSubObject(@__ctrl5);
            
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            
            usercontrols_config_configrowcontrol_ascx @__ctrl6;
            @__ctrl6 = this.__BuildControlConfigRowLogRecVideo();
            __parser.AddParsedSubObject(@__ctrl6);
            
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            
            usercontrols_config_configrowcontrol_ascx @__ctrl7;
            @__ctrl7 = this.__BuildControl__control194();
            __parser.AddParsedSubObject(@__ctrl7);
            
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            
            usercontrols_config_configrowcontrol_ascx @__ctrl8;
            @__ctrl8 = this.__BuildControl__control196();
            __parser.AddParsedSubObject(@__ctrl8);
            
            // The double newline adds a blank line in the rendered source between the first eight
            // rows and the next group. It only affects spacing.
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n        "));
            
            usercontrols_config_configrowcontrol_ascx @__ctrl9;
            @__ctrl9 = this.__BuildControl__control198();
            __parser.AddParsedSubObject(@__ctrl9);
            
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            
            usercontrols_config_configrowcontrol_ascx @__ctrl10;
            @__ctrl10 = this.__BuildControlConfigRowPhotoPicQuality();
            __parser.AddParsedSubObject(@__ctrl10);
            
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            
            usercontrols_config_configrowcontrol_ascx @__ctrl11;
            @__ctrl11 = this.__BuildControlConfigRowLogRecPhoto();
            __parser.AddParsedSubObject(@__ctrl11);
            
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            
            usercontrols_config_configrowcontrol_ascx @__ctrl12;
            @__ctrl12 = this.__BuildControl__control219();
            __parser.AddParsedSubObject(@__ctrl12);
            
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            
            usercontrols_config_configrowcontrol_ascx @__ctrl13;
            @__ctrl13 = this.__BuildControl__control221();
            __parser.AddParsedSubObject(@__ctrl13);
            
            // The same double-newline spacing separates the group that ends with
            // __BuildControl__control221 from the final two rows.
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n        "));
            
            // The bold fixed-title row comes just before the program row. Moving these calls
            // reorders the rendered rows.
            usercontrols_config_configrowcontrol_ascx @__ctrl14;
            @__ctrl14 = this.__BuildControl__control223();
            __parser.AddParsedSubObject(@__ctrl14);
            
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            
            usercontrols_config_configrowcontrol_ascx @__ctrl15;
            // This is the last row, and it is the one that nests the program editor template.
            @__ctrl15 = this.__BuildControl__control224();
            __parser.AddParsedSubObject(@__ctrl15);
            
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
        }
        
        /// <summary>
        /// Builds the recording tab. The tab is stored in the ConfigTabRecording page field, and
        /// its content is the fifteen-row template above.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_config_configtabcontrol_ascx __BuildControlConfigTabRecording() {
            usercontrols_config_configtabcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(HttpRuntime.WebObjectActivator));
            if ((serviceProvider != null)) {
                global::System.Web.UI.UserControl userControl = ((global::System.Web.UI.UserControl)(serviceProvider.GetService(typeof(usercontrols_config_configtabcontrol_ascx))));
                @__ctrl = ((usercontrols_config_configtabcontrol_ascx)(userControl));
            }
            else {
                @__ctrl = new usercontrols_config_configtabcontrol_ascx();
            }
            // The field is set before Content and initialization, so ConfigTabRecording refers to
            // this instance even while the rest of its setup below is still running.
            this.ConfigTabRecording = @__ctrl;
            // Like the row content, the tab's fifteen rows are not built here. They are built when
            // the tab instantiates this template delegate.
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control149));
            ((global::System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigTabRecording";
            // Tab and Title come from two different resource keys, CONFIG_RECORDINGS and
            // CONFIG_VIDEO_RECORDINGS_TAB_TITLE. Each one is converted with the current culture,
            // and a missing key becomes an empty string.
            @__ctrl.Tab = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_RECORDINGS"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_VIDEO_RECORDINGS_TAB_TITLE"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the bool control stored in BoolTimeLapsPermanentlyEnabled. Only its ID is set
        /// here, so every other setting comes from the control's own defaults.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_config_boolcontrol_ascx __BuildControlBoolTimeLapsPermanentlyEnabled() {
            usercontrols_config_boolcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(HttpRuntime.WebObjectActivator));
            if ((serviceProvider != null)) {
                global::System.Web.UI.UserControl userControl = ((global::System.Web.UI.UserControl)(serviceProvider.GetService(typeof(usercontrols_config_boolcontrol_ascx))));
                @__ctrl = ((usercontrols_config_boolcontrol_ascx)(userControl));
            }
            else {
                @__ctrl = new usercontrols_config_boolcontrol_ascx();
            }
            this.BoolTimeLapsPermanentlyEnabled = @__ctrl;
            ((global::System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            @__ctrl.ID = "BoolTimeLapsPermanentlyEnabled";
            return @__ctrl;
        }
        
        /// <summary>
        /// Template body of the first time-lapse sub-row. It places only the bool control, wrapped
        /// in whitespace literals.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control229(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            
            usercontrols_config_boolcontrol_ascx @__ctrl1;
            @__ctrl1 = this.__BuildControlBoolTimeLapsPermanentlyEnabled();
            __parser.AddParsedSubObject(@__ctrl1);
            
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
        }
        
        /// <summary>
        /// Builds the first of the two sub-rows inside the time-lapse auto-record row. It has no
        /// ID, no page field and no IsLastSubRow flag, unlike the second sub-row.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_config_configsubrowcontrol_ascx __BuildControl__control228() {
            usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(HttpRuntime.WebObjectActivator));
            if ((serviceProvider != null)) {
                global::System.Web.UI.UserControl userControl = ((global::System.Web.UI.UserControl)(serviceProvider.GetService(typeof(usercontrols_config_configsubrowcontrol_ascx))));
                @__ctrl = ((usercontrols_config_configsubrowcontrol_ascx)(userControl));
            }
            else {
                @__ctrl = new usercontrols_config_configsubrowcontrol_ascx();
            }
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control229));
            ((global::System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_VIDEO_RECORDING_TIMELAPSE_PERMANENTLY_ACTIVATED"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the label stored in the page field named after, which shows the text placed
        /// before the day count in the auto-delete sub-row.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label __BuildControlafter() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(HttpRuntime.WebObjectActivator));
            if ((serviceProvider != null)) {
                global::System.Web.UI.Control control = ((global::System.Web.UI.Control)(serviceProvider.GetService(typeof(System.Web.UI.WebControls.Label))));
                @__ctrl = ((System.Web.UI.WebControls.Label)(control));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            this.after = @__ctrl;
            // Setting TemplateControl ties the label to this page for template-relative
            // operations, because it is being created outside normal markup parsing.
            @__ctrl.TemplateControl = this;
            // The theme skin is applied before ID and Text are set, so the explicit values
            // assigned below override any values the skin supplies.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "after";

            // A missing CONFIG_VIDEO_UNIT_AFTER resource gives an empty label text and does not
            // cause an error.
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject( "Resource", "CONFIG_VIDEO_UNIT_AFTER"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the integer input stored in IntTimeLapseDeleteAfterDays. Its unit text comes from
        /// the days resource.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_config_integercontrol_ascx __BuildControlIntTimeLapseDeleteAfterDays() {
            usercontrols_config_integercontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(HttpRuntime.WebObjectActivator));
            if ((serviceProvider != null)) {
                global::System.Web.UI.UserControl userControl = ((global::System.Web.UI.UserControl)(serviceProvider.GetService(typeof(usercontrols_config_integercontrol_ascx))));
                @__ctrl = ((usercontrols_config_integercontrol_ascx)(userControl));
            }
            else {
                @__ctrl = new usercontrols_config_integercontrol_ascx();
            }
            this.IntTimeLapseDeleteAfterDays = @__ctrl;
            ((global::System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            @__ctrl.ID = "IntTimeLapseDeleteAfterDays";
            // Width is assigned the plain number 50 here, while the text boxes below use an
            // explicit pixel Unit.
            @__ctrl.Width = 50;
            @__ctrl.Unit = System.Convert.ToString(GetGlobalResourceObject( "Resource", "CONFIG_VIDEO_UNIT_DAYS"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Template body of the auto-delete sub-row. The order is label, one space, then the
        /// integer input, so the row reads as the label text followed by the day count and its
        /// unit.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control231(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            
            System.Web.UI.WebControls.Label @__ctrl1;
            @__ctrl1 = this.__BuildControlafter();
            __parser.AddParsedSubObject(@__ctrl1);
            
            // This single-space literal is the only separator between the label and the input.
            // Without it, the two render with no gap between them.
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(" "));
            
            usercontrols_config_integercontrol_ascx @__ctrl2;
            @__ctrl2 = this.__BuildControlIntTimeLapseDeleteAfterDays();
            __parser.AddParsedSubObject(@__ctrl2);
            
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
        }
        
        /// <summary>
        /// Builds the second time-lapse sub-row, the auto-delete setting, with its title and
        /// subtitle taken from resources.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_config_configsubrowcontrol_ascx __BuildControl__control230() {
            usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(HttpRuntime.WebObjectActivator));
            if ((serviceProvider != null)) {
                global::System.Web.UI.UserControl userControl = ((global::System.Web.UI.UserControl)(serviceProvider.GetService(typeof(usercontrols_config_configsubrowcontrol_ascx))));
                @__ctrl = ((usercontrols_config_configsubrowcontrol_ascx)(userControl));
            }
            else {
                @__ctrl = new usercontrols_config_configsubrowcontrol_ascx();
            }
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control231));
            ((global::System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            // IsLastSubRow is set only on this sub-row, matching its place as the second and final
            // child that __BuildControl__control227 adds.
            @__ctrl.IsLastSubRow = true;
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_VIDEO_RECORDING_TIMELAPSE_AUTO_DELETE"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_VIDEO_RECORDING_TIMELAPSE_AUTO_DELETE_DESC"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Template body of the time-lapse auto-record row. It adds the permanently-enabled sub-row
        /// first and the auto-delete sub-row second, and that order matches which sub-row is marked
        /// as last.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control227(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            
            usercontrols_config_configsubrowcontrol_ascx @__ctrl1;
            @__ctrl1 = this.__BuildControl__control228();
            __parser.AddParsedSubObject(@__ctrl1);
            
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            
            usercontrols_config_configsubrowcontrol_ascx @__ctrl2;
            @__ctrl2 = this.__BuildControl__control230();
            __parser.AddParsedSubObject(@__ctrl2);
            
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
        }
        
        /// <summary>
        /// Builds the time-lapse auto-record row and stores it in
        /// ConfigRowTimeLapsPermanentlyEnabled. Its two sub-rows, along with the bool, label and
        /// integer fields inside them, exist only after its template is instantiated.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowTimeLapsPermanentlyEnabled() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(HttpRuntime.WebObjectActivator));
            if ((serviceProvider != null)) {
                global::System.Web.UI.UserControl userControl = ((global::System.Web.UI.UserControl)(serviceProvider.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
                @__ctrl = ((usercontrols_config_configrowcontrol_ascx)(userControl));
            }
            else {
                @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowTimeLapsPermanentlyEnabled = @__ctrl;
            // Here the content is the delegate for __BuildControl__control227, which builds both
            // sub-rows in sequence when invoked.
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control227));
            ((global::System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowTimeLapsPermanentlyEnabled";
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_VIDEO_RECORDING_TIMELAPSE_AUTO_RECORD"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_VIDEO_RECORDING_TIMELAPSE_AUTO_RECORD_DESC"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the text box stored in TextBoxTimeLapsPicsPerMin. No text, validation or numeric
        /// limits are set here, so any value check has to happen where the entered value is read.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.TextBox __BuildControlTextBoxTimeLapsPicsPerMin() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(HttpRuntime.WebObjectActivator));
            if ((serviceProvider != null)) {
                global::System.Web.UI.Control control = ((global::System.Web.UI.Control)(serviceProvider.GetService(typeof(System.Web.UI.WebControls.TextBox))));
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(control));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxTimeLapsPicsPerMin = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBoxTimeLapsPicsPerMin";
            // The width is fixed at 50 pixels. This width is shared by both time-lapse minute and
            // rate boxes.
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(50D, System.Web.UI.WebControls.UnitType.Pixel);
            // Writing to Attributes["style"] adds right alignment for the entered digits on top of
            // the width set above.
            @__ctrl.Attributes["style"] = "text-align: right";
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the label stored in the field named
        /// CONFIG_VIDEO_RECORDING_TIMELAPSE_IMAGES_PER_MINUTE. Its ID matches the field name.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label __BuildControlCONFIG_VIDEO_RECORDING_TIMELAPSE_IMAGES_PER_MINUTE() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(HttpRuntime.WebObjectActivator));
            if ((serviceProvider != null)) {
                global::System.Web.UI.Control control = ((global::System.Web.UI.Control)(serviceProvider.GetService(typeof(System.Web.UI.WebControls.Label))));
                @__ctrl = ((System.Web.UI.WebControls.Label)(control));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            this.CONFIG_VIDEO_RECORDING_TIMELAPSE_IMAGES_PER_MINUTE = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "CONFIG_VIDEO_RECORDING_TIMELAPSE_IMAGES_PER_MINUTE";

            return @__ctrl;
        }
        
        /// <summary>
        /// Template body of the images-per-minute row. It places the text box, then a space and a
        /// newline, then the label, so the label follows the box.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control232(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            
            System.Web.UI.WebControls.TextBox @__ctrl1;
            @__ctrl1 = this.__BuildControlTextBoxTimeLapsPicsPerMin();
            __parser.AddParsedSubObject(@__ctrl1);
            
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl(" \r\n                "));
            
            System.Web.UI.WebControls.Label @__ctrl2;
            @__ctrl2 = this.__BuildControlCONFIG_VIDEO_RECORDING_TIMELAPSE_IMAGES_PER_MINUTE();
            __parser.AddParsedSubObject(@__ctrl2);
            
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
        }
        
        /// <summary>
        /// Builds the images-per-minute row stored in ConfigRowTimeLapsPicPerMin. Its text box and
        /// label exist once the row instantiates the __BuildControl__control232 template.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowTimeLapsPicPerMin() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(HttpRuntime.WebObjectActivator));
            if ((serviceProvider != null)) {
                global::System.Web.UI.UserControl userControl = ((global::System.Web.UI.UserControl)(serviceProvider.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
                @__ctrl = ((usercontrols_config_configrowcontrol_ascx)(userControl));
            }
            else {
                @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowTimeLapsPicPerMin = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control232));
            ((global::System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowTimeLapsPicPerMin";
            // Title and the field name of the label share the resource key
            // CONFIG_VIDEO_RECORDING_TIMELAPSE_IMAGES_PER_MINUTE. Subtitle uses the key with _DESC
            // appended.
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_VIDEO_RECORDING_TIMELAPSE_IMAGES_PER_MINUTE"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_VIDEO_RECORDING_TIMELAPSE_IMAGES_PER_MINUTE_DESC"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the text box stored in TextBoxTimeLapsNewFileAfterMin. It has the same 50-pixel,
        /// right-aligned setup as the images-per-minute box.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.TextBox __BuildControlTextBoxTimeLapsNewFileAfterMin() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(HttpRuntime.WebObjectActivator));
            if ((serviceProvider != null)) {
                global::System.Web.UI.Control control = ((global::System.Web.UI.Control)(serviceProvider.GetService(typeof(System.Web.UI.WebControls.TextBox))));
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(control));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxTimeLapsNewFileAfterMin = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBoxTimeLapsNewFileAfterMin";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(50D, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.Attributes["style"] = "text-align: right";
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the label stored in CONFIG_VIDEO_RECORDING_MINUTES, which appears after the
        /// minutes text box.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label __BuildControlCONFIG_VIDEO_RECORDING_MINUTES() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(HttpRuntime.WebObjectActivator));
            if ((serviceProvider != null)) {
                global::System.Web.UI.Control control = ((global::System.Web.UI.Control)(serviceProvider.GetService(typeof(System.Web.UI.WebControls.Label))));
                @__ctrl = ((System.Web.UI.WebControls.Label)(control));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            this.CONFIG_VIDEO_RECORDING_MINUTES = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "CONFIG_VIDEO_RECORDING_MINUTES";

            return @__ctrl;
        }
        
        /// <summary>
        /// Template body of the time-lapse duration row. It places the minutes text box and then
        /// its label, with whitespace literals around them.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control233(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            
            System.Web.UI.WebControls.TextBox @__ctrl1;
            @__ctrl1 = this.__BuildControlTextBoxTimeLapsNewFileAfterMin();
            __parser.AddParsedSubObject(@__ctrl1);
            
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            
            System.Web.UI.WebControls.Label @__ctrl2;
            @__ctrl2 = this.__BuildControlCONFIG_VIDEO_RECORDING_MINUTES();
            __parser.AddParsedSubObject(@__ctrl2);
            
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
        }
        
        /// <summary>
        /// Builds the time-lapse duration row stored in ConfigRowTimeLapsNewFileAfterMin, with the
        /// __BuildControl__control233 template as its content.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowTimeLapsNewFileAfterMin() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(HttpRuntime.WebObjectActivator));
            if ((serviceProvider != null)) {
                global::System.Web.UI.UserControl userControl = ((global::System.Web.UI.UserControl)(serviceProvider.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
                @__ctrl = ((usercontrols_config_configrowcontrol_ascx)(userControl));
            }
            else {
                @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowTimeLapsNewFileAfterMin = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control233));
            ((global::System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowTimeLapsNewFileAfterMin";
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_VIDEO_RECORDING_TIMELAPSE_MAX_DURATION"), System.Globalization.CultureInfo.CurrentCulture);
            // The subtitle comes from the key CONFIG_VIDEO_MAX_LENGHT_DESC, spelled exactly as it
            // appears. Changing the spelling here without changing the resource yields an empty
            // subtitle.
            @__ctrl.Subtitle = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_VIDEO_MAX_LENGHT_DESC"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the list box stored in ListBoxLogTimeLaps. No items are added here, so its
        /// entries must be supplied wherever the field is filled.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListBox __BuildControlListBoxLogTimeLaps() {
            System.Web.UI.WebControls.ListBox @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(HttpRuntime.WebObjectActivator));
            if ((serviceProvider != null)) {
                global::System.Web.UI.Control control = ((global::System.Web.UI.Control)(serviceProvider.GetService(typeof(System.Web.UI.WebControls.ListBox))));
                @__ctrl = ((System.Web.UI.WebControls.ListBox)(control));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.ListBox();
            }
            this.ListBoxLogTimeLaps = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "ListBoxLogTimeLaps";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(200D, System.Web.UI.WebControls.UnitType.Pixel);
            // With Rows set to 1 and single selection, the control renders as a one-line select
            // element, so the user sees and picks one entry at a time.
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            return @__ctrl;
        }
        
        /// <summary>
        /// Template body of the log-entries sub-row. It places only the list box.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control236(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            
            System.Web.UI.WebControls.ListBox @__ctrl1;
            @__ctrl1 = this.__BuildControlListBoxLogTimeLaps();
            __parser.AddParsedSubObject(@__ctrl1);
            
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
        }
        
        /// <summary>
        /// Builds a sub-row titled from CONFIG_VIDEO_RECORDING_LOG_ENTRIES that holds the log list
        /// box. It has no ID and no page field.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_config_configsubrowcontrol_ascx __BuildControl__control235() {
            usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(HttpRuntime.WebObjectActivator));
            if ((serviceProvider != null)) {
                global::System.Web.UI.UserControl userControl = ((global::System.Web.UI.UserControl)(serviceProvider.GetService(typeof(usercontrols_config_configsubrowcontrol_ascx))));
                @__ctrl = ((usercontrols_config_configsubrowcontrol_ascx)(userControl));
            }
            else {
                @__ctrl = new usercontrols_config_configsubrowcontrol_ascx();
            }
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control236));
            ((global::System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_VIDEO_RECORDING_LOG_ENTRIES"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the 200-pixel text box stored in TextBoxLogTimeLapsColumn. Unlike the numeric
        /// boxes, it gets no right-alignment style, so its text keeps the default alignment.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.TextBox __BuildControlTextBoxLogTimeLapsColumn() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(HttpRuntime.WebObjectActivator));
            if ((serviceProvider != null)) {
                global::System.Web.UI.Control control = ((global::System.Web.UI.Control)(serviceProvider.GetService(typeof(System.Web.UI.WebControls.TextBox))));
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(control));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxLogTimeLapsColumn = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBoxLogTimeLapsColumn";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(200D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        #endregion
    }
}
