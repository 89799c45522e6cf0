/*
 * Builds the video recording settings rows of the camera configuration page: frames per second,
 * bitrate, codec, maximum length and two log sub rows. Each row is a config row user control whose
 * Content is a CompiledTemplateBuilder wrapping one of the template methods below. When the row
 * instantiates that template, the method adds whitespace literals and the input controls to the
 * container it is handed. Each input builder stores the new control in its page field, sets
 * TemplateControl and applies the page's stylesheet skin before setting ID, width and items, so
 * the explicit values override the skin. List items are built one per method and appended in a
 * fixed order, which fixes both their display order and their indexes.
 */
namespace ASP {
    using System;
    using System.Web;
    using System.Web.Caching;
    using System.Web.UI;
    using System.Web.SessionState;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;
    using System.Web.UI.HtmlControls;
    
    
    public partial class panels_computer_assistants_videocamera_configvideocamera_aspx : Panels_Computer_Assistants_VideoCamera_ConfigVideoCamera, System.Web.IHttpHandler {
        
        /// <summary>
        /// Entry for ListBoxVideoFps with only Value set; ListItem.Text falls back to Value when no
        /// text is given, so the option shows "5" and a selection of it reads back as SelectedValue
        /// "5".
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control157() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "5";
            return @__ctrl;
        }
        
