/*
 * Builds the fixed control tree of the ConfigProcessStep.ascx user control, so that the inherited
 * base class finds its input controls in named fields. FrameworkInitialize calls
 * __BuildControlTree, which adds one tab control. That tab's content template lays out eight
 * config rows in a set order: description, entry and exit programs, previous, next and timeout
 * steps, timeout time and delete. Each row's content template in turn creates one input control
 * and stores it in a base-class field, such as DescTextBox or PrevDropDown. Every control is
 * created through WebObjectActivatorStandIn.WebObjectActivator when it is set, or with new
 * otherwise. Row titles and subtitles come from the "Resource" global resource set in the current
 * culture.
 */
namespace ASP {
    using System;
    using System.Drawing;
    using System.Diagnostics;
    using System.Web;
    using System.Web.Security;
    using System.Web.UI;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;
    using System.Web.UI.HtmlControls;
    
    
    /// <summary>
    /// Derives from Panels_Computer_Assistants_SetProcess_ConfigProcessStep and fills that class's
    /// control fields while the tree is built, so the base class can read and write them once
    /// building is done. All building methods are private and run only from FrameworkInitialize,
    /// directly or through templates handed to the row and tab controls.
    /// </summary>
    public class panels_computer_assistants_setprocess_configprocessstep_ascx : global::Panels_Computer_Assistants_SetProcess_ConfigProcessStep {
        
        /// <summary>
        /// Static, so it is shared by every instance of this control in the AppDomain; it turns
        /// true after the first constructor has loaded __stringResource, and later constructors
        /// then skip the load.
        /// </summary>
        private static bool __initialized;
        
        /// <summary>
        /// Holds the string resource read once by the first constructor and handed to
        /// SetStringResourcePointer in FrameworkInitialize; it stays null until a constructor has
        /// run.
        /// </summary>
        private static object __stringResource;
        
        [System.Diagnostics.DebuggerNonUserCode()]
        public panels_computer_assistants_setprocess_configprocessstep_ascx() {
            // The path is set before anything else so that later relative lookups made by this
            // control resolve against this control's own location.
            this.AppRelativeVirtualPath = "~/Panels/Computer/Assistants/SetProcess/ConfigProcessStep.ascx";
            // Only the first instance pays for ReadStringResource; the check and the two
            // assignments below are not under a lock, so two first instances built at the same
            // moment may each read the resource and store the same kind of value.
            if ((global::ASP.panels_computer_assistants_setprocess_configprocessstep_ascx.__initialized == false)) {
                global::ASP.panels_computer_assistants_setprocess_configprocessstep_ascx.__stringResource = this.ReadStringResource();
                global::ASP.panels_computer_assistants_setprocess_configprocessstep_ascx.__initialized = true;
            }
        }
        
        /// <summary>
        /// Creates the description text box and stores it in DescTextBox. It runs only when the
        /// Description row instantiates the template built from __BuildControl__control3, so
        /// DescTextBox stays null until that happens.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox __BuildControlDescTextBox() {
            System.Web.UI.WebControls.TextBox __ctrl = null;
            // With an activator set, the instance comes from its GetService and is cast to
            // TextBox, and a result of another type throws InvalidCastException. A null result is
            // not replaced by new, so the member access after the field assignment would then
            // throw.
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                __ctrl = ((System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                __ctrl = new System.Web.UI.WebControls.TextBox();
            }
            // The field is assigned before any property is set, so the base class sees the same
            // object that is configured below.
            this.DescTextBox = __ctrl;
            System.Web.UI.WebControls.TextBox __ctrl1 = __ctrl;
            // Plain web controls get this control as their template control and take their skin
            // from the page. The user controls built further down call InitializeAsUserControl
            // instead.
            __ctrl.TemplateControl = this;
            __ctrl.ApplyStyleSheetSkin(this.Page);
            __ctrl.ID = "DescTextBox";
            // Unit(250, Pixel) renders as a width of 250px; the height below works the same way
            // and gives 26px. The same two sizes are used for every text box and drop-down list in
            // this control.
            __ctrl.Width = new System.Web.UI.WebControls.Unit(250, System.Web.UI.WebControls.UnitType.Pixel);
            __ctrl.Height = new System.Web.UI.WebControls.Unit(26, System.Web.UI.WebControls.UnitType.Pixel);
            return __ctrl;
        }
        
