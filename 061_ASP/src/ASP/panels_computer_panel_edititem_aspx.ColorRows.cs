/*
 * Builds the color settings section of an item edit page as a tree of Web Forms controls.
 * __BuildControl__control152 receives a container and appends eleven configuration rows to it in a
 * fixed order, with whitespace literals between them. Every row builder here obtains a row control
 * and stores it in a page field. It then attaches a Content template, binds the row to this.Page,
 * and sets its ID, Title and Subtitle. Nine of the row templates each build one color chooser
 * through a chooser builder that follows the same obtain, store, initialize and name sequence, so
 * a chooser field is assigned only when its row's template is instantiated into a container.
 */
namespace ASP {
    using System;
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
    using System.Web.WebPages;
    
    public partial class panels_computer_panel_edititem_aspx : Panels_Computer_Panel_EditItem, System.Web.IHttpHandler {
        /// <summary>
        /// Creates the row held in ConfigRowColorForeground, which the section builder adds second,
        /// right after the background row. Its Content template delegate is
        /// __BuildControl__control154. Title and Subtitle both read the CONFIG_FONT key, so the row
        /// shows the same localized text in both places. DebuggerNonUserCode makes the debugger
        /// step over this method, as it does for every builder in the file.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowcontrol_ascx @__BuildControlConfigRowColorForeground() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            // WebObjectActivator is the application-wide IServiceProvider. When one is registered,
            // the provider decides how the control is constructed; otherwise a plain constructor
            // is used. The local is used only for the null test, and the lookup reads the property
            // again.
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(HttpRuntime.WebObjectActivator));
            if ((serviceProvider != null)) {
                // GetService's result is cast directly to the row's class, so a provider that
                // hands back an object of another type makes this line throw InvalidCastException.
                @__ctrl = ((usercontrols_config_configrowcontrol_ascx)(HttpRuntime.WebObjectActivator.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                // Path taken when no activator is registered: parameterless construction with no
                // further setup before the steps below.
                @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            }
            // The page field is assigned first, so other code in the page class can reach this row
            // through ConfigRowColorForeground once the method has run. Calling the builder a
            // second time would replace the reference with a new instance.
            this.ConfigRowColorForeground = @__ctrl;
            ((global::UserControls_Config_ConfigRowControl)(@__ctrl)).Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control154));
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            // By now the Content template is attached and InitializeAsUserControl has bound the
            // row to this.Page. Keep the template assignment ahead of that call so the template is
            // in place before the row's own initialization runs.
            @__ctrl.ID = "ConfigRowColorForeground";
            ((global::UserControls_Config_ConfigRowControl)(@__ctrl)).Title = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_FONT"), System.Threading.Thread.CurrentThread.CurrentCulture);
            ((global::UserControls_Config_ConfigRowControl)(@__ctrl)).Subtitle = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_FONT"), System.Threading.Thread.CurrentThread.CurrentCulture);
            // Title and Subtitle were converted with Convert.ToString under the current thread's
            // culture. If the Resource class has no entry for a key, GetGlobalResourceObject
            // yields null, and Convert.ToString turns that into an empty string instead of
            // throwing.
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the color chooser stored in BlinkBG. The section builder never calls it
        /// directly; its only caller here is __BuildControl__control155. BlinkBG is therefore
        /// assigned by this method only when the ConfigRowColorBlinkBG row's template is
        /// instantiated into a container.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_colorchoosercontrol_ascx @__BuildControlBlinkBG() {
            usercontrols_config_colorchoosercontrol_ascx @__ctrl;
            // Same provider-or-constructor choice as the row builders, but the requested service
            // type is the chooser's class. A registered provider is asked separately for choosers
            // and for rows.
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(HttpRuntime.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_colorchoosercontrol_ascx)(HttpRuntime.WebObjectActivator.GetService(typeof(usercontrols_config_colorchoosercontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_colorchoosercontrol_ascx();
            }
            // Stored before initialization, as with the rows, so BlinkBG refers to this instance
            // from the moment the template body runs.
            this.BlinkBG = @__ctrl;
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            ((global::UserControls_Config_ColorChooserControl)(@__ctrl)).ColorName = "";
            // ColorName is set on the already initialized chooser just before its ID. The ID
            // BlinkBG matches the field name, which keeps lookups by ID and field references
            // consistent.
            @__ctrl.ID = "BlinkBG";
            return @__ctrl;
        }
        
        /// <summary>
        /// Template body for the ConfigRowColorBlinkBG row, wrapped in a CompiledTemplateBuilder.
        /// It runs whenever that template's InstantiateIn is called with a container, not when the
        /// row itself is built. It appends three children in order: a whitespace literal, the
        /// BlinkBG chooser, and a closing literal. A second instantiation would create a second
        /// chooser and repoint BlinkBG at it.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control155(System.Web.UI.Control @__ctrl) {
            // Control implements IParserAccessor, so this cast holds for any container passed in.
            // On a plain Control, AddParsedSubObject appends to the Controls collection, and that
            // order is the render order.
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // Newline and indentation text is kept as LiteralControl children so the rendered HTML
            // reproduces the markup's spacing around the chooser.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            // The chooser is fully built and named before it is added. When it is added, the
            // Controls collection brings it up to whatever lifecycle stage the container has
            // already reached.
            usercontrols_config_colorchoosercontrol_ascx @__ctrl1 = this.__BuildControlBlinkBG();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
        }
        
