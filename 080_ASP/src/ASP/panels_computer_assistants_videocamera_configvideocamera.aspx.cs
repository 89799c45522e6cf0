/*
 * Builds the server control tree for a video camera configuration panel. Three configuration rows
 * hold single-choice list boxes for a channel number, still pictures per minute and image quality,
 * and a fourth row wraps an overlay program editor. Each row is a config row user control whose
 * Content is a template delegate. That delegate adds literal whitespace and nested controls
 * through IParserAccessor, so inner sub rows and list boxes are created only when the row
 * instantiates its template. Each builder stores its control in the matching page field, resolves
 * it through HttpRuntime.WebObjectActivator when one is registered, and reads titles from the
 * global resource class Resource.
 */
namespace ASP
{
    public partial class panels_computer_assistants_videocamera_configvideocamera_aspx : global::Panels_Computer_Assistants_VideoCamera_ConfigVideoCamera, System.Web.IHttpHandler
    {
        /// <summary>
        /// Creates the first channel number option with Value "0". Text is never set, so ListItem
        /// falls back to its Value and the option displays as 0. Every call returns a fresh
        /// instance, so each list box built owns its own items and changing one never touches
        /// another.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem @__BuildControl__control70() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "0";
            return @__ctrl;
        }
        
        /// <summary>
        /// Second channel option, Value "1". Like every item of this list, it relies on the
        /// Value-as-Text fallback, so the displayed label and the posted value stay identical.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem @__BuildControl__control71() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "1";
            return @__ctrl;
        }
        
        /// <summary>
        /// Channel option with Value "2". The items of this list are plain strings, so any code
        /// reading the selection must parse SelectedValue before treating it as a number.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem @__BuildControl__control72() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "2";
            return @__ctrl;
        }
        
        /// <summary>
        /// Channel option with Value "3"; its position in the collection built by
        /// __BuildControl__control69 is index 3, matching its value.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem @__BuildControl__control73() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "3";
            return @__ctrl;
        }
        
        /// <summary>
        /// Channel option with Value "4". The numeric order of these builders is the display order
        /// only because __BuildControl__control69 calls them in that sequence.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem @__BuildControl__control74() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "4";
            return @__ctrl;
        }
        
        /// <summary>
        /// Channel option with Value "5".
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem @__BuildControl__control75() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "5";
            return @__ctrl;
        }
        
        /// <summary>
        /// Channel option with Value "6".
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem @__BuildControl__control76() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "6";
            return @__ctrl;
        }
        
        /// <summary>
        /// Channel option with Value "7". Selecting by index and selecting by value give the same
        /// item here, e.g. SelectedIndex 7 and FindByValue("7") both land on this entry.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem @__BuildControl__control77() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "7";
            return @__ctrl;
        }
        
        /// <summary>
        /// Channel option with Value "8".
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem @__BuildControl__control78() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "8";
            return @__ctrl;
        }
        
        /// <summary>
        /// Channel option with Value "9".
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem @__BuildControl__control79() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "9";
            return @__ctrl;
        }
        
        /// <summary>
        /// Channel option with Value "10". FindByValue compares whole strings, so a lookup for "10"
        /// matches only this item and never "1", even though "1" is a prefix of it.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem @__BuildControl__control80() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "10";
            return @__ctrl;
        }
        
        /// <summary>
        /// Channel option with Value "11".
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem @__BuildControl__control81() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "11";
            return @__ctrl;
        }
        
        /// <summary>
        /// Channel option with Value "12".
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem @__BuildControl__control82() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "12";
            return @__ctrl;
        }
        
        /// <summary>
        /// Channel option with Value "13".
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem @__BuildControl__control83() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "13";
            return @__ctrl;
        }
        
        /// <summary>
        /// Channel option with Value "14".
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem @__BuildControl__control84() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "14";
            return @__ctrl;
        }
        
        /// <summary>
        /// Last channel option, Value "15", giving sixteen options in all. The per-minute list also
        /// has an item valued "15", but it lives in a separate collection, so the two never
        /// collide.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem @__BuildControl__control85() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "15";
            return @__ctrl;
        }
        
        /// <summary>
        /// Fills the channel list box's item collection with sixteen options in ascending order,
        /// "0" through "15", by calling one item builder per entry. ListItemCollection.Add does not
        /// reject duplicates, so calling this twice on the same collection would show every channel
        /// twice. Index and value coincide, so index 12 holds Value "12".
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control69(global::System.Web.UI.WebControls.ListItemCollection @__ctrl) {
            global::System.Web.UI.WebControls.ListItem __ctrl1;
            // Each item is appended right after it is built, so the collection order follows the
            // call order exactly; reordering these pairs reorders the dropdown.
            __ctrl1 = this.@__BuildControl__control70();
            @__ctrl.Add(__ctrl1);
            global::System.Web.UI.WebControls.ListItem __ctrl2;
            __ctrl2 = this.@__BuildControl__control71();
            @__ctrl.Add(__ctrl2);
            global::System.Web.UI.WebControls.ListItem __ctrl3;
            __ctrl3 = this.@__BuildControl__control72();
            @__ctrl.Add(__ctrl3);
            global::System.Web.UI.WebControls.ListItem __ctrl4;
            __ctrl4 = this.@__BuildControl__control73();
            @__ctrl.Add(__ctrl4);
            global::System.Web.UI.WebControls.ListItem __ctrl5;
            __ctrl5 = this.@__BuildControl__control74();
            @__ctrl.Add(__ctrl5);
            global::System.Web.UI.WebControls.ListItem __ctrl6;
            __ctrl6 = this.@__BuildControl__control75();
            @__ctrl.Add(__ctrl6);
            global::System.Web.UI.WebControls.ListItem __ctrl7;
            __ctrl7 = this.@__BuildControl__control76();
            @__ctrl.Add(__ctrl7);
            global::System.Web.UI.WebControls.ListItem __ctrl8;
            __ctrl8 = this.@__BuildControl__control77();
            @__ctrl.Add(__ctrl8);
            global::System.Web.UI.WebControls.ListItem __ctrl9;
            __ctrl9 = this.@__BuildControl__control78();
            @__ctrl.Add(__ctrl9);
            global::System.Web.UI.WebControls.ListItem __ctrl10;
            __ctrl10 = this.@__BuildControl__control79();
            @__ctrl.Add(__ctrl10);
            global::System.Web.UI.WebControls.ListItem __ctrl11;
            __ctrl11 = this.@__BuildControl__control80();
            @__ctrl.Add(__ctrl11);
            global::System.Web.UI.WebControls.ListItem __ctrl12;
            __ctrl12 = this.@__BuildControl__control81();
            @__ctrl.Add(__ctrl12);
            global::System.Web.UI.WebControls.ListItem __ctrl13;
            __ctrl13 = this.@__BuildControl__control82();
            @__ctrl.Add(__ctrl13);
            global::System.Web.UI.WebControls.ListItem __ctrl14;
            __ctrl14 = this.@__BuildControl__control83();
            @__ctrl.Add(__ctrl14);
            global::System.Web.UI.WebControls.ListItem __ctrl15;
            __ctrl15 = this.@__BuildControl__control84();
            @__ctrl.Add(__ctrl15);
            global::System.Web.UI.WebControls.ListItem __ctrl16;
            __ctrl16 = this.@__BuildControl__control85();
            @__ctrl.Add(__ctrl16);
        }
        
        /// <summary>
        /// Creates the channel number list box, publishes it through the ListBoxVideoInput field
        /// and fills it with the sixteen channel options. Because only the template delegate
        /// __BuildControl__control68 calls this, the field stays unassigned until the channel sub
        /// row instantiates its Content.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListBox @__BuildControlListBoxVideoInput() {
            global::System.Web.UI.WebControls.ListBox @__ctrl;
            // When a WebObjectActivator is registered the list box comes from it, which lets a
            // dependency injection container supply the instance; otherwise a plain ListBox is
            // constructed. The activator's result is used without a null check, so it must return
            // an instance for the property assignments below to succeed.
            if ((global::System.Web.HttpRuntime.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.ListBox)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.ListBox))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            }
            // The field is assigned before any configuration, so the page field and the control
            // placed in the tree are the same object and later page code sees every setting made
            // below.
            this.ListBoxVideoInput = @__ctrl;
            // Ties the control to this page as its template control, which relative paths and
            // resource lookups made by the control resolve against.
            @__ctrl.TemplateControl = this;
            // Applies the stylesheet theme skin first, so the explicit Width, Rows and
            // SelectionMode set afterwards win over any values the skin supplies; moving this call
            // later would let the skin override them.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "ListBoxVideoInput";
            // A fixed 250 pixel width; the two other list boxes on this page use 70 pixels.
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(250D, System.Web.UI.WebControls.UnitType.Pixel);
            // One visible row combined with single selection makes the list box render as a
            // one-line selector rather than a scrolling list.
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            // Items are added last, after the control is fully configured; the builder fills the
            // collection in place through the Items reference rather than returning a new one.
            this.@__BuildControl__control69(@__ctrl.Items);
            return @__ctrl;
        }
        
        /// <summary>
        /// Template body for the channel sub row: places the channel list box between two
        /// whitespace literals inside whatever container the sub row passes in. The container must
        /// implement IParserAccessor, since the cast on the next line is unchecked.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control68(global::System.Web.UI.Control @__ctrl) {
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            // Whitespace literals keep the markup's line breaks and indentation in the rendered
            // HTML; they are added as children in order, so they bracket the list box exactly as
            // written.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            global::System.Web.UI.WebControls.ListBox @__ctrl1;
            @__ctrl1 = this.@__BuildControlListBoxVideoInput();
            // Adding the list box through AddParsedSubObject makes it a child of the container, so
            // it joins the container's naming and lifecycle.
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
        }
        
        /// <summary>
        /// Creates the sub row that labels and hosts the channel number list box, stores it in
        /// ConfigSubRowVideoInput and gives it the channel template.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::usercontrols_config_configsubrowcontrol_ascx @__BuildControlConfigSubRowVideoInput() {
            global::usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            if ((global::System.Web.HttpRuntime.WebObjectActivator != null)) {
                @__ctrl = ((global::usercontrols_config_configsubrowcontrol_ascx)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::usercontrols_config_configsubrowcontrol_ascx();
            }
            this.ConfigSubRowVideoInput = @__ctrl;
            // The Content template wraps __BuildControl__control68 without running it; the list
            // box inside is built only when the sub row instantiates this template, possibly more
            // than once if it does so repeatedly.
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control68));
            // Initializes the user control against this page before its ID and properties are set,
            // so it is ready to accept them.
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigSubRowVideoInput";
            // Marked as the last sub row; __BuildControl__control31 adds it third, after the
            // device and capability sub rows.
            @__ctrl.IsLastSubRow = true;
            // The title is looked up in the global resource class Resource under the current
            // culture. If the key is missing the lookup yields null, and Convert.ToString turns
            // null into an empty string, so the title is blank rather than failing.
            @__ctrl.Title = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_VIDEO_CHANNEL_NUMBER"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Template body for the video input row: adds three sub rows in fixed order, device, then
        /// capability, then channel number, each separated by whitespace literals. Only the third
        /// carries IsLastSubRow, so keeping this order keeps the last-row marking on the final
        /// entry.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control31(global::System.Web.UI.Control @__ctrl) {
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            global::usercontrols_config_configsubrowcontrol_ascx @__ctrl1;
            // The device sub row comes first; its builder is called here and its result is added
            // straight away, so creation order equals render order.
            @__ctrl1 = this.@__BuildControlConfigSubRowVideoDevice();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            global::usercontrols_config_configsubrowcontrol_ascx @__ctrl2;
            // The capability sub row sits between device and channel.
            @__ctrl2 = this.@__BuildControlConfigSubRowVideoCapability();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            global::usercontrols_config_configsubrowcontrol_ascx @__ctrl3;
            // The channel number sub row goes last, matching its IsLastSubRow flag.
            @__ctrl3 = this.@__BuildControlConfigSubRowVideoInput();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
        }
        
        /// <summary>
        /// Creates the video input row, stores it in ConfigRowVideoInput and hands it the
        /// three-sub-row template. The sub rows and their list box exist only once this row
        /// instantiates its Content.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::usercontrols_config_configrowcontrol_ascx @__BuildControlConfigRowVideoInput() {
            global::usercontrols_config_configrowcontrol_ascx @__ctrl;
            if ((global::System.Web.HttpRuntime.WebObjectActivator != null)) {
                @__ctrl = ((global::usercontrols_config_configrowcontrol_ascx)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowVideoInput = @__ctrl;
            // The delegate points at __BuildControl__control31, which is what links this row to
            // its sub rows.
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control31));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowVideoInput";
            // Title and subtitle come from paired resource keys, one plain and one with a _DESC
            // suffix; each missing key yields an empty string.
            @__ctrl.Title = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_VIDEO_INPUT"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_VIDEO_INPUT_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// First pictures-per-minute option, Value "15". No Text is set, so the option shows 15.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem @__BuildControl__control88() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "15";
            return @__ctrl;
        }
        
        /// <summary>
        /// Per-minute option with Value "30", twice the previous one.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem @__BuildControl__control89() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "30";
            return @__ctrl;
        }
        
        /// <summary>
        /// Per-minute option with Value "60".
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem @__BuildControl__control90() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "60";
            return @__ctrl;
        }
        
        /// <summary>
        /// Per-minute option with Value "120".
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem @__BuildControl__control91() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "120";
            return @__ctrl;
        }
        
        /// <summary>
        /// Last per-minute option, Value "240".
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem @__BuildControl__control92() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "240";
            return @__ctrl;
        }
        
        /// <summary>
        /// Fills the pictures-per-minute list with five options, each double the one before: 15,
        /// 30, 60, 120, 240. The first added item becomes the default selection of a
        /// single-selection list box when nothing else is chosen, so 15 is shown initially unless
        /// page code selects another value.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control87(global::System.Web.UI.WebControls.ListItemCollection @__ctrl) {
            global::System.Web.UI.WebControls.ListItem __ctrl1;
            __ctrl1 = this.@__BuildControl__control88();
            @__ctrl.Add(__ctrl1);
            global::System.Web.UI.WebControls.ListItem __ctrl2;
            __ctrl2 = this.@__BuildControl__control89();
            @__ctrl.Add(__ctrl2);
            global::System.Web.UI.WebControls.ListItem __ctrl3;
            __ctrl3 = this.@__BuildControl__control90();
            @__ctrl.Add(__ctrl3);
            global::System.Web.UI.WebControls.ListItem __ctrl4;
            __ctrl4 = this.@__BuildControl__control91();
            @__ctrl.Add(__ctrl4);
            global::System.Web.UI.WebControls.ListItem __ctrl5;
            __ctrl5 = this.@__BuildControl__control92();
            @__ctrl.Add(__ctrl5);
        }
        
        /// <summary>
        /// Creates the pictures-per-minute list box, stores it in ListBoxStandPicPerMinute, applies
        /// the skin before the explicit 70 pixel width, one row and single selection, and then
        /// fills it with the five per-minute values.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListBox @__BuildControlListBoxStandPicPerMinute() {
            global::System.Web.UI.WebControls.ListBox @__ctrl;
            // Same activator rule as the other builders: an instance from the registered activator
            // if there is one, otherwise a new ListBox.
            if ((global::System.Web.HttpRuntime.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.ListBox)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.ListBox))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            }
            this.ListBoxStandPicPerMinute = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "ListBoxStandPicPerMinute";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(70D, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            // Item filling happens after configuration, as with the other list boxes.
            this.@__BuildControl__control87(@__ctrl.Items);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the label that follows the per-minute list box and stores it in
        /// CONFIG_VIDEOUNITS_PER_MINUTE. No Text is assigned here, so it renders empty unless page
        /// code or a skin supplies text.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControlCONFIG_VIDEOUNITS_PER_MINUTE() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            if ((global::System.Web.HttpRuntime.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            // The field is set before the skin and ID, so page code writing the label's text
            // reaches this exact instance.
            this.CONFIG_VIDEOUNITS_PER_MINUTE = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "CONFIG_VIDEOUNITS_PER_MINUTE";
            return @__ctrl;
        }
        
        /// <summary>
        /// Template body for the pictures-per-minute row: places the list box and then the units
        /// label side by side, with whitespace literals between them so they render in that order.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control86(global::System.Web.UI.Control @__ctrl) {
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            global::System.Web.UI.WebControls.ListBox @__ctrl1;
            @__ctrl1 = this.@__BuildControlListBoxStandPicPerMinute();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            global::System.Web.UI.WebControls.Label @__ctrl2;
            // The label is built and added after the list box, so it renders to the right of the
            // selector in source order.
            @__ctrl2 = this.@__BuildControlCONFIG_VIDEOUNITS_PER_MINUTE();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
        }
        
        /// <summary>
        /// Creates the pictures-per-minute row, stores it in ConfigRowStandPicPerMinute and
        /// attaches the template holding the list box and units label.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::usercontrols_config_configrowcontrol_ascx @__BuildControlConfigRowStandPicPerMinute() {
            global::usercontrols_config_configrowcontrol_ascx @__ctrl;
            if ((global::System.Web.HttpRuntime.WebObjectActivator != null)) {
                @__ctrl = ((global::usercontrols_config_configrowcontrol_ascx)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowStandPicPerMinute = @__ctrl;
            // The template delegate defers creating ListBoxStandPicPerMinute and the label until
            // the row instantiates its Content.
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control86));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowStandPicPerMinute";
            // Title and subtitle resource keys; a missing key gives an empty string rather than an
            // exception.
            @__ctrl.Title = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_VIDEO_PICS_PER_MINUTE"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_VIDEO_PICS_PER_MINUTE_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// First image quality option: Value "10" with explicit Text "10%". Unlike the channel and
        /// per-minute items, quality items set both, so the percent sign shows to the user while
        /// only the bare number is posted back.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem @__BuildControl__control95() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "10";
            @__ctrl.Text = "10%";
            return @__ctrl;
        }
        
        /// <summary>
        /// Quality option 20, shown as 20%.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem @__BuildControl__control96() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "20";
            @__ctrl.Text = "20%";
            return @__ctrl;
        }
        
        /// <summary>
        /// Quality option 30, shown as 30%.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem @__BuildControl__control97() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "30";
            @__ctrl.Text = "30%";
            return @__ctrl;
        }
        
        /// <summary>
        /// Quality option 40, shown as 40%.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem @__BuildControl__control98() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "40";
            @__ctrl.Text = "40%";
            return @__ctrl;
        }
        
        /// <summary>
        /// Quality option 50, shown as 50%.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem @__BuildControl__control99() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "50";
            @__ctrl.Text = "50%";
            return @__ctrl;
        }
        
        /// <summary>
        /// Quality option 60, shown as 60%.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem @__BuildControl__control100() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "60";
            @__ctrl.Text = "60%";
            return @__ctrl;
        }
        
        /// <summary>
        /// Quality option 70, shown as 70%; the last step of ten.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem @__BuildControl__control101() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "70";
            @__ctrl.Text = "70%";
            return @__ctrl;
        }
        
        /// <summary>
        /// Quality option 75, shown as 75%; from here the steps narrow from ten to five.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem @__BuildControl__control102() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "75";
            @__ctrl.Text = "75%";
            return @__ctrl;
        }
        
        /// <summary>
        /// Quality option 80, shown as 80%.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem @__BuildControl__control103() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "80";
            @__ctrl.Text = "80%";
            return @__ctrl;
        }
        
        /// <summary>
        /// Quality option 85, shown as 85%.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem @__BuildControl__control104() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "85";
            @__ctrl.Text = "85%";
            return @__ctrl;
        }
        
        /// <summary>
        /// Quality option 90, shown as 90%.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem @__BuildControl__control105() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "90";
            @__ctrl.Text = "90%";
            return @__ctrl;
        }
        
        /// <summary>
        /// Quality option 95, shown as 95%.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem @__BuildControl__control106() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "95";
            @__ctrl.Text = "95%";
            return @__ctrl;
        }
        
        /// <summary>
        /// Top quality option, Value "100" shown as 100%.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem @__BuildControl__control107() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "100";
            @__ctrl.Text = "100%";
            return @__ctrl;
        }
        
        /// <summary>
        /// Fills the image quality list with thirteen options: steps of ten from 10 to 70, then
        /// steps of five from 75 to 100. Index and value no longer match, so code must select by
        /// value; for example index 7 holds "75" and index 12 holds "100".
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control94(global::System.Web.UI.WebControls.ListItemCollection @__ctrl) {
            global::System.Web.UI.WebControls.ListItem __ctrl1;
            __ctrl1 = this.@__BuildControl__control95();
            @__ctrl.Add(__ctrl1);
            global::System.Web.UI.WebControls.ListItem __ctrl2;
            __ctrl2 = this.@__BuildControl__control96();
            @__ctrl.Add(__ctrl2);
            global::System.Web.UI.WebControls.ListItem __ctrl3;
            __ctrl3 = this.@__BuildControl__control97();
            @__ctrl.Add(__ctrl3);
            global::System.Web.UI.WebControls.ListItem __ctrl4;
            __ctrl4 = this.@__BuildControl__control98();
            @__ctrl.Add(__ctrl4);
            global::System.Web.UI.WebControls.ListItem __ctrl5;
            __ctrl5 = this.@__BuildControl__control99();
            @__ctrl.Add(__ctrl5);
            global::System.Web.UI.WebControls.ListItem __ctrl6;
            __ctrl6 = this.@__BuildControl__control100();
            @__ctrl.Add(__ctrl6);
            global::System.Web.UI.WebControls.ListItem __ctrl7;
            __ctrl7 = this.@__BuildControl__control101();
            @__ctrl.Add(__ctrl7);
            global::System.Web.UI.WebControls.ListItem __ctrl8;
            __ctrl8 = this.@__BuildControl__control102();
            @__ctrl.Add(__ctrl8);
            global::System.Web.UI.WebControls.ListItem __ctrl9;
            __ctrl9 = this.@__BuildControl__control103();
            @__ctrl.Add(__ctrl9);
            global::System.Web.UI.WebControls.ListItem __ctrl10;
            __ctrl10 = this.@__BuildControl__control104();
            @__ctrl.Add(__ctrl10);
            global::System.Web.UI.WebControls.ListItem __ctrl11;
            __ctrl11 = this.@__BuildControl__control105();
            @__ctrl.Add(__ctrl11);
            global::System.Web.UI.WebControls.ListItem __ctrl12;
            __ctrl12 = this.@__BuildControl__control106();
            @__ctrl.Add(__ctrl12);
            global::System.Web.UI.WebControls.ListItem __ctrl13;
            // The 100 entry is added last, so the list stays in ascending order.
            __ctrl13 = this.@__BuildControl__control107();
            @__ctrl.Add(__ctrl13);
        }
        
        /// <summary>
        /// Creates the image quality list box, stores it in ListBoxStandPicQuality, applies the
        /// skin before the explicit 70 pixel width, one row and single selection, and then fills it
        /// with the thirteen percentage options.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListBox @__BuildControlListBoxStandPicQuality() {
            global::System.Web.UI.WebControls.ListBox @__ctrl;
            if ((global::System.Web.HttpRuntime.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.ListBox)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.ListBox))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            }
            // Assigned before configuration so page code reading the selection works with this
            // instance.
            this.ListBoxStandPicQuality = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "ListBoxStandPicQuality";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(70D, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            // Items added after the properties, as with the other list boxes.
            this.@__BuildControl__control94(@__ctrl.Items);
            return @__ctrl;
        }
        
        /// <summary>
        /// Template body for the image quality row: a single list box wrapped in whitespace
        /// literals.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control93(global::System.Web.UI.Control @__ctrl) {
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            global::System.Web.UI.WebControls.ListBox @__ctrl1;
            @__ctrl1 = this.@__BuildControlListBoxStandPicQuality();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
        }
        
        /// <summary>
        /// Creates the image quality row, stores it in ConfigRowStandPicQuality and attaches the
        /// template that builds the quality list box on instantiation.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::usercontrols_config_configrowcontrol_ascx @__BuildControlConfigRowStandPicQuality() {
            global::usercontrols_config_configrowcontrol_ascx @__ctrl;
            if ((global::System.Web.HttpRuntime.WebObjectActivator != null)) {
                @__ctrl = ((global::usercontrols_config_configrowcontrol_ascx)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowStandPicQuality = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control93));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowStandPicQuality";
            // Title and subtitle from the resource class, each missing key yielding an empty
            // string.
            @__ctrl.Title = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_VIDEO_IMAGE_QUALITY"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_VIDEO_IMAGE_QUALITY_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the overlay program editor control and stores it in PrgStandPicOverlay. Unlike
        /// the rows, it gets no Content template; it is initialized against the page first and then
        /// receives its ID, a fixed Desc string and the flag hiding its test button.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::usercontrols_config_prgeditcontrol_ascx @__BuildControlPrgStandPicOverlay() {
            global::usercontrols_config_prgeditcontrol_ascx @__ctrl;
            if ((global::System.Web.HttpRuntime.WebObjectActivator != null)) {
                @__ctrl = ((global::usercontrols_config_prgeditcontrol_ascx)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::usercontrols_config_prgeditcontrol_ascx))));
            }
            else {
                @__ctrl = new global::usercontrols_config_prgeditcontrol_ascx();
            }
            this.PrgStandPicOverlay = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "PrgStandPicOverlay";
            // Desc is handed to the editor as a literal string; what the editor does with it is up
            // to that control.
            @__ctrl.Desc = "Prg_Overlay_StandPic";
            // Suppresses the editor's test button for this usage.
            @__ctrl.HideTestButton = true;
            return @__ctrl;
        }
        
        /// <summary>
        /// Template body for the overlay row: holds only the program editor, between whitespace
        /// literals.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control109(global::System.Web.UI.Control @__ctrl) {
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            global::usercontrols_config_prgeditcontrol_ascx @__ctrl1;
            @__ctrl1 = this.@__BuildControlPrgStandPicOverlay();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
        }
        
        /// <summary>
        /// Creates the stand picture overlay row around the program editor template. No field
        /// refers to it and no ID is set, so ASP.NET assigns an automatic ID and page code can
        /// reach the row only through the control tree; the editor inside stays reachable through
        /// PrgStandPicOverlay once the template is instantiated.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::usercontrols_config_configrowcontrol_ascx @__BuildControl__control108() {
            global::usercontrols_config_configrowcontrol_ascx @__ctrl;
            if ((global::System.Web.HttpRuntime.WebObjectActivator != null)) {
                @__ctrl = ((global::usercontrols_config_configrowcontrol_ascx)(global::System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(global::usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::usercontrols_config_configrowcontrol_ascx();
            }
            // The template delegate defers building PrgStandPicOverlay until this row instantiates
            // its Content.
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control109));
            @__ctrl.InitializeAsUserControl(this.Page);
            // Title and subtitle come from the overlay resource keys, and a missing key leaves the
            // text empty.
            @__ctrl.Title = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_VIDEO_STAND_PICTURE_OVERLAY"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_VIDEO_STAND_PICTURE_OVERLAY_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
    }
}
