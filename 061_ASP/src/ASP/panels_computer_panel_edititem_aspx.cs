/*
 * Builds, in code, the controls of a panel-item editing form: a tab holding configuration rows,
 * where each row wraps a template of labels, drop-down lists, text boxes and nested user controls.
 * Row and tab methods create a control, store it in a field the base page class exposes, attach a
 * template whose build method adds the children, then set the ID and localized captions read from
 * the global Resource file. Template methods receive their container only when the template is
 * instantiated, and they append literal markup and child controls through IParserAccessor, so the
 * order of their AddParsedSubObject calls is the output order. Every control is obtained from
 * HttpRuntime.WebObjectActivator when one is registered and from a plain constructor otherwise,
 * while every ListItem is always constructed directly.
 */
namespace ASP {
    using System;
    using System.Web;
    using System.Web.Caching;
    using System.Web.Handlers;
    using System.Web.Profile;
    using System.Web.Security;
    using System.Web.SessionState;
    using System.Web.UI;
    using System.Web.UI.HtmlControls;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;
    
    
    public partial class panels_computer_panel_edititem_aspx : global::Panels_Computer_Panel_EditItem, System.Web.IHttpHandler {

        /// <summary>
        /// Makes the third entry of the alignment list. Its Value "2" is what SelectedValue carries
        /// when it is chosen, and its Text is the localized caption. ListItem is not a Control, so
        /// it is created with new rather than through the activator. DebuggerNonUserCode makes the
        /// debugger step over this method, as it does for every method here.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control38() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "2";
            // GetGlobalResourceObject reads the Resource file for the current UI culture.
            // Convert.ToString turns a missing entry (null) into an empty string, so an absent key
            // gives a blank caption instead of an exception.
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_PANEL_ALIGNMENT_CHOICE_RIGHT"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Fills the alignment drop-down's item collection. Add appends, so the call order fixes
        /// the indexes: the item from __BuildControl__control38 (Value "2") sits at index 2, after
        /// the two items added before it. Reordering these calls changes what each SelectedIndex
        /// means.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control35(System.Web.UI.WebControls.ListItemCollection @__ctrl) {

                System.Web.UI.WebControls.ListItem __ctrl1;
                __ctrl1 = this.__BuildControl__control36();
                @__ctrl.Add(__ctrl1);

                System.Web.UI.WebControls.ListItem __ctrl2;
                __ctrl2 = this.__BuildControl__control37();
                @__ctrl.Add(__ctrl2);
        
                System.Web.UI.WebControls.ListItem __ctrl3;
                __ctrl3 = this.__BuildControl__control38();
                @__ctrl.Add(__ctrl3);
        }
        