        /// <summary>
        /// Builds the third row of the section, held in ConfigRowColorBlinkBG. Its template
        /// delegate is __BuildControl__control155, which yields the BlinkBG chooser. Title comes
        /// from CONFIG_PANEL_BLINK and Subtitle from BACKGROUND.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowcontrol_ascx @__BuildControlConfigRowColorBlinkBG() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(HttpRuntime.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configrowcontrol_ascx)(HttpRuntime.WebObjectActivator.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            }
            // The order is field, then template, then page binding, the same as the foreground
            // row. The template delegate passed here decides which chooser appears inside this
            // row.
            this.ConfigRowColorBlinkBG = @__ctrl;
            ((global::UserControls_Config_ConfigRowControl)(@__ctrl)).Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control155));
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            // The ID is set only after page binding, then Title and Subtitle follow. For example,
            // if CONFIG_PANEL_BLINK resolves to one phrase and BACKGROUND to another, the first
            // becomes the row title and the second its subtitle.
            @__ctrl.ID = "ConfigRowColorBlinkBG";
            ((global::UserControls_Config_ConfigRowControl)(@__ctrl)).Title = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_PANEL_BLINK"), System.Threading.Thread.CurrentThread.CurrentCulture);
            ((global::UserControls_Config_ConfigRowControl)(@__ctrl)).Subtitle = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "BACKGROUND"), System.Threading.Thread.CurrentThread.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Counterpart of the BlinkBG chooser builder for the BlinkFG field. Its only caller here
        /// is __BuildControl__control156, and the chooser's ID equals the field name.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_colorchoosercontrol_ascx @__BuildControlBlinkFG() {
            usercontrols_config_colorchoosercontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(HttpRuntime.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_colorchoosercontrol_ascx)(HttpRuntime.WebObjectActivator.GetService(typeof(usercontrols_config_colorchoosercontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_colorchoosercontrol_ascx();
            }
            // Assigned ahead of InitializeAsUserControl, so the field already points at this
            // chooser while it initializes.
            this.BlinkFG = @__ctrl;
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            ((global::UserControls_Config_ColorChooserControl)(@__ctrl)).ColorName = "";
            @__ctrl.ID = "BlinkFG";
            return @__ctrl;
        }
        
        /// <summary>
        /// Template delegate of the ConfigRowColorBlinkFG row. It appends literal, BlinkFG chooser
        /// and literal to the container it receives, in that order.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control156(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            // The chooser builder is called anew on every instantiation, so one chooser instance
            // is never placed into two containers by this method.
            usercontrols_config_colorchoosercontrol_ascx @__ctrl1 = this.__BuildControlBlinkFG();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
        }
        
        /// <summary>
        /// Fourth row, held in ConfigRowColorBlinkFG. It shares the CONFIG_PANEL_BLINK title with
        /// the BlinkBG row and differs only by its CONFIG_FONT subtitle.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowcontrol_ascx @__BuildControlConfigRowColorBlinkFG() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(HttpRuntime.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configrowcontrol_ascx)(HttpRuntime.WebObjectActivator.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            }
            // The two blink rows differ only in field, template delegate, ID and subtitle key.
            // Renaming the ID here without updating other references makes lookups by the old name
            // return null.
            this.ConfigRowColorBlinkFG = @__ctrl;
            ((global::UserControls_Config_ConfigRowControl)(@__ctrl)).Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control156));
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowColorBlinkFG";
            ((global::UserControls_Config_ConfigRowControl)(@__ctrl)).Title = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_PANEL_BLINK"), System.Threading.Thread.CurrentThread.CurrentCulture);
            ((global::UserControls_Config_ConfigRowControl)(@__ctrl)).Subtitle = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_FONT"), System.Threading.Thread.CurrentThread.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the chooser stored in BGPressed. It is reached only through
        /// __BuildControl__control157, when the fifth row's template is instantiated.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_colorchoosercontrol_ascx @__BuildControlBGPressed() {
            usercontrols_config_colorchoosercontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(HttpRuntime.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_colorchoosercontrol_ascx)(HttpRuntime.WebObjectActivator.GetService(typeof(usercontrols_config_colorchoosercontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_colorchoosercontrol_ascx();
            }
            this.BGPressed = @__ctrl;
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            ((global::UserControls_Config_ColorChooserControl)(@__ctrl)).ColorName = "";
            @__ctrl.ID = "BGPressed";
            return @__ctrl;
        }
        
        /// <summary>
        /// Template body of the ConfigRowColorBGPressed row: a literal, the BGPressed chooser, and
        /// a closing literal, appended to the given container.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control157(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            usercontrols_config_colorchoosercontrol_ascx @__ctrl1 = this.__BuildControlBGPressed();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
        }
        
        /// <summary>
        /// Fifth row, held in ConfigRowColorBGPressed. Title reads BACKGROUND and Subtitle reads
        /// CONFIG_PANEL_PRESSED, the reverse of the BlinkBG row, which uses BACKGROUND as its
        /// subtitle.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowcontrol_ascx @__BuildControlConfigRowColorBGPressed() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(HttpRuntime.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configrowcontrol_ascx)(HttpRuntime.WebObjectActivator.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowColorBGPressed = @__ctrl;
            ((global::UserControls_Config_ConfigRowControl)(@__ctrl)).Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control157));
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowColorBGPressed";
            ((global::UserControls_Config_ConfigRowControl)(@__ctrl)).Title = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "BACKGROUND"), System.Threading.Thread.CurrentThread.CurrentCulture);
            ((global::UserControls_Config_ConfigRowControl)(@__ctrl)).Subtitle = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_PANEL_PRESSED"), System.Threading.Thread.CurrentThread.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the chooser stored in FGPressed, called only from __BuildControl__control158.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_colorchoosercontrol_ascx @__BuildControlFGPressed() {
            usercontrols_config_colorchoosercontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(HttpRuntime.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_colorchoosercontrol_ascx)(HttpRuntime.WebObjectActivator.GetService(typeof(usercontrols_config_colorchoosercontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_colorchoosercontrol_ascx();
            }
            this.FGPressed = @__ctrl;
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            ((global::UserControls_Config_ColorChooserControl)(@__ctrl)).ColorName = "";
            @__ctrl.ID = "FGPressed";
            return @__ctrl;
        }
        
        /// <summary>
        /// Template body of the ConfigRowColorFGPressed row, wrapping the FGPressed chooser in two
        /// whitespace literals.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control158(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            usercontrols_config_colorchoosercontrol_ascx @__ctrl1 = this.__BuildControlFGPressed();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
        }
        
        /// <summary>
        /// Sixth row, held in ConfigRowColorFGPressed. Title reads CONFIG_FONT and Subtitle reads
        /// CONFIG_COLOR_FONT_DESC.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowcontrol_ascx @__BuildControlConfigRowColorFGPressed() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(HttpRuntime.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configrowcontrol_ascx)(HttpRuntime.WebObjectActivator.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowColorFGPressed = @__ctrl;
            ((global::UserControls_Config_ConfigRowControl)(@__ctrl)).Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control158));
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowColorFGPressed";
            ((global::UserControls_Config_ConfigRowControl)(@__ctrl)).Title = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_FONT"), System.Threading.Thread.CurrentThread.CurrentCulture);
            ((global::UserControls_Config_ConfigRowControl)(@__ctrl)).Subtitle = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_COLOR_FONT_DESC"), System.Threading.Thread.CurrentThread.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the chooser for KeypadCFGPressed, reached through __BuildControl__control159 from
        /// the ConfigRowColorKeyPadCFG row. The field and ID spell Keypad while the row spells
        /// KeyPad, and because C# identifiers are case-sensitive, references must match each
        /// spelling exactly.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_colorchoosercontrol_ascx @__BuildControlKeypadCFGPressed() {
            usercontrols_config_colorchoosercontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(HttpRuntime.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_colorchoosercontrol_ascx)(HttpRuntime.WebObjectActivator.GetService(typeof(usercontrols_config_colorchoosercontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_colorchoosercontrol_ascx();
            }
            this.KeypadCFGPressed = @__ctrl;
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            ((global::UserControls_Config_ColorChooserControl)(@__ctrl)).ColorName = "";
            @__ctrl.ID = "KeypadCFGPressed";
            return @__ctrl;
        }
        
        /// <summary>
        /// Template body of the ConfigRowColorKeyPadCFG row. It adds the KeypadCFGPressed chooser
        /// between two literals.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control159(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            usercontrols_config_colorchoosercontrol_ascx @__ctrl1 = this.__BuildControlKeypadCFGPressed();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
        }
        
        /// <summary>
        /// Seventh row, held in ConfigRowColorKeyPadCFG. Title reads CONFIG_COLOR_C_FONT and
        /// Subtitle reuses CONFIG_FONT.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowcontrol_ascx @__BuildControlConfigRowColorKeyPadCFG() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(HttpRuntime.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configrowcontrol_ascx)(HttpRuntime.WebObjectActivator.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowColorKeyPadCFG = @__ctrl;
            ((global::UserControls_Config_ConfigRowControl)(@__ctrl)).Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control159));
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowColorKeyPadCFG";
            ((global::UserControls_Config_ConfigRowControl)(@__ctrl)).Title = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_COLOR_C_FONT"), System.Threading.Thread.CurrentThread.CurrentCulture);
            ((global::UserControls_Config_ConfigRowControl)(@__ctrl)).Subtitle = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_FONT"), System.Threading.Thread.CurrentThread.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the chooser stored in KeypadCBGPressed, called only from
        /// __BuildControl__control160.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_colorchoosercontrol_ascx @__BuildControlKeypadCBGPressed() {
            usercontrols_config_colorchoosercontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(HttpRuntime.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_colorchoosercontrol_ascx)(HttpRuntime.WebObjectActivator.GetService(typeof(usercontrols_config_colorchoosercontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_colorchoosercontrol_ascx();
            }
            this.KeypadCBGPressed = @__ctrl;
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            ((global::UserControls_Config_ColorChooserControl)(@__ctrl)).ColorName = "";
            @__ctrl.ID = "KeypadCBGPressed";
            return @__ctrl;
        }
        
        /// <summary>
        /// Template body of the ConfigRowColorKeyPadCBG row, appending the KeypadCBGPressed chooser
        /// between literals.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control160(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            usercontrols_config_colorchoosercontrol_ascx @__ctrl1 = this.__BuildControlKeypadCBGPressed();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
        }
        
        /// <summary>
        /// Eighth row, held in ConfigRowColorKeyPadCBG. Unlike the rows before it, Subtitle is
        /// assigned a literal instead of a resource value, and it is set before Title.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowcontrol_ascx @__BuildControlConfigRowColorKeyPadCBG() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(HttpRuntime.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configrowcontrol_ascx)(HttpRuntime.WebObjectActivator.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowColorKeyPadCBG = @__ctrl;
            ((global::UserControls_Config_ConfigRowControl)(@__ctrl)).Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control160));
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            // From here the subtitle is fixed text that resource changes cannot affect. Only Title
            // is localized, read from CONFIG_COLOR_C_BACKGROUND.
            @__ctrl.ID = "ConfigRowColorKeyPadCBG";
            ((global::UserControls_Config_ConfigRowControl)(@__ctrl)).Subtitle = "";
            ((global::UserControls_Config_ConfigRowControl)(@__ctrl)).Title = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_COLOR_C_BACKGROUND"), System.Threading.Thread.CurrentThread.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the chooser stored in KeypadOKFGPressed, reached only through
        /// __BuildControl__control161.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_colorchoosercontrol_ascx @__BuildControlKeypadOKFGPressed() {
            usercontrols_config_colorchoosercontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(HttpRuntime.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_colorchoosercontrol_ascx)(HttpRuntime.WebObjectActivator.GetService(typeof(usercontrols_config_colorchoosercontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_colorchoosercontrol_ascx();
            }
            this.KeypadOKFGPressed = @__ctrl;
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            ((global::UserControls_Config_ColorChooserControl)(@__ctrl)).ColorName = "";
            @__ctrl.ID = "KeypadOKFGPressed";
            return @__ctrl;
        }
        
        /// <summary>
        /// Template body of the ConfigRowColorKeyPadOKFG row, wrapping the KeypadOKFGPressed
        /// chooser in literals.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control161(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            usercontrols_config_colorchoosercontrol_ascx @__ctrl1 = this.__BuildControlKeypadOKFGPressed();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
        }
        
        /// <summary>
        /// Ninth row, held in ConfigRowColorKeyPadOKFG. Title reads CONFIG_COLOR_OK_FONT and
        /// Subtitle reuses CONFIG_FONT, mirroring the seventh row.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowcontrol_ascx @__BuildControlConfigRowColorKeyPadOKFG() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(HttpRuntime.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configrowcontrol_ascx)(HttpRuntime.WebObjectActivator.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowColorKeyPadOKFG = @__ctrl;
            ((global::UserControls_Config_ConfigRowControl)(@__ctrl)).Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control161));
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowColorKeyPadOKFG";
            ((global::UserControls_Config_ConfigRowControl)(@__ctrl)).Title = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_COLOR_OK_FONT"), System.Threading.Thread.CurrentThread.CurrentCulture);
            ((global::UserControls_Config_ConfigRowControl)(@__ctrl)).Subtitle = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_FONT"), System.Threading.Thread.CurrentThread.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the chooser stored in KeypadOKBGPressed, called only from
        /// __BuildControl__control162.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_colorchoosercontrol_ascx @__BuildControlKeypadOKBGPressed() {
            usercontrols_config_colorchoosercontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(HttpRuntime.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_colorchoosercontrol_ascx)(HttpRuntime.WebObjectActivator.GetService(typeof(usercontrols_config_colorchoosercontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_colorchoosercontrol_ascx();
            }
            this.KeypadOKBGPressed = @__ctrl;
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            ((global::UserControls_Config_ColorChooserControl)(@__ctrl)).ColorName = "";
            @__ctrl.ID = "KeypadOKBGPressed";
            return @__ctrl;
        }
        
        /// <summary>
        /// Template body of the ConfigRowColorKeyPadOKBG row, appending the KeypadOKBGPressed
        /// chooser between literals.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control162(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            usercontrols_config_colorchoosercontrol_ascx @__ctrl1 = this.__BuildControlKeypadOKBGPressed();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
        }
        
        /// <summary>
        /// Tenth row, held in ConfigRowColorKeyPadOKBG. Like the eighth row, it takes a literal
        /// Subtitle first and a localized Title from CONFIG_COLOR_OK_BACKGROUND.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowcontrol_ascx @__BuildControlConfigRowColorKeyPadOKBG() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(HttpRuntime.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configrowcontrol_ascx)(HttpRuntime.WebObjectActivator.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowColorKeyPadOKBG = @__ctrl;
            ((global::UserControls_Config_ConfigRowControl)(@__ctrl)).Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control162));
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            // Subtitle is again fixed text set ahead of Title. Reordering these two assignments
            // has no effect, since they set independent properties.
            @__ctrl.ID = "ConfigRowColorKeyPadOKBG";
            ((global::UserControls_Config_ConfigRowControl)(@__ctrl)).Subtitle = "";
            ((global::UserControls_Config_ConfigRowControl)(@__ctrl)).Title = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_COLOR_OK_BACKGROUND"), System.Threading.Thread.CurrentThread.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the chooser kept in Slidervalue, spelled with a lower-case v while its row uses
        /// ConfigRowColorSliderValue. Its only caller is __BuildControl__control163.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_colorchoosercontrol_ascx @__BuildControlSlidervalue() {
            usercontrols_config_colorchoosercontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(HttpRuntime.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_colorchoosercontrol_ascx)(HttpRuntime.WebObjectActivator.GetService(typeof(usercontrols_config_colorchoosercontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_colorchoosercontrol_ascx();
            }
            this.Slidervalue = @__ctrl;
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            ((global::UserControls_Config_ColorChooserControl)(@__ctrl)).ColorName = "";
            @__ctrl.ID = "Slidervalue";
            return @__ctrl;
        }
        
        /// <summary>
        /// Template body of the ConfigRowColorSliderValue row, wrapping the Slidervalue chooser in
        /// two literals.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control163(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            usercontrols_config_colorchoosercontrol_ascx @__ctrl1 = this.__BuildControlSlidervalue();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
        }
        
        /// <summary>
        /// Eleventh and last row, held in ConfigRowColorSliderValue. Its literal Subtitle is
        /// followed by a Title read from CONFIG_COLOR_PROGRESS.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_config_configrowcontrol_ascx @__BuildControlConfigRowColorSliderValue() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(HttpRuntime.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((usercontrols_config_configrowcontrol_ascx)(HttpRuntime.WebObjectActivator.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowColorSliderValue = @__ctrl;
            ((global::UserControls_Config_ConfigRowControl)(@__ctrl)).Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control163));
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowColorSliderValue";
            ((global::UserControls_Config_ConfigRowControl)(@__ctrl)).Subtitle = "";
            ((global::UserControls_Config_ConfigRowControl)(@__ctrl)).Title = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_COLOR_PROGRESS"), System.Threading.Thread.CurrentThread.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Fills the color section's container by appending twelve whitespace literals interleaved
        /// with eleven rows. The row builders run in source order, so row fields are assigned in
        /// that sequence and the rows render in the same order. Moving a builder call with its
        /// AddParsedSubObject line reorders the page.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control152(System.Web.UI.Control @__ctrl) {
            // As in the row templates, the container is used only through IParserAccessor, so any
            // Control works as the target.
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        \r\n        "));
            // The background row is built and added first. Its builder returns the same row class
            // as the others, so it gets the same surrounding spacing.
            usercontrols_config_configrowcontrol_ascx @__ctrl1 = this.__BuildControlConfigRowColorBackground();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        \r\n        "));
            // Foreground row second. Every pair of rows is separated by the same two-line literal.
            usercontrols_config_configrowcontrol_ascx @__ctrl2 = this.__BuildControlConfigRowColorForeground();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        \r\n        "));
            // The blink rows follow, background before font, matching the order of their chooser
            // fields.
            usercontrols_config_configrowcontrol_ascx @__ctrl3 = this.__BuildControlConfigRowColorBlinkBG();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        \r\n        "));
            usercontrols_config_configrowcontrol_ascx @__ctrl4 = this.__BuildControlConfigRowColorBlinkFG();
            @__parser.AddParsedSubObject(@__ctrl4);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        \r\n        "));
            // Pressed-state rows come next, background first, then font.
            usercontrols_config_configrowcontrol_ascx @__ctrl5 = this.__BuildControlConfigRowColorBGPressed();
            @__parser.AddParsedSubObject(@__ctrl5);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        \r\n        "));
            usercontrols_config_configrowcontrol_ascx @__ctrl6 = this.__BuildControlConfigRowColorFGPressed();
            @__parser.AddParsedSubObject(@__ctrl6);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        \r\n        "));
            // Keypad rows follow, the C rows before the OK rows, each with font before background.
            usercontrols_config_configrowcontrol_ascx @__ctrl7 = this.__BuildControlConfigRowColorKeyPadCFG();
            @__parser.AddParsedSubObject(@__ctrl7);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        \r\n        "));
            usercontrols_config_configrowcontrol_ascx @__ctrl8 = this.__BuildControlConfigRowColorKeyPadCBG();
            @__parser.AddParsedSubObject(@__ctrl8);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        \r\n        "));
            usercontrols_config_configrowcontrol_ascx @__ctrl9 = this.__BuildControlConfigRowColorKeyPadOKFG();
            @__parser.AddParsedSubObject(@__ctrl9);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        \r\n        "));
            usercontrols_config_configrowcontrol_ascx @__ctrl10 = this.__BuildControlConfigRowColorKeyPadOKBG();
            @__parser.AddParsedSubObject(@__ctrl10);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        \r\n        "));
            // The slider row is the last child added.
            usercontrols_config_configrowcontrol_ascx @__ctrl11 = this.__BuildControlConfigRowColorSliderValue();
            @__parser.AddParsedSubObject(@__ctrl11);
            // The closing literal has shorter indentation than the separators, so the section's
            // rendered markup ends at the outer indent level.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
        }
    }
}
