/*
 * Builds the automatic-boot and VoIP sections of the panel configuration page's control tree,
 * along with its Reset and Save buttons. Each leaf builder creates one control, either from
 * WebObjectActivator or with new. It stores named controls in the page's fields, applies the
 * stylesheet skin, then sets ID, localized text or an inline style, and returns the control. The
 * container builders __control168 and __control181 call the leaf builders in a fixed order,
 * placing literal HTML between them, so the order of AddParsedSubObject calls is the order the
 * controls render in. The row builders create rows styled display:none and fill each with two
 * cells; captions come from the global resource class "Resource" in the current culture.
 */
namespace ASP {
    
    
    public partial class panels_computer_assistants_paneldata_panelconfig_aspx : global::Panels_Computer_Assistants_PanelData_PanelConfig, System.Web.IHttpHandler {
        
        /// <summary>
        /// Builds the Tuesday check box of the auto-boot weekday row. The Tuesday to Saturday
        /// builders below follow one identical pattern, so the notes here apply to each of them.
        /// DebuggerNonUserCode makes the debugger step over this method by default.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.CheckBox __BuildControlCheckBoxAutoBootTuesday() {
            global::System.Web.UI.WebControls.CheckBox @__ctrl;
            // If WebObjectActivator is set, the instance comes from its GetService, so a
            // registered service provider can supply the control; otherwise a plain CheckBox is
            // constructed. The result is cast, so a provider must return a CheckBox or a subclass,
            // or the cast throws InvalidCastException.
            @__ctrl = ((global::System.Web.UI.WebControls.CheckBox)(global::WebObjectActivatorStandIn.WebObjectActivator != null ? global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.CheckBox)) : new global::System.Web.UI.WebControls.CheckBox()));
            // The page field is assigned before any property is set, so code that reads
            // CheckBoxAutoBootTuesday sees the same instance that __control168 places in the tree.
            this.CheckBoxAutoBootTuesday = @__ctrl;
            // The page's stylesheet-theme skin is applied first. Because ID and Text are set
            // afterwards, these explicit values win over any skin values for the same properties.
            @__ctrl.ApplyStyleSheetSkin(this);
            // The fixed ID determines the name the check box posts under, which is how its checked
            // state is restored to this control on postback. Renaming it changes what code-behind
            // or client script must look up.
            @__ctrl.ID = "CheckBoxAutoBootTuesday";
            // The caption is looked up under DAY_SHORT_TUESDAY in the global resource class
            // Resource for the current culture. Convert.ToString turns a null resource value into
            // an empty string, so the box then shows no caption instead of throwing.
            @__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "DAY_SHORT_TUESDAY"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Wednesday box. Its position on the page is fixed by where __control168 calls this
        /// method, after the Sunday, Monday and Tuesday builders, not by anything inside it.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.CheckBox __BuildControlCheckBoxAutoBootWednesday() {
            global::System.Web.UI.WebControls.CheckBox @__ctrl;
            @__ctrl = ((global::System.Web.UI.WebControls.CheckBox)(global::WebObjectActivatorStandIn.WebObjectActivator != null ? global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.CheckBox)) : new global::System.Web.UI.WebControls.CheckBox()));
            this.CheckBoxAutoBootWednesday = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "CheckBoxAutoBootWednesday";
            // Key DAY_SHORT_WEDNESDAY; as with the other weekdays, changing the short day names
            // means editing the resource file, not this code.
            @__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "DAY_SHORT_WEDNESDAY"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Thursday box, built exactly like the other weekday boxes; only the field, ID and
        /// resource key differ.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.CheckBox __BuildControlCheckBoxAutoBootThursday() {
            global::System.Web.UI.WebControls.CheckBox @__ctrl;
            @__ctrl = ((global::System.Web.UI.WebControls.CheckBox)(global::WebObjectActivatorStandIn.WebObjectActivator != null ? global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.CheckBox)) : new global::System.Web.UI.WebControls.CheckBox()));
            this.CheckBoxAutoBootThursday = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "CheckBoxAutoBootThursday";
            @__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "DAY_SHORT_THURSDAY"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Friday box, the sixth of the seven weekday boxes appended in Sunday-to-Saturday order.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.CheckBox __BuildControlCheckBoxAutoBootFriday() {
            global::System.Web.UI.WebControls.CheckBox @__ctrl;
            @__ctrl = ((global::System.Web.UI.WebControls.CheckBox)(global::WebObjectActivatorStandIn.WebObjectActivator != null ? global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.CheckBox)) : new global::System.Web.UI.WebControls.CheckBox()));
            this.CheckBoxAutoBootFriday = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "CheckBoxAutoBootFriday";
            @__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "DAY_SHORT_FRIDAY"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Saturday box, the last weekday box; in __control168 it is followed by the literal that
        /// closes the weekday row and opens the hour row.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.CheckBox __BuildControlCheckBoxAutoBootSaturday() {
            global::System.Web.UI.WebControls.CheckBox @__ctrl;
            @__ctrl = ((global::System.Web.UI.WebControls.CheckBox)(global::WebObjectActivatorStandIn.WebObjectActivator != null ? global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.CheckBox)) : new global::System.Web.UI.WebControls.CheckBox()));
            this.CheckBoxAutoBootSaturday = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "CheckBoxAutoBootSaturday";
            @__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "DAY_SHORT_SATURDAY"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Caption label for the boot-hour row. It gets no ID and no page field, so ASP.NET assigns
        /// an automatic ID and the label can be reached only through the control tree.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label __BuildControl__control174() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator != null ? global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label)) : new global::System.Web.UI.WebControls.Label()));
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_PANEL_PANEL_X_AUTOMATIC_BOOT_HOUR"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox __BuildControlTextBoxAutoBootHour() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            @__ctrl = ((global::System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator != null ? global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.TextBox)) : new global::System.Web.UI.WebControls.TextBox()));
            this.TextBoxAutoBootHour = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "TextBoxAutoBootHour";
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "width: 40px");
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label __BuildControl__control175() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator != null ? global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label)) : new global::System.Web.UI.WebControls.Label()));
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_PANEL_PANEL_X_AUTOMATIC_BOOT_O_CLOCK"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label __BuildControl__control176() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator != null ? global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label)) : new global::System.Web.UI.WebControls.Label()));
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_PANEL_PANEL_X_AUTOMATIC_BOOT_MAX_MEMORY"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox __BuildControlTextBoxAutoBootMaxMemo() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            @__ctrl = ((global::System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator != null ? global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.TextBox)) : new global::System.Web.UI.WebControls.TextBox()));
            this.TextBoxAutoBootMaxMemo = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "TextBoxAutoBootMaxMemo";
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "width:40px");
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label __BuildControl__control177() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator != null ? global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label)) : new global::System.Web.UI.WebControls.Label()));
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_PANEL_PANEL_X_AUTOMATIC_BOOT_MAX_CPU"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox __BuildControlTextBoxAutoBootMaxCpu() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            @__ctrl = ((global::System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator != null ? global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.TextBox)) : new global::System.Web.UI.WebControls.TextBox()));
            this.TextBoxAutoBootMaxCpu = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "TextBoxAutoBootMaxCpu";
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "width:40px");
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the right-hand cell of the auto-boot row: a nested table of class
        /// tablepropertiesempty with five rows for mode list, weekdays, hour, memory limit and CPU
        /// limit. Each literal opens or closes tags around the control that follows it, so a
        /// literal and its neighbouring control calls must be moved together or the table markup
        /// breaks.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlTableCell __BuildControl__control168() {
            global::System.Web.UI.HtmlControls.HtmlTableCell @__ctrl;
            // The cell is created directly with tag name "td" rather than through
            // WebObjectActivator, so a registered provider is not consulted for it. It has no ID
            // and no page field.
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlTableCell("td");
            // Through IParserAccessor the cell takes children as if they had been parsed from
            // markup; each AddParsedSubObject call appends to its child collection, so call order
            // equals render order.
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            // Opens the nested table and its first row. The first column is fixed at 150px, which
            // lines up the captions of all five rows.
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        <table class=\"tablepropertiesempty\">\r\n            <tr>\r\n                <td style=\"width:150px\">\r\n                    "));
            global::System.Web.UI.WebControls.Label @__ctrl1;
            // First row: the __control169 label next to ListBoxAutoBoot.
            @__ctrl1 = this.__BuildControl__control169();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                </td>\r\n                <td>\r\n                    "));
            global::System.Web.UI.WebControls.ListBox @__ctrl2;
            @__ctrl2 = this.__BuildControlListBoxAutoBoot();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                </td>\r\n            </tr>\r\n            <tr>\r\n                <td>\r\n                    "));
            global::System.Web.UI.WebControls.Label @__ctrl3;
            @__ctrl3 = this.__BuildControl__control173();
            @__parser.AddParsedSubObject(@__ctrl3);
            // The weekday cell uses font-size:smaller. The seven boxes are separated only by
            // whitespace literals, so they flow inline and may wrap on a narrow page.
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                </td>\r\n                <td style=\"font-size:smaller\">\r\n                    "));
            global::System.Web.UI.WebControls.CheckBox @__ctrl4;
            // The days are appended Sunday first through Saturday last; a day's position on screen
            // follows only from this sequence.
            @__ctrl4 = this.__BuildControlCheckBoxAutoBootSunday();
            @__parser.AddParsedSubObject(@__ctrl4);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                    "));
            global::System.Web.UI.WebControls.CheckBox @__ctrl5;
            @__ctrl5 = this.__BuildControlCheckBoxAutoBootMonday();
            @__parser.AddParsedSubObject(@__ctrl5);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                    "));
            global::System.Web.UI.WebControls.CheckBox @__ctrl6;
            @__ctrl6 = this.__BuildControlCheckBoxAutoBootTuesday();
            @__parser.AddParsedSubObject(@__ctrl6);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                    "));
            global::System.Web.UI.WebControls.CheckBox @__ctrl7;
            @__ctrl7 = this.__BuildControlCheckBoxAutoBootWednesday();
            @__parser.AddParsedSubObject(@__ctrl7);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                    "));
            global::System.Web.UI.WebControls.CheckBox @__ctrl8;
            @__ctrl8 = this.__BuildControlCheckBoxAutoBootThursday();
            @__parser.AddParsedSubObject(@__ctrl8);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                    "));
            global::System.Web.UI.WebControls.CheckBox @__ctrl9;
            @__ctrl9 = this.__BuildControlCheckBoxAutoBootFriday();
            @__parser.AddParsedSubObject(@__ctrl9);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                    "));
            global::System.Web.UI.WebControls.CheckBox @__ctrl10;
            @__ctrl10 = this.__BuildControlCheckBoxAutoBootSaturday();
            @__parser.AddParsedSubObject(@__ctrl10);
            // Closes the weekday row and opens the hour row with its caption column.
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                </td>\r\n            </tr>\r\n            <tr>\r\n                <td>\r\n                    "));
            global::System.Web.UI.WebControls.Label @__ctrl11;
            @__ctrl11 = this.__BuildControl__control174();
            @__parser.AddParsedSubObject(@__ctrl11);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                </td>\r\n                <td>\r\n                    "));
            global::System.Web.UI.WebControls.TextBox @__ctrl12;
            @__ctrl12 = this.__BuildControlTextBoxAutoBootHour();
            @__parser.AddParsedSubObject(@__ctrl12);
            // A single space separates the hour box from the o'clock label so the two read as one
            // phrase.
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(" "));
            global::System.Web.UI.WebControls.Label @__ctrl13;
            @__ctrl13 = this.__BuildControl__control175();
            @__parser.AddParsedSubObject(@__ctrl13);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                </td>\r\n            </tr>\r\n            <tr>\r\n                <td>\r\n                    "));
            global::System.Web.UI.WebControls.Label @__ctrl14;
            @__ctrl14 = this.__BuildControl__control176();
            @__parser.AddParsedSubObject(@__ctrl14);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                </td>\r\n                <td>\r\n                    "));
            global::System.Web.UI.WebControls.TextBox @__ctrl15;
            @__ctrl15 = this.__BuildControlTextBoxAutoBootMaxMemo();
            @__parser.AddParsedSubObject(@__ctrl15);
            // The " MB" unit text comes at the start of the literal that also closes the memory
            // row, which is why it sits right after the memory box.
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(" MB\r\n                </td>\r\n            </tr>\r\n            <tr>\r\n                <td>\r\n                    "));
            global::System.Web.UI.WebControls.Label @__ctrl16;
            @__ctrl16 = this.__BuildControl__control177();
            @__parser.AddParsedSubObject(@__ctrl16);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                </td>\r\n                <td>\r\n                    "));
            global::System.Web.UI.WebControls.TextBox @__ctrl17;
            @__ctrl17 = this.__BuildControlTextBoxAutoBootMaxCpu();
            @__parser.AddParsedSubObject(@__ctrl17);
            // Appends " %" after the CPU box, then closes the last row and the nested table; the
            // enclosing td itself is closed when HtmlTableCell renders.
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(" %\r\n                </td>\r\n            </tr>\r\n        </table>\r\n    "));
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control165(global::System.Web.UI.HtmlControls.HtmlTableCellCollection @__ctrl) {
            global::System.Web.UI.HtmlControls.HtmlTableCell @__ctrl1;
            @__ctrl1 = this.__BuildControl__control166();
            @__ctrl.Add(@__ctrl1);
            global::System.Web.UI.HtmlControls.HtmlTableCell @__ctrl2;
            @__ctrl2 = this.__BuildControl__control168();
            @__ctrl.Add(@__ctrl2);
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlTableRow __BuildControltr_advanced_autoboot() {
            global::System.Web.UI.HtmlControls.HtmlTableRow @__ctrl;
            @__ctrl = ((global::System.Web.UI.HtmlControls.HtmlTableRow)(global::WebObjectActivatorStandIn.WebObjectActivator != null ? global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.HtmlControls.HtmlTableRow)) : new global::System.Web.UI.HtmlControls.HtmlTableRow()));
            this.tr_advanced_autoboot = @__ctrl;
            @__ctrl.ID = "tr_advanced_autoboot";
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "display:none");
            // The cells are added after ID and style are set. The row's Cells collection accepts
            // HtmlTableCell items, which is what both cell builders return.
            this.__BuildControl__control165(@__ctrl.Cells);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label __BuildControl__control180() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator != null ? global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label)) : new global::System.Web.UI.WebControls.Label()));
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_PANEL_VOIP_SETTINGS"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlTableCell __BuildControl__control179() {
            global::System.Web.UI.HtmlControls.HtmlTableCell @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlTableCell("td");
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        <b>\r\n            "));
            global::System.Web.UI.WebControls.Label @__ctrl1;
            @__ctrl1 = this.__BuildControl__control180();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        </b>\r\n    "));
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox __BuildControlTextBoxPhoneDomain() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            @__ctrl = ((global::System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator != null ? global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.TextBox)) : new global::System.Web.UI.WebControls.TextBox()));
            this.TextBoxPhoneDomain = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "TextBoxPhoneDomain";
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "width:150px");
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label __BuildControl__control182() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator != null ? global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label)) : new global::System.Web.UI.WebControls.Label()));
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_PANEL_VOIP_TEL_NUMBER"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox __BuildControlTextBoxPhoneNumber() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            @__ctrl = ((global::System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator != null ? global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.TextBox)) : new global::System.Web.UI.WebControls.TextBox()));
            this.TextBoxPhoneNumber = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "TextBoxPhoneNumber";
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "width:150px");
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label __BuildControl__control183() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator != null ? global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label)) : new global::System.Web.UI.WebControls.Label()));
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "USERNAME"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox __BuildControlTextBoxPhoneUser() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            @__ctrl = ((global::System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator != null ? global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.TextBox)) : new global::System.Web.UI.WebControls.TextBox()));
            this.TextBoxPhoneUser = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "TextBoxPhoneUser";
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "width:150px");
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label __BuildControl__control184() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator != null ? global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label)) : new global::System.Web.UI.WebControls.Label()));
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "PASSWORD"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox __BuildControlTextBoxPhonePassword() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            @__ctrl = ((global::System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator != null ? global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.TextBox)) : new global::System.Web.UI.WebControls.TextBox()));
            this.TextBoxPhonePassword = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "TextBoxPhonePassword";
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "width:150px");
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlTableCell __BuildControl__control181() {
            global::System.Web.UI.HtmlControls.HtmlTableCell @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlTableCell("td");
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            // The "VoIP-Server" caption is literal text, not a resource lookup, so unlike the
            // other captions it stays the same in every culture.
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        <table class=\"tablepropertiesempty\">\r\n            <tr>\r\n                <td style=\"width:150px\">VoIP-Server</td>\r\n                <td>\r\n                    "));
            global::System.Web.UI.WebControls.TextBox @__ctrl1;
            @__ctrl1 = this.__BuildControlTextBoxPhoneDomain();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                </td>\r\n            </tr>\r\n            <tr>\r\n                <td>\r\n                    "));
            global::System.Web.UI.WebControls.Label @__ctrl2;
            @__ctrl2 = this.__BuildControl__control182();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                </td>\r\n                <td>\r\n                    "));
            global::System.Web.UI.WebControls.TextBox @__ctrl3;
            @__ctrl3 = this.__BuildControlTextBoxPhoneNumber();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                </td>\r\n            </tr>\r\n            <tr>\r\n                <td>\r\n                    "));
            global::System.Web.UI.WebControls.Label @__ctrl4;
            @__ctrl4 = this.__BuildControl__control183();
            @__parser.AddParsedSubObject(@__ctrl4);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                </td>\r\n                <td>\r\n                    "));
            global::System.Web.UI.WebControls.TextBox @__ctrl5;
            @__ctrl5 = this.__BuildControlTextBoxPhoneUser();
            @__parser.AddParsedSubObject(@__ctrl5);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                </td>\r\n            </tr>\r\n            <tr>\r\n                <td>\r\n                    "));
            global::System.Web.UI.WebControls.Label @__ctrl6;
            @__ctrl6 = this.__BuildControl__control184();
            @__parser.AddParsedSubObject(@__ctrl6);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                </td>\r\n                <td>\r\n                    "));
            global::System.Web.UI.WebControls.TextBox @__ctrl7;
            @__ctrl7 = this.__BuildControlTextBoxPhonePassword();
            @__parser.AddParsedSubObject(@__ctrl7);
            // Closes the password row and the nested table, ending the VoIP settings cell.
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                </td>\r\n            </tr>\r\n        </table>\r\n    "));
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control178(global::System.Web.UI.HtmlControls.HtmlTableCellCollection @__ctrl) {
            global::System.Web.UI.HtmlControls.HtmlTableCell @__ctrl1;
            @__ctrl1 = this.__BuildControl__control179();
            @__ctrl.Add(@__ctrl1);
            global::System.Web.UI.HtmlControls.HtmlTableCell @__ctrl2;
            @__ctrl2 = this.__BuildControl__control181();
            @__ctrl.Add(@__ctrl2);
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlTableRow __BuildControltr_advanced_voip() {
            global::System.Web.UI.HtmlControls.HtmlTableRow @__ctrl;
            @__ctrl = ((global::System.Web.UI.HtmlControls.HtmlTableRow)(global::WebObjectActivatorStandIn.WebObjectActivator != null ? global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.HtmlControls.HtmlTableRow)) : new global::System.Web.UI.HtmlControls.HtmlTableRow()));
            this.tr_advanced_voip = @__ctrl;
            @__ctrl.ID = "tr_advanced_voip";
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "display:none");
            this.__BuildControl__control178(@__ctrl.Cells);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_button_ascx __BuildControlButtonReset() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            @__ctrl = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator != null ? global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx)) : new global::ASP.usercontrols_button_ascx()));
            this.ButtonReset = @__ctrl;
            // InitializeAsUserControl(this.Page) ties the user control to this page and runs its
            // own setup. A user control created in code needs this before use, so the properties
            // below are set only afterwards.
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonReset";
            // Width 110 and Height 30 are plain numbers passed to the button control; giving both
            // buttons the same size keeps them even side by side.
            @__ctrl.Width = 110;
            @__ctrl.Height = 30;
            @__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "BUTTON_RESET"), global::System.Globalization.CultureInfo.CurrentCulture);
            // Subscribes this page's ButtonResetClicked to the button's Click event. Because this
            // is done while the tree is built, the handler is attached on every request and runs
            // when a postback was raised by this button.
            @__ctrl.Click += new System.EventHandler(this.ButtonResetClicked);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_button_ascx __BuildControlButtonSave() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            @__ctrl = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator != null ? global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx)) : new global::ASP.usercontrols_button_ascx()));
            this.ButtonSave = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonSave";
            // Color is passed as the string "Green"; what it does is decided inside
            // usercontrols_button_ascx. Reset sets no Color and so keeps that control's default.
            @__ctrl.Color = "Green";
            @__ctrl.Width = 110;
            @__ctrl.Height = 30;
            @__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "BUTTON_SAVE"), global::System.Globalization.CultureInfo.CurrentCulture);
            // Clicks on Save go to ButtonSaveClicked, which would read the values posted in the
            // text boxes, check boxes and list box built above.
            @__ctrl.Click += new System.EventHandler(this.ButtonSaveClicked);
            return @__ctrl;
        }
    }
}