        /// <summary>
        /// Creates the alignment drop-down, publishes it through the DropDownAllignment field so
        /// page code can read and set its selection, and then fills its items.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.DropDownList __BuildControlDropDownAllignment() {
            System.Web.UI.WebControls.DropDownList @__ctrl;
            // When an application registers HttpRuntime.WebObjectActivator, the control comes from
            // its GetService so a dependency-injection container can supply it. The cast requires
            // the activator to return a DropDownList or a derived type; anything else throws
            // InvalidCastException.
            if ((System.Web.HttpRuntime.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.DropDownList)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.DropDownList))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.DropDownList();
            }
            // The field and the control tree now refer to the same instance, so code reading
            // DropDownAllignment sees what the user posted.
            this.DropDownAllignment = @__ctrl;
            // TemplateControl points at this page so the control resolves relative paths and
            // resources against it. ApplyStyleSheetSkin applies any stylesheet-theme skin before
            // the explicit settings below, so the Width set afterwards wins over a skinned width.
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "DropDownAllignment";
            // Unit(150, Pixel) renders as a 150px width.
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(150, System.Web.UI.WebControls.UnitType.Pixel);
            // The entries go into the list's Items collection, not into its child controls.
            this.__BuildControl__control35(@__ctrl.Items);
            return @__ctrl;
        }
        
        /// <summary>
        /// Template body for the alignment row. It is called with the container that the row
        /// instantiates the template into, and it surrounds the drop-down with whitespace literals
        /// that keep the rendered indentation.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control34(System.Web.UI.Control @__ctrl) {
            // AddParsedSubObject appends each object as the next child, so the order of the calls
            // below is the render order.
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(@__ctrl));

            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));

            System.Web.UI.WebControls.DropDownList __ctrl1;
            __ctrl1 = this.__BuildControlDropDownAllignment();
            __parser.AddParsedSubObject(__ctrl1);

            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n            "));
        }
        
        /// <summary>
        /// Creates the alignment configuration row, stores it in ConfigRowAllignment, gives it the
        /// alignment drop-down as its content template, and sets a localized title.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowAllignment() {
            global::usercontrols_config_configrowcontrol_ascx @__ctrl;
            if ((System.Web.HttpRuntime.WebObjectActivator != null)) {
                @__ctrl = ((global::usercontrols_config_configrowcontrol_ascx)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowAllignment = @__ctrl;
            // The template is only wrapped here. __BuildControl__control34 runs each time the row
            // instantiates its Content, and each run creates a fresh drop-down and reassigns
            // DropDownAllignment to it.
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control34));
            // InitializeAsUserControl prepares a user control that is created in code rather than
            // from markup so that it takes part in this.Page's lifecycle.
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowAllignment";
            // Subtitle is set explicitly to an empty string, not left at the row control's own
            // default.
            @__ctrl.Subtitle = "";
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_PANEL_ALLIGNMENT"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Template body for the label tab. It adds four configuration rows (text, font,
        /// transparency and the alignment row above) separated by whitespace literals, and their
        /// order here is their order on the page.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control2(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(@__ctrl));

            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));

            global::usercontrols_config_configrowcontrol_ascx __ctrl1;
            __ctrl1 = this.__BuildControlConfigRowText();
            __parser.AddParsedSubObject(__ctrl1);

            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n\r\n        "));

            global::usercontrols_config_configrowcontrol_ascx __ctrl2;
            __ctrl2 = this.__BuildControlConfigRowFont();
            __parser.AddParsedSubObject(__ctrl2);

            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n        "));

            global::usercontrols_config_configrowcontrol_ascx __ctrl3;
            __ctrl3 = this.__BuildControlConfigRowTransparency();
            __parser.AddParsedSubObject(__ctrl3);

            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n\r\n        "));

            global::usercontrols_config_configrowcontrol_ascx __ctrl4;
            // The alignment row is added last of the four, after the transparency row.
            __ctrl4 = this.__BuildControlConfigRowAllignment();
            __parser.AddParsedSubObject(__ctrl4);

            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n    "));
        }
        
        /// <summary>
        /// Creates the tab control, stores it in ConfigTabLabel and attaches
        /// __BuildControl__control2 as its content, so the four rows exist only after the tab
        /// instantiates that template.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::usercontrols_config_configtabcontrol_ascx __BuildControlConfigTabLabel() {
            global::usercontrols_config_configtabcontrol_ascx @__ctrl;
            if ((System.Web.HttpRuntime.WebObjectActivator != null)) {
                @__ctrl = ((global::usercontrols_config_configtabcontrol_ascx)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::usercontrols_config_configtabcontrol_ascx))));
            }
            else {
                @__ctrl = new global::usercontrols_config_configtabcontrol_ascx();
            }
            this.ConfigTabLabel = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control2));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigTabLabel";
            // Tab and Title take two different localized strings, CONFIG_PANEL_TYPE_LABEL and its
            // _DESC variant. A missing key gives an empty string through Convert.ToString.
            @__ctrl.Tab = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_PANEL_TYPE_LABEL"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_PANEL_TYPE_LABEL_DESC"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the editor control exposed as ButtonText and sets HideTestButton to true and
        /// PrgReturnType to "string". Both are plain property assignments whose effect lies inside
        /// that control. No Content template is attached.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::usercontrols_config_prgeditcontrol_ascx __BuildControlButtonText() {
            global::usercontrols_config_prgeditcontrol_ascx @__ctrl;
            if ((System.Web.HttpRuntime.WebObjectActivator != null)) {
                @__ctrl = ((global::usercontrols_config_prgeditcontrol_ascx)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::usercontrols_config_prgeditcontrol_ascx))));
            }
            else {
                @__ctrl = new global::usercontrols_config_prgeditcontrol_ascx();
            }
            this.ButtonText = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonText";
            @__ctrl.HideTestButton = true;
            @__ctrl.PrgReturnType = "string";
            return @__ctrl;
        }
        
        /// <summary>
        /// Template body for ConfigRow1. It wraps the ButtonText editor in whitespace literals.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control40(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(@__ctrl));

            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));

            global::usercontrols_config_prgeditcontrol_ascx __ctrl1;
            __ctrl1 = this.__BuildControlButtonText();
            __parser.AddParsedSubObject(__ctrl1);

            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
        }
        
        /// <summary>
        /// Creates ConfigRow1, titled with the CONFIG_TEXT resource. Its content template,
        /// __BuildControl__control40, yields the ButtonText editor.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::usercontrols_config_configrowcontrol_ascx __BuildControlConfigRow1() {
            global::usercontrols_config_configrowcontrol_ascx @__ctrl;
            if ((System.Web.HttpRuntime.WebObjectActivator != null)) {
                @__ctrl = ((global::usercontrols_config_configrowcontrol_ascx)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRow1 = @__ctrl;
            // Each instantiation of this template builds a new editor and overwrites the
            // ButtonText field, so the field refers to the most recently built instance.
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control40));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRow1";
            @__ctrl.Subtitle = "";
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_TEXT"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// An unnamed label showing the localized font-type caption. It gets no ID and is kept in
        /// no field.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label __BuildControl__control42() {
            System.Web.UI.WebControls.Label @__ctrl;
            if ((System.Web.HttpRuntime.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_PANEL_FONT_TYPE"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// First of the 21 font choices. The Value holds the font name wrapped in literal
        /// double-quote characters, so SelectedValue for this entry includes those quotes, while
        /// Text is the display name without them.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control44() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "\"robotolight\"";
            @__ctrl.Text = "Roboto Light";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control45() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "\"robotomedium\"";
            @__ctrl.Text = "Roboto Medium";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control46() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "\"robotoregular\"";
            @__ctrl.Text = "Roboto Regular";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control47() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "\"robotothin\"";
            @__ctrl.Text = "Roboto Thin";
            return @__ctrl;
        }
        
        /// <summary>
        /// Unlike the other entries, this Arial entry's Value has no surrounding quote characters,
        /// so its SelectedValue is the bare name "Arial".
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control48() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "Arial";
            @__ctrl.Text = "Arial";
            return @__ctrl;
        }
        
        /// <summary>
        /// Names with spaces, such as this one, keep their quote characters inside the Value
        /// string, exactly as written.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control49() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "\"Times New Roman\"";
            @__ctrl.Text = "Times New Roman";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control50() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "\"Arial Narrow\"";
            @__ctrl.Text = "Arial Narrow";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control51() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "\"Arial Rounded MT Bold\"";
            @__ctrl.Text = "Arial Rounded MT Bold";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control52() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "\"Courier\"";
            @__ctrl.Text = "Courier ";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control53() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "\"Comic Sans MS\"";
            @__ctrl.Text = "Comic Sans MS";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control54() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "\"Bauhaus 93\"";
            @__ctrl.Text = "Bauhaus 93";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control55() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "\"Lucida Sans\"";
            @__ctrl.Text = "Lucida Sans";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control56() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "\"Lucida Console\"";
            @__ctrl.Text = "Lucida Console";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control57() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "\"Microsoft Sans Serif\"";
            @__ctrl.Text = "Microsoft Sans Serif";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control58() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "\"Modern\"";
            @__ctrl.Text = "Modern";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control59() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "\"OCR A Extended\"";
            @__ctrl.Text = "OCR A Extended";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control60() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "\"Script\"";
            @__ctrl.Text = "Script";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control61() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "\"Tw Cen MT\"";
            @__ctrl.Text = "Tw Cen MT";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control62() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "\"Verdana\"";
            @__ctrl.Text = "Verdana";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control63() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "\"White Rabbit\"";
            @__ctrl.Text = "White Rabbit";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control64() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "\"Webdings\"";
            @__ctrl.Text = "Webdings";
            return @__ctrl;
        }
        
        /// <summary>
        /// Adds the 21 font entries in display order, so index 0 is Roboto Light and index 20 is
        /// Webdings. When no selection is set, a DropDownList shows its first item, which here is
        /// Roboto Light.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control43(System.Web.UI.WebControls.ListItemCollection @__ctrl) {

                System.Web.UI.WebControls.ListItem __ctrl1;
                __ctrl1 = this.__BuildControl__control44();
                @__ctrl.Add(__ctrl1);

                System.Web.UI.WebControls.ListItem __ctrl2;
                __ctrl2 = this.__BuildControl__control45();
                @__ctrl.Add(__ctrl2);

                System.Web.UI.WebControls.ListItem __ctrl3;
                __ctrl3 = this.__BuildControl__control46();
                @__ctrl.Add(__ctrl3);

                System.Web.UI.WebControls.ListItem __ctrl4;
                __ctrl4 = this.__BuildControl__control47();
                @__ctrl.Add(__ctrl4);

                System.Web.UI.WebControls.ListItem __ctrl5;
                __ctrl5 = this.__BuildControl__control48();
                @__ctrl.Add(__ctrl5);

                System.Web.UI.WebControls.ListItem __ctrl6;
                __ctrl6 = this.__BuildControl__control49();
                @__ctrl.Add(__ctrl6);

                System.Web.UI.WebControls.ListItem __ctrl7;
                __ctrl7 = this.__BuildControl__control50();
                @__ctrl.Add(__ctrl7);

                System.Web.UI.WebControls.ListItem __ctrl8;
                __ctrl8 = this.__BuildControl__control51();
                @__ctrl.Add(__ctrl8);

                System.Web.UI.WebControls.ListItem __ctrl9;
                __ctrl9 = this.__BuildControl__control52();
                @__ctrl.Add(__ctrl9);

                System.Web.UI.WebControls.ListItem __ctrl10;
                __ctrl10 = this.__BuildControl__control53();
                @__ctrl.Add(__ctrl10);

                System.Web.UI.WebControls.ListItem __ctrl11;
                __ctrl11 = this.__BuildControl__control54();
                @__ctrl.Add(__ctrl11);

                System.Web.UI.WebControls.ListItem __ctrl12;
                __ctrl12 = this.__BuildControl__control55();
                @__ctrl.Add(__ctrl12);

                System.Web.UI.WebControls.ListItem __ctrl13;
                __ctrl13 = this.__BuildControl__control56();
                @__ctrl.Add(__ctrl13);

                System.Web.UI.WebControls.ListItem __ctrl14;
                __ctrl14 = this.__BuildControl__control57();
                @__ctrl.Add(__ctrl14);

                System.Web.UI.WebControls.ListItem __ctrl15;
                __ctrl15 = this.__BuildControl__control58();
                @__ctrl.Add(__ctrl15);

                System.Web.UI.WebControls.ListItem __ctrl16;
                __ctrl16 = this.__BuildControl__control59();
                @__ctrl.Add(__ctrl16);

                System.Web.UI.WebControls.ListItem __ctrl17;
                __ctrl17 = this.__BuildControl__control60();
                @__ctrl.Add(__ctrl17);

                System.Web.UI.WebControls.ListItem __ctrl18;
                __ctrl18 = this.__BuildControl__control61();
                @__ctrl.Add(__ctrl18);

                System.Web.UI.WebControls.ListItem __ctrl19;
                __ctrl19 = this.__BuildControl__control62();
                @__ctrl.Add(__ctrl19);

                System.Web.UI.WebControls.ListItem __ctrl20;
                __ctrl20 = this.__BuildControl__control63();
                @__ctrl.Add(__ctrl20);

                System.Web.UI.WebControls.ListItem __ctrl21;
                __ctrl21 = this.__BuildControl__control64();
                @__ctrl.Add(__ctrl21);
        }
        
        /// <summary>
        /// Creates the font drop-down held in ButtonFontDropdown, sets it 180px wide, and loads the
        /// 21 entries into its Items.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.DropDownList __BuildControlButtonFontDropdown() {
            System.Web.UI.WebControls.DropDownList @__ctrl;
            if ((System.Web.HttpRuntime.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.DropDownList)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.DropDownList))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.DropDownList();
            }
            // Like the other fields, this one is reassigned every time the enclosing template is
            // instantiated.
            this.ButtonFontDropdown = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "ButtonFontDropdown";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(180, System.Web.UI.WebControls.UnitType.Pixel);
            this.__BuildControl__control43(@__ctrl.Items);
            return @__ctrl;
        }
        
        /// <summary>
        /// A label with the localized size caption. It is followed by a separate ":" label, and
        /// neither label gets an ID.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label __BuildControl__control65() {
            System.Web.UI.WebControls.Label @__ctrl;
            if ((System.Web.HttpRuntime.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_PANEL_SIZE"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// A label whose only text is the colon between the size caption and the size box.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label __BuildControl__control66() {
            System.Web.UI.WebControls.Label @__ctrl;
            if ((System.Web.HttpRuntime.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.Text = ":";
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the size text box held in ButtonSizeTextbox, 100px wide. No text, mode or
        /// maximum length is set here, so what it accepts is limited only by skin settings, and
        /// code reading ButtonSizeTextbox.Text gets the raw typed string.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.TextBox __BuildControlButtonSizeTextbox() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            if ((System.Web.HttpRuntime.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            this.ButtonSizeTextbox = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "ButtonSizeTextbox";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(100, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// Template body for ConfigRow2. It lays out the font-type label, the font drop-down, the
        /// size label, the colon and the size text box in that order, with literal line breaks and
        /// spaces between them.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control41(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(@__ctrl));

            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));

            System.Web.UI.WebControls.Label __ctrl1;
            __ctrl1 = this.__BuildControl__control42();
            __parser.AddParsedSubObject(__ctrl1);

            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));

            System.Web.UI.WebControls.DropDownList __ctrl2;
            __ctrl2 = this.__BuildControlButtonFontDropdown();
            __parser.AddParsedSubObject(__ctrl2);

            // This literal carries an extra line break, which separates the font pair from the
            // size trio in the rendered source.
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n               "));

            System.Web.UI.WebControls.Label __ctrl3;
            __ctrl3 = this.__BuildControl__control65();
            __parser.AddParsedSubObject(__ctrl3);

            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));

            System.Web.UI.WebControls.Label __ctrl4;
            __ctrl4 = this.__BuildControl__control66();
            __parser.AddParsedSubObject(__ctrl4);

            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));

            System.Web.UI.WebControls.TextBox __ctrl5;
            __ctrl5 = this.__BuildControlButtonSizeTextbox();
            __parser.AddParsedSubObject(__ctrl5);

            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n            "));
        }
        
        /// <summary>
        /// Creates ConfigRow2, titled with the CONFIG_FONT resource. Its template builds the font
        /// and size inputs and reassigns ButtonFontDropdown and ButtonSizeTextbox each time it is
        /// instantiated.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::usercontrols_config_configrowcontrol_ascx __BuildControlConfigRow2() {
            global::usercontrols_config_configrowcontrol_ascx @__ctrl;
            if ((System.Web.HttpRuntime.WebObjectActivator != null)) {
                @__ctrl = ((global::usercontrols_config_configrowcontrol_ascx)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRow2 = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control41));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRow2";
            @__ctrl.Subtitle = "";
            @__ctrl.Title = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_FONT"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the icon chooser exposed as ButtonIconChooser, with its select button captioned
        /// by the IMAGE resource.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::usercontrols_config_iconchoosercontrol_ascx __BuildControlButtonIconChooser() {
            global::usercontrols_config_iconchoosercontrol_ascx @__ctrl;
            if ((System.Web.HttpRuntime.WebObjectActivator != null)) {
                @__ctrl = ((global::usercontrols_config_iconchoosercontrol_ascx)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::usercontrols_config_iconchoosercontrol_ascx))));
            }
            else {
                @__ctrl = new global::usercontrols_config_iconchoosercontrol_ascx();
            }
            this.ButtonIconChooser = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonIconChooser";
            @__ctrl.SelectButtonText = System.Convert.ToString(GetGlobalResourceObject("Resource", "IMAGE"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates a 100 by 30 button labeled with the BUTTON_ASSISTANT resource and stores it in
        /// ButtonIconChooserAssistant. No Click handler is attached in this method.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::usercontrols_button_ascx __BuildControlButtonIconChooserAssistant() {
            global::usercontrols_button_ascx @__ctrl;
            if ((System.Web.HttpRuntime.WebObjectActivator != null)) {
                @__ctrl = ((global::usercontrols_button_ascx)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::usercontrols_button_ascx();
            }
            this.ButtonIconChooserAssistant = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonIconChooserAssistant";
            // Width and Height are assigned as plain integers, not Unit values, so how they render
            // depends on the button control's own properties.
            @__ctrl.Width = 100;
            @__ctrl.Height = 30;
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "BUTTON_ASSISTANT"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the "X" button, 45 by 30, with Color "FF0000" (six hex digits without a leading
        /// #) and a localized tooltip, and wires its Click to ButtonNoImage_OnClick on this page.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::usercontrols_button_ascx __BuildControlButtonNoImage() {
            global::usercontrols_button_ascx @__ctrl;
            if ((System.Web.HttpRuntime.WebObjectActivator != null)) {
                @__ctrl = ((global::usercontrols_button_ascx)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::usercontrols_button_ascx();
            }
            this.ButtonNoImage = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonNoImage";
            @__ctrl.Text = "X";
            @__ctrl.Width = 45;
            @__ctrl.Color = "FF0000";
            @__ctrl.Height = 30;
            // The tooltip comes from CONFIG_PANEL_BUTTON_NO_IMAGE, and a missing key leaves it
            // empty.
            @__ctrl.Tooltip = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_PANEL_BUTTON_NO_IMAGE"), System.Globalization.CultureInfo.CurrentCulture);
            // The subscription is made on this particular instance. Because the template builds a
            // new button each time it is instantiated, each instance gets its own subscription to
            // the page's handler.
            @__ctrl.Click += new System.EventHandler(this.ButtonNoImage_OnClick);
            return @__ctrl;
        }
        
        /// <summary>
        /// Template body for the image-choice area. Three floated div blocks place the icon
        /// chooser, the assistant button and the no-image button side by side, with the last two
        /// offset by a 15px left margin.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control67(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(@__ctrl));

            // This literal opens the outer div and the first floated div, and the chooser goes
            // inside it. Each following literal closes one div before opening the next, so the
            // literals and controls must keep this order for the markup to nest correctly.
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                \r\n                <div>\r\n                    <div style=\"float: left\">\r\n                        "));

            global::usercontrols_config_iconchoosercontrol_ascx __ctrl1;
            __ctrl1 = this.__BuildControlButtonIconChooser();
            __parser.AddParsedSubObject(__ctrl1);

            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    </div>\r\n                       <div style=\"float: left; margin-left: 15px;\">\r\n                        "));

            global::usercontrols_button_ascx __ctrl2;
            __ctrl2 = this.__BuildControlButtonIconChooserAssistant();
            __parser.AddParsedSubObject(__ctrl2);

            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    </div>\r\n                    <div style=\"float: left; margin-left: 15px;\">\r\n                        "));

            global::usercontrols_button_ascx __ctrl3;
            __ctrl3 = this.__BuildControlButtonNoImage();
            __parser.AddParsedSubObject(__ctrl3);

            // Closes the last floated div and then the outer wrapper div opened by the first
            // literal.
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    </div>\r\n                 \r\n                </div>\r\n            "));
        }
    }
}