        /// <summary>
        /// Content template of the Description row. It puts the description text box between two
        /// whitespace literals, so the row's content is three children in this order.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control3(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            // The literal holds the line break and indentation of the markup around the text box,
            // so the rendered HTML keeps that whitespace.
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            System.Web.UI.WebControls.TextBox __ctrl1 = this.__BuildControlDescTextBox();
            __parser.AddParsedSubObject(__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
        }
        
        /// <summary>
        /// Creates the Description config row and stores it in Description. Its content is deferred
        /// through a template, while its title and subtitle are resolved now from the global
        /// resources.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowcontrol_ascx __BuildControlDescription() {
            usercontrols_config_configrowcontrol_ascx __ctrl = null;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                __ctrl = ((usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                __ctrl = new usercontrols_config_configrowcontrol_ascx();
            }
            this.Description = __ctrl;
            usercontrols_config_configrowcontrol_ascx __ctrl1 = __ctrl;
            // Content is assigned before InitializeAsUserControl and before ID, so the row already
            // holds its template when it is initialised against the page.
            __ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control3));
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "Description";
            // GetGlobalResourceObject looks up the key in the "Resource" set for the current UI
            // culture. If the lookup gives null, Convert.ToString returns an empty string, so the
            // title is then blank rather than null.
            __ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "DESCRIPTION"), global::System.Globalization.CultureInfo.CurrentCulture);
            __ctrl.Subtitle = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_PROCESS_STEP_SETTINGS_DESCRIPTION_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        /// <summary>
        /// Creates the entry program editor and stores it in PrgEntry. It is reached only through
        /// the ConfigRowPRGEntry row's template, so PrgEntry is set only once that template runs.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_prgeditcontrol_ascx __BuildControlPrgEntry() {
            usercontrols_config_prgeditcontrol_ascx __ctrl = null;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                __ctrl = ((usercontrols_config_prgeditcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_prgeditcontrol_ascx))));
            }
            else {
                __ctrl = new usercontrols_config_prgeditcontrol_ascx();
            }
            this.PrgEntry = __ctrl;
            usercontrols_config_prgeditcontrol_ascx __ctrl1 = __ctrl;
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "PrgEntry";
            // HideTestButton is set to false explicitly, and PrgExit gets the same setting, so
            // both program editors are configured alike.
            __ctrl.HideTestButton = false;
            return __ctrl;
        }
        
        /// <summary>
        /// Content template of the ConfigRowPRGEntry row. It wraps the PrgEntry editor in the same
        /// two whitespace literals as the other rows.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control4(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            usercontrols_config_prgeditcontrol_ascx __ctrl1 = this.__BuildControlPrgEntry();
            __parser.AddParsedSubObject(__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
        }
        
        /// <summary>
        /// Creates the row that hosts the entry program editor and stores it in ConfigRowPRGEntry.
        /// Its title and subtitle use the CONFIG_PROCESS_STEP_SETTINGS_ENTRY_PRG keys and their
        /// _DESC companion.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowPRGEntry() {
            usercontrols_config_configrowcontrol_ascx __ctrl = null;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                __ctrl = ((usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                __ctrl = new usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowPRGEntry = __ctrl;
            usercontrols_config_configrowcontrol_ascx __ctrl1 = __ctrl;
            __ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control4));
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "ConfigRowPRGEntry";
            __ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_PROCESS_STEP_SETTINGS_ENTRY_PRG"), global::System.Globalization.CultureInfo.CurrentCulture);
            __ctrl.Subtitle = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_PROCESS_STEP_SETTINGS_ENTRY_PRG_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        /// <summary>
        /// Creates the exit program editor and stores it in PrgExit. It mirrors
        /// __BuildControlPrgEntry apart from the ID and the field it fills.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_prgeditcontrol_ascx __BuildControlPrgExit() {
            usercontrols_config_prgeditcontrol_ascx __ctrl = null;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                __ctrl = ((usercontrols_config_prgeditcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_prgeditcontrol_ascx))));
            }
            else {
                __ctrl = new usercontrols_config_prgeditcontrol_ascx();
            }
            this.PrgExit = __ctrl;
            usercontrols_config_prgeditcontrol_ascx __ctrl1 = __ctrl;
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "PrgExit";
            __ctrl.HideTestButton = false;
            return __ctrl;
        }
        
        /// <summary>
        /// Content template of the ConfigRowPRGExit row. It places PrgExit between whitespace
        /// literals.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control5(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            usercontrols_config_prgeditcontrol_ascx __ctrl1 = this.__BuildControlPrgExit();
            __parser.AddParsedSubObject(__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
        }
        
        /// <summary>
        /// Creates the row that hosts the exit program editor and stores it in ConfigRowPRGExit.
        /// Its labels come from the EXIT_PRG resource keys.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowPRGExit() {
            usercontrols_config_configrowcontrol_ascx __ctrl = null;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                __ctrl = ((usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                __ctrl = new usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowPRGExit = __ctrl;
            usercontrols_config_configrowcontrol_ascx __ctrl1 = __ctrl;
            __ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control5));
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "ConfigRowPRGExit";
            __ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_PROCESS_STEP_SETTINGS_EXIT_PRG"), global::System.Globalization.CultureInfo.CurrentCulture);
            __ctrl.Subtitle = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_PROCESS_STEP_SETTINGS_EXIT_PRG_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        /// <summary>
        /// Creates the drop-down list for the previous step and stores it in PrevDropDown. No items
        /// are added here, so the list is empty until other code fills it.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.DropDownList __BuildControlPrevDropDown() {
            System.Web.UI.WebControls.DropDownList __ctrl = null;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                __ctrl = ((System.Web.UI.WebControls.DropDownList)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.DropDownList))));
            }
            else {
                __ctrl = new System.Web.UI.WebControls.DropDownList();
            }
            this.PrevDropDown = __ctrl;
            System.Web.UI.WebControls.DropDownList __ctrl1 = __ctrl;
            __ctrl.TemplateControl = this;
            __ctrl.ApplyStyleSheetSkin(this.Page);
            __ctrl.ID = "PrevDropDown";
            __ctrl.Width = new System.Web.UI.WebControls.Unit(250, System.Web.UI.WebControls.UnitType.Pixel);
            __ctrl.Height = new System.Web.UI.WebControls.Unit(26, System.Web.UI.WebControls.UnitType.Pixel);
            return __ctrl;
        }
        
        /// <summary>
        /// Content template of the PrevStep row. It holds the PrevDropDown list between whitespace
        /// literals.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control6(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            System.Web.UI.WebControls.DropDownList __ctrl1 = this.__BuildControlPrevDropDown();
            __parser.AddParsedSubObject(__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
        }
        
        /// <summary>
        /// Creates the PrevStep row and stores it in PrevStep. Its labels use the STEP_PREVIOUS
        /// resource keys.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowcontrol_ascx __BuildControlPrevStep() {
            usercontrols_config_configrowcontrol_ascx __ctrl = null;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                __ctrl = ((usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                __ctrl = new usercontrols_config_configrowcontrol_ascx();
            }
            this.PrevStep = __ctrl;
            usercontrols_config_configrowcontrol_ascx __ctrl1 = __ctrl;
            __ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control6));
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "PrevStep";
            __ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_PROCESS_STEP_SETTINGS_STEP_PREVIOUS"), global::System.Globalization.CultureInfo.CurrentCulture);
            __ctrl.Subtitle = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_PROCESS_STEP_SETTINGS_STEP_PREVIOUS_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        /// <summary>
        /// Creates the drop-down list for the next step and stores it in NextDropDown. Like
        /// PrevDropDown, it starts with no items and is sized 250 by 26 pixels.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.DropDownList __BuildControlNextDropDown() {
            System.Web.UI.WebControls.DropDownList __ctrl = null;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                __ctrl = ((System.Web.UI.WebControls.DropDownList)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.DropDownList))));
            }
            else {
                __ctrl = new System.Web.UI.WebControls.DropDownList();
            }
            this.NextDropDown = __ctrl;
            System.Web.UI.WebControls.DropDownList __ctrl1 = __ctrl;
            __ctrl.TemplateControl = this;
            __ctrl.ApplyStyleSheetSkin(this.Page);
            __ctrl.ID = "NextDropDown";
            __ctrl.Width = new System.Web.UI.WebControls.Unit(250, System.Web.UI.WebControls.UnitType.Pixel);
            __ctrl.Height = new System.Web.UI.WebControls.Unit(26, System.Web.UI.WebControls.UnitType.Pixel);
            return __ctrl;
        }
        
        /// <summary>
        /// Content template of the NextStep row. It holds the NextDropDown list between whitespace
        /// literals.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control7(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            System.Web.UI.WebControls.DropDownList __ctrl1 = this.__BuildControlNextDropDown();
            __parser.AddParsedSubObject(__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
        }
        
        /// <summary>
        /// Creates the NextStep row and stores it in NextStep. Its labels use the STEP_NEXT
        /// resource keys.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowcontrol_ascx __BuildControlNextStep() {
            usercontrols_config_configrowcontrol_ascx __ctrl = null;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                __ctrl = ((usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                __ctrl = new usercontrols_config_configrowcontrol_ascx();
            }
            this.NextStep = __ctrl;
            usercontrols_config_configrowcontrol_ascx __ctrl1 = __ctrl;
            __ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control7));
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "NextStep";
            __ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_PROCESS_STEP_SETTINGS_STEP_NEXT"), global::System.Globalization.CultureInfo.CurrentCulture);
            __ctrl.Subtitle = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_PROCESS_STEP_SETTINGS_STEP_NEXT_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        /// <summary>
        /// Creates the drop-down list for the timeout step and stores it in TimeoutDropDown. No
        /// items are added here.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.DropDownList __BuildControlTimeoutDropDown() {
            System.Web.UI.WebControls.DropDownList __ctrl = null;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                __ctrl = ((System.Web.UI.WebControls.DropDownList)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.DropDownList))));
            }
            else {
                __ctrl = new System.Web.UI.WebControls.DropDownList();
            }
            this.TimeoutDropDown = __ctrl;
            System.Web.UI.WebControls.DropDownList __ctrl1 = __ctrl;
            __ctrl.TemplateControl = this;
            __ctrl.ApplyStyleSheetSkin(this.Page);
            __ctrl.ID = "TimeoutDropDown";
            __ctrl.Width = new System.Web.UI.WebControls.Unit(250, System.Web.UI.WebControls.UnitType.Pixel);
            __ctrl.Height = new System.Web.UI.WebControls.Unit(26, System.Web.UI.WebControls.UnitType.Pixel);
            return __ctrl;
        }
        
        /// <summary>
        /// Content template of the TimeOutStep row. It holds TimeoutDropDown between whitespace
        /// literals.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control8(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            System.Web.UI.WebControls.DropDownList __ctrl1 = this.__BuildControlTimeoutDropDown();
            __parser.AddParsedSubObject(__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
        }
        
        /// <summary>
        /// Creates the TimeOutStep row and stores it in TimeOutStep. Its labels use the
        /// STEP_TIMEOUT resource keys.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowcontrol_ascx __BuildControlTimeOutStep() {
            usercontrols_config_configrowcontrol_ascx __ctrl = null;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                __ctrl = ((usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                __ctrl = new usercontrols_config_configrowcontrol_ascx();
            }
            this.TimeOutStep = __ctrl;
            usercontrols_config_configrowcontrol_ascx __ctrl1 = __ctrl;
            __ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control8));
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "TimeOutStep";
            __ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_PROCESS_STEP_SETTINGS_STEP_TIMEOUT"), global::System.Globalization.CultureInfo.CurrentCulture);
            __ctrl.Subtitle = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_PROCESS_STEP_SETTINGS_STEP_TIMEOUT_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        /// <summary>
        /// Creates the timeout text box and stores it in TimeoutTextBox. Nothing here limits what
        /// may be typed, so any check on the value rests with the code that reads it.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox __BuildControlTimeoutTextBox() {
            System.Web.UI.WebControls.TextBox __ctrl = null;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                __ctrl = ((System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                __ctrl = new System.Web.UI.WebControls.TextBox();
            }
            this.TimeoutTextBox = __ctrl;
            System.Web.UI.WebControls.TextBox __ctrl1 = __ctrl;
            __ctrl.TemplateControl = this;
            __ctrl.ApplyStyleSheetSkin(this.Page);
            __ctrl.ID = "TimeoutTextBox";
            __ctrl.Width = new System.Web.UI.WebControls.Unit(250, System.Web.UI.WebControls.UnitType.Pixel);
            __ctrl.Height = new System.Web.UI.WebControls.Unit(26, System.Web.UI.WebControls.UnitType.Pixel);
            return __ctrl;
        }
        
        /// <summary>
        /// Content template of the TimeOutTime row. It holds TimeoutTextBox between whitespace
        /// literals.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control9(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            System.Web.UI.WebControls.TextBox __ctrl1 = this.__BuildControlTimeoutTextBox();
            __parser.AddParsedSubObject(__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
        }
        
        /// <summary>
        /// Creates the TimeOutTime row and stores it in TimeOutTime. Its labels use the
        /// TIMEOUT_TIME resource keys.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowcontrol_ascx __BuildControlTimeOutTime() {
            usercontrols_config_configrowcontrol_ascx __ctrl = null;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                __ctrl = ((usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                __ctrl = new usercontrols_config_configrowcontrol_ascx();
            }
            this.TimeOutTime = __ctrl;
            usercontrols_config_configrowcontrol_ascx __ctrl1 = __ctrl;
            __ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control9));
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "TimeOutTime";
            __ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_PROCESS_STEP_SETTINGS_TIMEOUT_TIME"), global::System.Globalization.CultureInfo.CurrentCulture);
            __ctrl.Subtitle = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_PROCESS_STEP_SETTINGS_TIMEOUT_TIME_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        /// <summary>
        /// Creates the delete button user control and stores it in ButtonDelete. It is reached only
        /// through the ConfigRowDelete row's template.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx __BuildControlButtonDelete() {
            usercontrols_button_ascx __ctrl = null;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                __ctrl = ((usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_button_ascx))));
            }
            else {
                __ctrl = new usercontrols_button_ascx();
            }
            this.ButtonDelete = __ctrl;
            usercontrols_button_ascx __ctrl1 = __ctrl;
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "ButtonDelete";
            // Width and Height are plain integers on this button type, not Unit values like those
            // of the text boxes, so the units they stand for are decided by the button control.
            __ctrl.Width = 100;
            __ctrl.Height = 30;
            __ctrl.Color = "Red";
            __ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "BUTTON_DELETE"), global::System.Globalization.CultureInfo.CurrentCulture);
            // The handler is attached while the tree is built, so every instance of this control
            // routes the button's Click to DeleteClicked.
            __ctrl.Click += new System.EventHandler(this.DeleteClicked);
            return __ctrl;
        }
        
        /// <summary>
        /// Content template of the ConfigRowDelete row. Unlike the other row templates, it wraps
        /// the button in a div with class button-right, and the opening and closing tags are split
        /// across the two literals.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control10(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            // The literal before the button opens the div, and the literal after it closes the
            // div. Moving the button out from between them would leave the markup unbalanced.
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                <div class=\"button-right\">\r\n                    "));
            usercontrols_button_ascx __ctrl1 = this.__BuildControlButtonDelete();
            __parser.AddParsedSubObject(__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                </div>\r\n            "));
        }
        
        /// <summary>
        /// Creates the ConfigRowDelete row and stores it in ConfigRowDelete. Its title uses
        /// CONFIG_PROCESS_STEP_DELETE_TITLE and its subtitle the _DESC key.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowDelete() {
            usercontrols_config_configrowcontrol_ascx __ctrl = null;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                __ctrl = ((usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                __ctrl = new usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowDelete = __ctrl;
            usercontrols_config_configrowcontrol_ascx __ctrl1 = __ctrl;
            __ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control10));
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "ConfigRowDelete";
            __ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_PROCESS_STEP_DELETE_TITLE"), global::System.Globalization.CultureInfo.CurrentCulture);
            __ctrl.Subtitle = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_PROCESS_STEP_DELETE_TITLE_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }

        /// <summary>
        /// Content template of the main tab. It adds the eight rows in the order they appear on the
        /// page, with whitespace literals between them: Description, ConfigRowPRGEntry,
        /// ConfigRowPRGExit, PrevStep, NextStep, TimeOutStep, TimeOutTime and ConfigRowDelete.
        /// Reordering these calls reorders the rendered rows.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control2(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            // Each row builder is called right before its result is added, so every row field is
            // assigned when this template runs, while the input controls inside the rows wait for
            // their own templates.
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n        "));
            usercontrols_config_configrowcontrol_ascx __ctrl1 = this.__BuildControlDescription();
            __parser.AddParsedSubObject(__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        \r\n        \r\n        "));
            usercontrols_config_configrowcontrol_ascx __ctrl2 = this.__BuildControlConfigRowPRGEntry();
            __parser.AddParsedSubObject(__ctrl2);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n        "));
            usercontrols_config_configrowcontrol_ascx __ctrl3 = this.__BuildControlConfigRowPRGExit();
            __parser.AddParsedSubObject(__ctrl3);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n        "));
            usercontrols_config_configrowcontrol_ascx __ctrl4 = this.__BuildControlPrevStep();
            __parser.AddParsedSubObject(__ctrl4);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n        "));
            usercontrols_config_configrowcontrol_ascx __ctrl5 = this.__BuildControlNextStep();
            __parser.AddParsedSubObject(__ctrl5);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n        "));
            usercontrols_config_configrowcontrol_ascx __ctrl6 = this.__BuildControlTimeOutStep();
            __parser.AddParsedSubObject(__ctrl6);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n\r\n        "));
            usercontrols_config_configrowcontrol_ascx __ctrl7 = this.__BuildControlTimeOutTime();
            __parser.AddParsedSubObject(__ctrl7);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n        "));
            usercontrols_config_configrowcontrol_ascx __ctrl8 = this.__BuildControlConfigRowDelete();
            __parser.AddParsedSubObject(__ctrl8);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n\r\n    "));
        }
        
        /// <summary>
        /// Creates the tab control that holds all the rows and stores it in ProcessStepMainTab. The
        /// rows are built only when the tab instantiates the template made from
        /// __BuildControl__control2.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configtabcontrol_ascx __BuildControlProcessStepMainTab() {
            usercontrols_config_configtabcontrol_ascx __ctrl = null;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                __ctrl = ((usercontrols_config_configtabcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_config_configtabcontrol_ascx))));
            }
            else {
                __ctrl = new usercontrols_config_configtabcontrol_ascx();
            }
            this.ProcessStepMainTab = __ctrl;
            usercontrols_config_configtabcontrol_ascx __ctrl1 = __ctrl;
            // As with the rows, the content template is set before InitializeAsUserControl and the
            // ID.
            __ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control2));
            __ctrl.InitializeAsUserControl(this.Page);
            __ctrl.ID = "ProcessStepMainTab";
            return __ctrl;
        }
        
        /// <summary>
        /// Receives this control as __ctrl and adds the main tab as its only child, so the tab is
        /// the sole root of the tree.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControlTree(panels_computer_assistants_setprocess_configprocessstep_ascx __ctrl) {
            usercontrols_config_configtabcontrol_ascx __ctrl1 = this.__BuildControlProcessStepMainTab();
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(__ctrl1);
        }
        
        /// <summary>
        /// Builds the tree during framework initialisation, after the base class has done its own
        /// setup.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        protected override void FrameworkInitialize() {
            // The base call comes first, so the base class finishes its part of initialisation
            // before any child control exists.
            base.FrameworkInitialize();
            // Points this control at the shared string resource with offset 0. This must happen
            // before the tree is built; if the resource has not been loaded, __stringResource is
            // still null here.
            this.SetStringResourcePointer(global::ASP.panels_computer_assistants_setprocess_configprocessstep_ascx.__stringResource, 0);
            // Passes this control as the parent, so the main tab and, through the templates, every
            // field built above hang beneath it.
            this.__BuildControlTree(this);
        }
    }
}