        /// <summary>
        /// Same pattern as the "5" entry: with no Text, the displayed label and the posted value
        /// are both "6".
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control158() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "6";
            return @__ctrl;
        }
        
        /// <summary>
        /// Entry "8"; from here to "20" the values step by two, so any check that parses
        /// SelectedValue as an integer gets 8, 10, 12 and so on.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control159() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "8";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control160() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "10";
            return @__ctrl;
        }
        
        /// <summary>
        /// Entry "12", the fifth of the ascending even values added after "5" and "6".
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control161() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "12";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control162() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "14";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control163() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "16";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control164() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "18";
            return @__ctrl;
        }
        
        /// <summary>
        /// Entry "20", the last of the even steps; the next entry jumps to "24".
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control165() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "20";
            return @__ctrl;
        }
        
        /// <summary>
        /// Entry "24"; it and the "25" entry are both kept, so the list is not evenly spaced at its
        /// top end.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control166() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "24";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control167() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "25";
            return @__ctrl;
        }
        
        /// <summary>
        /// Entry "28", added just before the last one, "30".
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control168() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "28";
            return @__ctrl;
        }
        
        /// <summary>
        /// Entry "30", the highest value this method family adds and the last item appended to the
        /// frames-per-second list.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control169() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "30";
            return @__ctrl;
        }
        
        /// <summary>
        /// Fills the Items collection passed in from ListBoxVideoFps. Add appends, so the order of
        /// calls is the order shown: first the items from __BuildControl__control153 through
        /// __BuildControl__control156, then 5, 6, 8, 10, 12, 14, 16, 18, 20, 24, 25, 28, 30. That
        /// makes 17 items with indexes 0 to 16; for example "5" sits at index 4 and "30" at index
        /// 16. Reordering these calls changes which index any saved SelectedIndex points to.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control152(System.Web.UI.WebControls.ListItemCollection @__ctrl) {
            // Each item gets its own local before Add so that every call site has the same shape;
            // the builder returns a fresh ListItem each time, so no item object is shared between
            // lists.
            System.Web.UI.WebControls.ListItem __ctrl3;
            __ctrl3 = this.__BuildControl__control153();
            @__ctrl.Add(__ctrl3);
            System.Web.UI.WebControls.ListItem __ctrl4;
            __ctrl4 = this.__BuildControl__control154();
            @__ctrl.Add(__ctrl4);
            System.Web.UI.WebControls.ListItem __ctrl5;
            __ctrl5 = this.__BuildControl__control155();
            @__ctrl.Add(__ctrl5);
            System.Web.UI.WebControls.ListItem __ctrl6;
            __ctrl6 = this.__BuildControl__control156();
            @__ctrl.Add(__ctrl6);
            System.Web.UI.WebControls.ListItem __ctrl7;
            __ctrl7 = this.__BuildControl__control157();
            @__ctrl.Add(__ctrl7);
            System.Web.UI.WebControls.ListItem __ctrl8;
            __ctrl8 = this.__BuildControl__control158();
            @__ctrl.Add(__ctrl8);
            System.Web.UI.WebControls.ListItem __ctrl9;
            __ctrl9 = this.__BuildControl__control159();
            @__ctrl.Add(__ctrl9);
            System.Web.UI.WebControls.ListItem __ctrl10;
            __ctrl10 = this.__BuildControl__control160();
            @__ctrl.Add(__ctrl10);
            System.Web.UI.WebControls.ListItem __ctrl11;
            __ctrl11 = this.__BuildControl__control161();
            @__ctrl.Add(__ctrl11);
            System.Web.UI.WebControls.ListItem __ctrl12;
            __ctrl12 = this.__BuildControl__control162();
            @__ctrl.Add(__ctrl12);
            System.Web.UI.WebControls.ListItem __ctrl13;
            __ctrl13 = this.__BuildControl__control163();
            @__ctrl.Add(__ctrl13);
            System.Web.UI.WebControls.ListItem __ctrl14;
            __ctrl14 = this.__BuildControl__control164();
            @__ctrl.Add(__ctrl14);
            System.Web.UI.WebControls.ListItem __ctrl15;
            __ctrl15 = this.__BuildControl__control165();
            @__ctrl.Add(__ctrl15);
            System.Web.UI.WebControls.ListItem __ctrl16;
            __ctrl16 = this.__BuildControl__control166();
            @__ctrl.Add(__ctrl16);
            System.Web.UI.WebControls.ListItem __ctrl17;
            __ctrl17 = this.__BuildControl__control167();
            @__ctrl.Add(__ctrl17);
            System.Web.UI.WebControls.ListItem __ctrl18;
            __ctrl18 = this.__BuildControl__control168();
            @__ctrl.Add(__ctrl18);
            System.Web.UI.WebControls.ListItem __ctrl19;
            __ctrl19 = this.__BuildControl__control169();
            @__ctrl.Add(__ctrl19);
        }
        
        /// <summary>
        /// Creates the frames-per-second list box, wires it into the page and fills it. It runs
        /// only when the ConfigRowVideoFps template is instantiated, not when the row control is
        /// created.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListBox __BuildControlListBoxVideoFps() {
            System.Web.UI.WebControls.ListBox @__ctrl;
            // When a WebObjectActivator is registered with HttpRuntime, the control is resolved
            // through it so dependency injection can supply the instance; otherwise it is created
            // with new.
            if ((System.Web.HttpRuntime.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.ListBox)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.ListBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.ListBox();
            }
            // The page field is set before any configuration, so page code that reads
            // ListBoxVideoFps sees this instance as soon as the template has run; each new
            // instantiation replaces the field with the newest control.
            this.ListBoxVideoFps = @__ctrl;
            @__ctrl.TemplateControl = this;
            // Skin values from the page's StyleSheetTheme are applied first; the ID, Width, Rows
            // and SelectionMode assignments below come after, so they win over anything the skin
            // sets for those properties.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "ListBoxVideoFps";
            // 70 pixels wide; the longest label here is two digits.
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(70D, System.Web.UI.WebControls.UnitType.Pixel);
            // Rows = 1 renders a select with size 1, which browsers show as a drop-down. The
            // ListBox itself reports SelectedIndex -1 until a selection is made, while the browser
            // displays the first option and posts it back for a single-select size-1 list.
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            // Items are added after the other properties, into the control's own Items collection;
            // this is the only place the frames-per-second choices are added here.
            this.__BuildControl__control152(@__ctrl.Items);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the label placed next to the frames-per-second list. No Text is assigned here,
        /// so whatever it shows has to be set through the CONFIG_VIDEOIMAGES_PER_SECOND field.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label __BuildControlCONFIG_VIDEOIMAGES_PER_SECOND() {
            System.Web.UI.WebControls.Label @__ctrl;
            if ((System.Web.HttpRuntime.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            // Field assignment first, same as the list boxes, so the label is reachable by field
            // once the template has been instantiated.
            this.CONFIG_VIDEOIMAGES_PER_SECOND = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "CONFIG_VIDEOIMAGES_PER_SECOND";
            return @__ctrl;
        }
        
        /// <summary>
        /// Template body for ConfigRowVideoFps. It receives the container created by the row and
        /// adds children through IParserAccessor.AddParsedSubObject, the same call used when markup
        /// is parsed. Order is literal, list box, literal, label, literal, which is also the render
        /// order.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control151(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // The literals only carry the markup's line breaks and indentation; removing them
            // changes rendered whitespace, not behavior.
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            System.Web.UI.WebControls.ListBox __ctrl2;
            __ctrl2 = this.__BuildControlListBoxVideoFps();
            __parser.AddParsedSubObject(__ctrl2);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            System.Web.UI.WebControls.Label __ctrl3;
            __ctrl3 = this.__BuildControlCONFIG_VIDEOIMAGES_PER_SECOND();
            __parser.AddParsedSubObject(__ctrl3);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
        }
        
        /// <summary>
        /// Builds the frames-per-second config row and stores it in ConfigRowVideoFps. Its Content
        /// is a template, so the list box and label are built later, when the row instantiates
        /// Content, and not inside this method.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowVideoFps() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            if ((System.Web.HttpRuntime.WebObjectActivator != null)) {
                @__ctrl = ((usercontrols_config_configrowcontrol_ascx)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowVideoFps = @__ctrl;
            // BuildTemplateMethod binds __BuildControl__control151 on this page instance, so the
            // controls it creates are assigned to this page's fields even though they live inside
            // the row.
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control151));
            // Ties the user control to the current page before ID and text properties are set.
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowVideoFps";
            // Title and Subtitle come from the global resource file "Resource" for the current UI
            // culture; Convert.ToString turns a null resource object into an empty string instead
            // of throwing.
            @__ctrl.Title = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_VIDEO_FRAMES_PER_SECOND"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_VIDEO_FRAMES_PER_SECOND_DESC"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// First bitrate entry. Value is the plain number "200" and Text adds the unit, so code
        /// that parses SelectedValue needs no unit stripping.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control173() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "200";
            @__ctrl.Text = "200 kbps";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control174() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "300";
            @__ctrl.Text = "300 kbps";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control175() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "400";
            @__ctrl.Text = "400 kbps";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control176() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "600";
            @__ctrl.Text = "600 kbps";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control177() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "800";
            @__ctrl.Text = "800 kbps";
            return @__ctrl;
        }
        
        /// <summary>
        /// Entry with value "1200"; the gap from "800" widens here, so bitrate choices are not
        /// evenly spaced.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control178() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "1200";
            @__ctrl.Text = "1200 kbps";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control179() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "1800";
            @__ctrl.Text = "1800 kbps";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control180() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "2400";
            @__ctrl.Text = "2400 kbps";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control181() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "3000";
            @__ctrl.Text = "3000 kbps";
            return @__ctrl;
        }
        
        /// <summary>
        /// Highest bitrate entry, "4000", added last.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control182() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "4000";
            @__ctrl.Text = "4000 kbps";
            return @__ctrl;
        }
        
        /// <summary>
        /// Appends the ten bitrate items in ascending order 200, 300, 400, 600, 800, 1200, 1800,
        /// 2400, 3000, 4000, giving indexes 0 to 9; for example index 5 is "1200" and index 9 is
        /// "4000".
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control172(System.Web.UI.WebControls.ListItemCollection @__ctrl) {
            System.Web.UI.WebControls.ListItem __ctrl3;
            __ctrl3 = this.__BuildControl__control173();
            @__ctrl.Add(__ctrl3);
            System.Web.UI.WebControls.ListItem __ctrl4;
            __ctrl4 = this.__BuildControl__control174();
            @__ctrl.Add(__ctrl4);
            System.Web.UI.WebControls.ListItem __ctrl5;
            __ctrl5 = this.__BuildControl__control175();
            @__ctrl.Add(__ctrl5);
            System.Web.UI.WebControls.ListItem __ctrl6;
            __ctrl6 = this.__BuildControl__control176();
            @__ctrl.Add(__ctrl6);
            System.Web.UI.WebControls.ListItem __ctrl7;
            __ctrl7 = this.__BuildControl__control177();
            @__ctrl.Add(__ctrl7);
            System.Web.UI.WebControls.ListItem __ctrl8;
            __ctrl8 = this.__BuildControl__control178();
            @__ctrl.Add(__ctrl8);
            System.Web.UI.WebControls.ListItem __ctrl9;
            __ctrl9 = this.__BuildControl__control179();
            @__ctrl.Add(__ctrl9);
            System.Web.UI.WebControls.ListItem __ctrl10;
            __ctrl10 = this.__BuildControl__control180();
            @__ctrl.Add(__ctrl10);
            System.Web.UI.WebControls.ListItem __ctrl11;
            __ctrl11 = this.__BuildControl__control181();
            @__ctrl.Add(__ctrl11);
            System.Web.UI.WebControls.ListItem __ctrl12;
            __ctrl12 = this.__BuildControl__control182();
            @__ctrl.Add(__ctrl12);
        }
        
        /// <summary>
        /// Creates the bitrate list box, stores it in ListBoxVideoBitrate and fills it with the ten
        /// fixed entries.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListBox __BuildControlListBoxVideoBitrate() {
            System.Web.UI.WebControls.ListBox @__ctrl;
            if ((System.Web.HttpRuntime.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.ListBox)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.ListBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.ListBox();
            }
            this.ListBoxVideoBitrate = @__ctrl;
            @__ctrl.TemplateControl = this;
            // Skin applied before the explicit properties, so the width and single-row setting
            // below take precedence over the skin.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "ListBoxVideoBitrate";
            // 120 pixels wide, wider than the frames-per-second list because the labels include
            // the "kbps" unit.
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(120D, System.Web.UI.WebControls.UnitType.Pixel);
            // Rendered as a size-1 select, the same drop-down style as the other lists.
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            this.__BuildControl__control172(@__ctrl.Items);
            return @__ctrl;
        }
        
        /// <summary>
        /// Template body for the bitrate row: the list box between two whitespace literals, nothing
        /// else.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control171(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            System.Web.UI.WebControls.ListBox __ctrl2;
            __ctrl2 = this.__BuildControlListBoxVideoBitrate();
            __parser.AddParsedSubObject(__ctrl2);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
        }
        
        /// <summary>
        /// Builds the bitrate row. Unlike the frames-per-second row it gets no ID and is not stored
        /// in a page field, so page code reaches only its list box, through ListBoxVideoBitrate.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_config_configrowcontrol_ascx __BuildControl__control170() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            if ((System.Web.HttpRuntime.WebObjectActivator != null)) {
                @__ctrl = ((usercontrols_config_configrowcontrol_ascx)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            }
            // The template runs when the row instantiates Content; until then ListBoxVideoBitrate
            // is not assigned by this code.
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control171));
            @__ctrl.InitializeAsUserControl(this.Page);
            // The title is a fixed literal rather than a resource lookup, so it shows "Bitrate" in
            // every culture.
            @__ctrl.Title = "Bitrate";
            return @__ctrl;
        }
        
        /// <summary>
        /// Codec entry whose Value "WMV" stays the same in every culture while its Text is looked
        /// up from the "Resource" file; reading SelectedValue therefore gives a stable code
        /// independent of the language shown.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control186() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "WMV";
            @__ctrl.Text = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_VIDEO_CODEX_CHOICE_WMV_DESC"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Second codec entry, value "MPEG4", with localized text; a null resource value yields
        /// empty display text through Convert.ToString.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control187() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "MPEG4";
            @__ctrl.Text = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_VIDEO_CODEX_MPEG4_DESC"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Adds the two codec entries, WMV first at index 0 and MPEG4 at index 1; the browser shows
        /// WMV when no item is selected because it is the first option.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control185(System.Web.UI.WebControls.ListItemCollection @__ctrl) {
            System.Web.UI.WebControls.ListItem __ctrl3;
            __ctrl3 = this.__BuildControl__control186();
            @__ctrl.Add(__ctrl3);
            System.Web.UI.WebControls.ListItem __ctrl4;
            __ctrl4 = this.__BuildControl__control187();
            @__ctrl.Add(__ctrl4);
        }
        
        /// <summary>
        /// Creates the codec list box, stores it in ListBoxVideoCodec and fills it with the two
        /// codec entries.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListBox __BuildControlListBoxVideoCodec() {
            System.Web.UI.WebControls.ListBox @__ctrl;
            if ((System.Web.HttpRuntime.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.ListBox)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.ListBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.ListBox();
            }
            this.ListBoxVideoCodec = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "ListBoxVideoCodec";
            // 300 pixels wide to fit the longer localized descriptions used as item text.
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(300D, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.Rows = 1;
            // Single selection: at most one codec value is posted back.
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            this.__BuildControl__control185(@__ctrl.Items);
            return @__ctrl;
        }
        
        /// <summary>
        /// Template body for the codec row: one list box framed by whitespace literals.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control184(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            System.Web.UI.WebControls.ListBox __ctrl2;
            __ctrl2 = this.__BuildControlListBoxVideoCodec();
            __parser.AddParsedSubObject(__ctrl2);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
        }
        
        /// <summary>
        /// Builds the codec row. It has no ID and no page field; its list box is reachable only
        /// through ListBoxVideoCodec.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_config_configrowcontrol_ascx __BuildControl__control183() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            if ((System.Web.HttpRuntime.WebObjectActivator != null)) {
                @__ctrl = ((usercontrols_config_configrowcontrol_ascx)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            }
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control184));
            @__ctrl.InitializeAsUserControl(this.Page);
            // Title comes from the "CONFIG_VIDEO_CODEX" resource key in the current culture.
            @__ctrl.Title = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_VIDEO_CODEX"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the text box for the maximum length value and stores it in
        /// TextBoxVideoMaxLength. Nothing here restricts the text to digits or a range, so any
        /// string can arrive in Text.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.TextBox __BuildControlTextBoxVideoMaxLength() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            if ((System.Web.HttpRuntime.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxVideoMaxLength = @__ctrl;
            @__ctrl.TemplateControl = this;
            // Skin applied before Width and the style attribute are set.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBoxVideoMaxLength";
            // 50 pixels wide, enough for a short number.
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(50D, System.Web.UI.WebControls.UnitType.Pixel);
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "text-align: right");
            // The style attribute is written through IAttributeAccessor, which puts it in the
            // control's Attributes and renders it on the input element, right-aligning the typed
            // value.
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the label that follows the maximum length box. It has no Text here, so its
        /// content must be set through the CONFIG_VIDEO_MINUTES field.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label __BuildControlCONFIG_VIDEO_MINUTES() {
            System.Web.UI.WebControls.Label @__ctrl;
            if ((System.Web.HttpRuntime.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            this.CONFIG_VIDEO_MINUTES = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "CONFIG_VIDEO_MINUTES";
            return @__ctrl;
        }
        
        /// <summary>
        /// Template body for the maximum length row: text box, then label, each separated by
        /// whitespace literals, rendered in that order.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control188(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            System.Web.UI.WebControls.TextBox __ctrl2;
            __ctrl2 = this.__BuildControlTextBoxVideoMaxLength();
            __parser.AddParsedSubObject(__ctrl2);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            System.Web.UI.WebControls.Label __ctrl3;
            __ctrl3 = this.__BuildControlCONFIG_VIDEO_MINUTES();
            __parser.AddParsedSubObject(__ctrl3);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
        }
        
        /// <summary>
        /// Builds the maximum length row and stores it in ConfigRowVideoMaxLength with a matching
        /// ID; the text box and label inside are created only when its Content template is
        /// instantiated.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_config_configrowcontrol_ascx __BuildControlConfigRowVideoMaxLength() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            if ((System.Web.HttpRuntime.WebObjectActivator != null)) {
                @__ctrl = ((usercontrols_config_configrowcontrol_ascx)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowVideoMaxLength = @__ctrl;
            // Content binds __BuildControl__control188 on this page instance, so
            // TextBoxVideoMaxLength and CONFIG_VIDEO_MINUTES are assigned on this page when the
            // row runs the template.
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control188));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowVideoMaxLength";
            // Title and Subtitle are resource lookups keyed exactly as written; the keys must
            // match entries in the "Resource" file for text to appear, and a null result becomes
            // an empty string.
            @__ctrl.Title = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_VIDEO_MAX_LENGHT"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_VIDEO_MAX_LENGHT_DESC"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the log entries list box and stores it in ListBoxLogRecVideo. No items are added
        /// here, so it starts empty; with no items, SelectedIndex is -1 and SelectedValue is an
        /// empty string.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListBox __BuildControlListBoxLogRecVideo() {
            System.Web.UI.WebControls.ListBox @__ctrl;
            if ((System.Web.HttpRuntime.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.ListBox)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.ListBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.ListBox();
            }
            this.ListBoxLogRecVideo = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "ListBoxLogRecVideo";
            // 200 pixels wide, the same width as the log column text box so the two sub rows line
            // up.
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(200D, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            return @__ctrl;
        }
        
        /// <summary>
        /// Template body for the first log sub row: the log entries list box between whitespace
        /// literals with deeper indentation, since it sits inside a sub row.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control191(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            System.Web.UI.WebControls.ListBox __ctrl2;
            __ctrl2 = this.__BuildControlListBoxLogRecVideo();
            __parser.AddParsedSubObject(__ctrl2);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
        }
        
        /// <summary>
        /// Builds the first log sub row using the sub row control type. It has no ID and no page
        /// field, so only its list box is reachable, through ListBoxLogRecVideo.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_config_configsubrowcontrol_ascx __BuildControl__control190() {
            usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            if ((System.Web.HttpRuntime.WebObjectActivator != null)) {
                @__ctrl = ((usercontrols_config_configsubrowcontrol_ascx)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configsubrowcontrol_ascx();
            }
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control191));
            @__ctrl.InitializeAsUserControl(this.Page);
            // Title from the "CONFIG_VIDEO_RECORDING_LOG_ENTRIES" resource key in the current
            // culture.
            @__ctrl.Title = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_VIDEO_RECORDING_LOG_ENTRIES"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the text box for the log column and stores it in TextBoxLogRecVideoColumn;
        /// nothing here limits what text it accepts.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.TextBox __BuildControlTextBoxLogRecVideoColumn() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            if ((System.Web.HttpRuntime.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxLogRecVideoColumn = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBoxLogRecVideoColumn";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(200D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// Template body for the second log sub row: the column text box between whitespace
        /// literals.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control193(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            System.Web.UI.WebControls.TextBox __ctrl2;
            __ctrl2 = this.__BuildControlTextBoxLogRecVideoColumn();
            __parser.AddParsedSubObject(__ctrl2);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
        }
        
        /// <summary>
        /// Builds the second log sub row. It is the only sub row here with IsLastSubRow set, which
        /// marks it as the final one of the pair built by __BuildControl__control189.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_config_configsubrowcontrol_ascx __BuildControl__control192() {
            usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            if ((System.Web.HttpRuntime.WebObjectActivator != null)) {
                @__ctrl = ((usercontrols_config_configsubrowcontrol_ascx)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                @__ctrl = new usercontrols_config_configsubrowcontrol_ascx();
            }
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control193));
            @__ctrl.InitializeAsUserControl(this.Page);
            // IsLastSubRow is set before Title; the first sub row leaves it at its default.
            @__ctrl.IsLastSubRow = true;
            @__ctrl.Title = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_VIDEO_RECORDING_LOG_COLUMN"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Template body that holds the two log sub rows. The entries sub row is added before the
        /// column sub row, and only the second carries IsLastSubRow, so swapping these calls would
        /// leave the last-row flag on the first rendered sub row.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control189(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // Whitespace literals around each sub row keep the markup layout; they do not affect
            // behavior.
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            usercontrols_config_configsubrowcontrol_ascx __ctrl2;
            __ctrl2 = this.__BuildControl__control190();
            __parser.AddParsedSubObject(__ctrl2);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            usercontrols_config_configsubrowcontrol_ascx __ctrl3;
            __ctrl3 = this.__BuildControl__control192();
            __parser.AddParsedSubObject(__ctrl3);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
        }
    }
}
