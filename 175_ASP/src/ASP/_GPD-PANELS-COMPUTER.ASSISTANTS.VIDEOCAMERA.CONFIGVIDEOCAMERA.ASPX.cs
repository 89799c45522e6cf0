#pragma warning disable 1591

namespace ASP {
    
    
    /// <summary>
    /// panels_computer_assistants_videocamera_configvideocamera_aspx class.
    /// </summary>
    /// <remarks>
    /// Auto-generated class.
    /// </remarks>
    public partial class panels_computer_assistants_videocamera_configvideocamera_aspx : global::Panels_Computer_Assistants_VideoCamera_ConfigVideoCamera, System.Web.IHttpHandler {
        
        /// <summary>
        /// Creates one option for the capability list; only Value is set, and a ListItem whose Text
        /// was never assigned displays its Value, so the looked-up string is both the label the
        /// user sees and the value posted back.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private System.Web.UI.WebControls.ListItem CreateCapabilityOption01() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            // The numeric key is the only thing that differs between these factories, so changing
            // it changes what SelectedValue returns for this option on the server.
            @__ctrl.Value = global::Lookups.ResourceLookup.GetString(16436);
            return @__ctrl;
        }
        
        /// <summary>
        /// DebuggerNonUserCode makes the debugger step over these builders, and NoInlining keeps
        /// each one a separate method; every call returns a new ListItem, so no two lists share an
        /// item instance.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private System.Web.UI.WebControls.ListItem CreateCapabilityOption02() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = global::Lookups.ResourceLookup.GetString(16442);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private System.Web.UI.WebControls.ListItem CreateCapabilityOption03() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = global::Lookups.ResourceLookup.GetString(16448);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private System.Web.UI.WebControls.ListItem CreateCapabilityOption04() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = global::Lookups.ResourceLookup.GetString(16454);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private System.Web.UI.WebControls.ListItem CreateCapabilityOption05() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = global::Lookups.ResourceLookup.GetString(16460);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private System.Web.UI.WebControls.ListItem CreateCapabilityOption06() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = global::Lookups.ResourceLookup.GetString(16466);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private System.Web.UI.WebControls.ListItem CreateCapabilityOption07() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = global::Lookups.ResourceLookup.GetString(16472);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private System.Web.UI.WebControls.ListItem CreateCapabilityOption08() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = global::Lookups.ResourceLookup.GetString(16480);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private System.Web.UI.WebControls.ListItem CreateCapabilityOption09() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = global::Lookups.ResourceLookup.GetString(16488);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private System.Web.UI.WebControls.ListItem CreateCapabilityOption10() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = global::Lookups.ResourceLookup.GetString(16496);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private System.Web.UI.WebControls.ListItem CreateCapabilityOption11() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = global::Lookups.ResourceLookup.GetString(16504);
            return @__ctrl;
        }
        
        /// <summary>
        /// Last of the twelve capability options, it becomes the sixteenth and final item of the
        /// capability list, at index 15.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private System.Web.UI.WebControls.ListItem CreateCapabilityOption12() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = global::Lookups.ResourceLookup.GetString(16512);
            return @__ctrl;
        }
        
        /// <summary>
        /// Appends sixteen items in call order, and that order alone fixes their indexes: the four
        /// items from CreateVideoDeviceItem17 through CreateVideoDeviceItem20 take indexes 0 to 3,
        /// then CreateCapabilityOption01 through CreateCapabilityOption12 take 4 to 15. Moving a
        /// call shifts every item after it, e.g. putting CreateCapabilityOption01 first pushes the
        /// four device items to indexes 1 to 4.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void AddCapabilityOptions(System.Web.UI.WebControls.ListItemCollection @__ctrl) {
            // The collection is only appended to, never cleared, so the indexes above hold only
            // when it is empty on entry, as it is for the new list box that
            // CreateVideoCapabilityListBox passes in.
            System.Web.UI.WebControls.ListItem __listItem1 = CreateVideoDeviceItem17();
            @__ctrl.Add(__listItem1);
            System.Web.UI.WebControls.ListItem __listItem2 = CreateVideoDeviceItem18();
            @__ctrl.Add(__listItem2);
            System.Web.UI.WebControls.ListItem __listItem3 = CreateVideoDeviceItem19();
            @__ctrl.Add(__listItem3);
            System.Web.UI.WebControls.ListItem __listItem4 = CreateVideoDeviceItem20();
            @__ctrl.Add(__listItem4);
            // The capability options start here, so CreateCapabilityOption01's item lands at index
            // 4, after the four device items.
            System.Web.UI.WebControls.ListItem __listItem5 = CreateCapabilityOption01();
            @__ctrl.Add(__listItem5);
            System.Web.UI.WebControls.ListItem __listItem6 = CreateCapabilityOption02();
            @__ctrl.Add(__listItem6);
            System.Web.UI.WebControls.ListItem __listItem7 = CreateCapabilityOption03();
            @__ctrl.Add(__listItem7);
            System.Web.UI.WebControls.ListItem __listItem8 = CreateCapabilityOption04();
            @__ctrl.Add(__listItem8);
            System.Web.UI.WebControls.ListItem __listItem9 = CreateCapabilityOption05();
            @__ctrl.Add(__listItem9);
            System.Web.UI.WebControls.ListItem __listItem10 = CreateCapabilityOption06();
            @__ctrl.Add(__listItem10);
            System.Web.UI.WebControls.ListItem __listItem11 = CreateCapabilityOption07();
            @__ctrl.Add(__listItem11);
            System.Web.UI.WebControls.ListItem __listItem12 = CreateCapabilityOption08();
            @__ctrl.Add(__listItem12);
            System.Web.UI.WebControls.ListItem __listItem13 = CreateCapabilityOption09();
            @__ctrl.Add(__listItem13);
            System.Web.UI.WebControls.ListItem __listItem14 = CreateCapabilityOption10();
            @__ctrl.Add(__listItem14);
            System.Web.UI.WebControls.ListItem __listItem15 = CreateCapabilityOption11();
            @__ctrl.Add(__listItem15);
            System.Web.UI.WebControls.ListItem __listItem16 = CreateCapabilityOption12();
            @__ctrl.Add(__listItem16);
        }
        
        /// <summary>
        /// Creates the capability list box and stores it in ListBoxVideoCapability before
        /// configuring it, so the field and the control placed in the tree are the same instance;
        /// since this runs from the template callback, each instantiation of that template creates
        /// a new list box and repoints the field.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private System.Web.UI.WebControls.ListBox CreateVideoCapabilityListBox() {
            System.Web.UI.WebControls.ListBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListBox();
            this.ListBoxVideoCapability = @__ctrl;
            // Makes this page the TemplateControl of a list box that is created inside a template
            // callback rather than parsed straight into the page.
            @__ctrl.TemplateControl = this;
            // The skin is applied before any property is assigned, so the ID, Width, Rows and
            // SelectionMode set below overwrite whatever the skin gave those same properties.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            // The ID is a looked-up string too and must stay unique among the controls of its
            // naming container.
            @__ctrl.ID = global::Lookups.ResourceLookup.GetString(16520);
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(250D, System.Web.UI.WebControls.UnitType.Pixel);
            // Rows = 1 together with Single selection renders a select element one row tall from
            // which exactly one option can be chosen, fixed at 250 pixels wide.
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            // Items are added last, after the skin and the explicit properties, producing the
            // sixteen-entry list laid out in AddCapabilityOptions.
            this.AddCapabilityOptions(@__ctrl.Items);
            return @__ctrl;
        }
        
        /// <summary>
        /// Template callback for the capability sub-row: the CompiledTemplateBuilder set in
        /// CreateConfigSubRowVideoCapability calls it with the container to fill, and it adds a
        /// literal, the list box and a second literal, so the list box renders between the two
        /// looked-up text fragments.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void BuildVideoCapabilityRow(global::System.Web.UI.Control @__ctrl) {
            // Every Control implements IParserAccessor, so this cast succeeds for any container,
            // and AddParsedSubObject adds children by the same path the page parser uses.
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::Lookups.ResourceLookup.GetString(16568)));
            // ListBoxVideoCapability is assigned at this point, only once the sub-row instantiates
            // its Content, not when the sub-row control itself is created.
            System.Web.UI.WebControls.ListBox __control2 = this.CreateVideoCapabilityListBox();
            @__parser.AddParsedSubObject(__control2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::Lookups.ResourceLookup.GetString(16632)));
        }
        
        /// <summary>
        /// Creates the capability sub-row and stores it in ConfigSubRowVideoCapability; its Content
        /// is a template whose body is BuildVideoCapabilityRow, so the list box inside is built
        /// later, when the sub-row instantiates that template.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private usercontrols_config_configsubrowcontrol_ascx CreateConfigSubRowVideoCapability() {
            usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            @__ctrl = new usercontrols_config_configsubrowcontrol_ascx();
            this.ConfigSubRowVideoCapability = @__ctrl;
            // Content is assigned before InitializeAsUserControl, so the template is already in
            // place when the control is initialized against the page.
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.BuildVideoCapabilityRow));
            // A user control created with new, instead of being loaded from its markup, is
            // initialized against this page here before its ID and Title are set.
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = global::Lookups.ResourceLookup.GetString(16688);
            @__ctrl.Title = global::Lookups.ResourceLookup.GetString(16746);
            return @__ctrl;
        }
        
        /// <summary>
        /// Input-list options follow the same pattern as the capability options: a new ListItem
        /// with only Value set from the lookup, which therefore also serves as its display text.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private System.Web.UI.WebControls.ListItem CreateInputOption01() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            // Changing this key changes both the text shown for the first input option and the
            // value posted back when it is selected.
            @__ctrl.Value = global::Lookups.ResourceLookup.GetString(16782);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private System.Web.UI.WebControls.ListItem CreateInputOption02() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = global::Lookups.ResourceLookup.GetString(16788);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private System.Web.UI.WebControls.ListItem CreateInputOption03() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = global::Lookups.ResourceLookup.GetString(16794);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private System.Web.UI.WebControls.ListItem CreateInputOption04() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = global::Lookups.ResourceLookup.GetString(16800);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private System.Web.UI.WebControls.ListItem CreateInputOption05() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = global::Lookups.ResourceLookup.GetString(16806);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private System.Web.UI.WebControls.ListItem CreateInputOption06() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = global::Lookups.ResourceLookup.GetString(16812);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private System.Web.UI.WebControls.ListItem CreateInputOption07() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = global::Lookups.ResourceLookup.GetString(16818);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private System.Web.UI.WebControls.ListItem CreateInputOption08() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = global::Lookups.ResourceLookup.GetString(16824);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private System.Web.UI.WebControls.ListItem CreateInputOption09() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = global::Lookups.ResourceLookup.GetString(16830);
            return @__ctrl;
        }
        
        /// <summary>
        /// Position is set only by the order of calls in AddInputOptions, not by the number in the
        /// method name: this item becomes the tenth, at index 9.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private System.Web.UI.WebControls.ListItem CreateInputOption102() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = global::Lookups.ResourceLookup.GetString(16836);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private System.Web.UI.WebControls.ListItem CreateInputOption112() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = global::Lookups.ResourceLookup.GetString(16842);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private System.Web.UI.WebControls.ListItem CreateInputOption122() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = global::Lookups.ResourceLookup.GetString(16850);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private System.Web.UI.WebControls.ListItem CreateInputOption132() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = global::Lookups.ResourceLookup.GetString(16858);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private System.Web.UI.WebControls.ListItem CreateInputOption142() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = global::Lookups.ResourceLookup.GetString(16866);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private System.Web.UI.WebControls.ListItem CreateInputOption152() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = global::Lookups.ResourceLookup.GetString(16874);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private System.Web.UI.WebControls.ListItem CreateInputOption162() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = global::Lookups.ResourceLookup.GetString(16882);
            return @__ctrl;
        }
        
        /// <summary>
        /// Appends the sixteen input options in call order, so CreateInputOption01 lands at index 0
        /// and CreateInputOption162 at index 15; unlike the capability list, nothing is added ahead
        /// of these options.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void AddInputOptions(System.Web.UI.WebControls.ListItemCollection @__ctrl) {
            System.Web.UI.WebControls.ListItem __listItem17 = CreateInputOption01();
            @__ctrl.Add(__listItem17);
            System.Web.UI.WebControls.ListItem __listItem18 = CreateInputOption02();
            @__ctrl.Add(__listItem18);
            System.Web.UI.WebControls.ListItem __listItem19 = CreateInputOption03();
            @__ctrl.Add(__listItem19);
            System.Web.UI.WebControls.ListItem __listItem20 = CreateInputOption04();
            @__ctrl.Add(__listItem20);
            System.Web.UI.WebControls.ListItem __listItem21 = CreateInputOption05();
            @__ctrl.Add(__listItem21);
            System.Web.UI.WebControls.ListItem __listItem22 = CreateInputOption06();
            @__ctrl.Add(__listItem22);
            System.Web.UI.WebControls.ListItem __listItem23 = CreateInputOption07();
            @__ctrl.Add(__listItem23);
            System.Web.UI.WebControls.ListItem __listItem24 = CreateInputOption08();
            @__ctrl.Add(__listItem24);
            System.Web.UI.WebControls.ListItem __listItem25 = CreateInputOption09();
            @__ctrl.Add(__listItem25);
            // The tenth item, index 9; the six calls after it fill indexes 10 through 15.
            System.Web.UI.WebControls.ListItem __listItem26 = CreateInputOption102();
            @__ctrl.Add(__listItem26);
            System.Web.UI.WebControls.ListItem __listItem27 = CreateInputOption112();
            @__ctrl.Add(__listItem27);
            System.Web.UI.WebControls.ListItem __listItem28 = CreateInputOption122();
            @__ctrl.Add(__listItem28);
            System.Web.UI.WebControls.ListItem __listItem29 = CreateInputOption132();
            @__ctrl.Add(__listItem29);
            System.Web.UI.WebControls.ListItem __listItem30 = CreateInputOption142();
            @__ctrl.Add(__listItem30);
            System.Web.UI.WebControls.ListItem __listItem31 = CreateInputOption152();
            @__ctrl.Add(__listItem31);
            System.Web.UI.WebControls.ListItem __listItem32 = CreateInputOption162();
            @__ctrl.Add(__listItem32);
        }
        
        /// <summary>
        /// Built the same way as the capability list box and stored in ListBoxVideoInput; the two
        /// differ only in the ID key and in their items, both being 250 pixels wide, one row tall
        /// and single-select.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private System.Web.UI.WebControls.ListBox CreateVideoInputListBox() {
            System.Web.UI.WebControls.ListBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListBox();
            // The field is assigned before configuration, so page code that reads
            // ListBoxVideoInput after the input sub-row's template runs gets this exact instance.
            this.ListBoxVideoInput = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = global::Lookups.ResourceLookup.GetString(16890);
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(250D, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            // Items are filled last, after the skin and the explicit properties, from the sixteen
            // options of AddInputOptions.
            this.AddInputOptions(@__ctrl.Items);
            return @__ctrl;
        }
        
        /// <summary>
        /// Template callback for the video-input sub-row; like BuildVideoCapabilityRow it puts the
        /// list box between two looked-up literals, and each call creates a new list box through
        /// CreateVideoInputListBox.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void BuildVideoInputRow(global::System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // The order of these three AddParsedSubObject calls is the render order, so the
            // opening fragment comes before the list box and the closing one after it.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::Lookups.ResourceLookup.GetString(16928)));
            System.Web.UI.WebControls.ListBox __control2 = this.CreateVideoInputListBox();
            @__parser.AddParsedSubObject(__control2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::Lookups.ResourceLookup.GetString(16992)));
        }
        
        /// <summary>
        /// Creates the video-input sub-row and stores it in ConfigSubRowVideoInput; it differs from
        /// the capability sub-row only by setting IsLastSubRow, and it is the third and final
        /// sub-row that BuildConfigRowVideoInputContent adds.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private usercontrols_config_configsubrowcontrol_ascx CreateLastConfigSubRowVideoInput() {
            usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            @__ctrl = new usercontrols_config_configsubrowcontrol_ascx();
            this.ConfigSubRowVideoInput = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.BuildVideoInputRow));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = global::Lookups.ResourceLookup.GetString(17048);
            @__ctrl.Title = global::Lookups.ResourceLookup.GetString(17096);
            // Among the sub-rows built in this class, only this one sets IsLastSubRow, matching
            // its place as the last sub-row added; a sub-row appended after it would leave the
            // flag on a row that is no longer last.
            @__ctrl.IsLastSubRow = true;
            return @__ctrl;
        }
        
        /// <summary>
        /// Template callback for the outer config row: it interleaves four literal fragments with
        /// three sub-row controls, device, capability and input, so the literals frame and separate
        /// the sub-rows in render order. Each sub-row carries its own template in turn, giving two
        /// levels of deferred building: this template creates the sub-rows, and each sub-row's
        /// template creates its list box.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void BuildConfigRowVideoInputContent(global::System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::Lookups.ResourceLookup.GetString(17122)));
            // The device sub-row comes first; the capability and input sub-row fields are assigned
            // only when this template runs, since their factories are called from here.
            usercontrols_config_configsubrowcontrol_ascx __control2 = this.CreateConfigSubRowVideoDevice();
            @__parser.AddParsedSubObject(__control2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::Lookups.ResourceLookup.GetString(17170)));
            usercontrols_config_configsubrowcontrol_ascx __control3 = this.CreateConfigSubRowVideoCapability();
            @__parser.AddParsedSubObject(__control3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::Lookups.ResourceLookup.GetString(17218)));
            // The input sub-row is added last of the three, in line with the IsLastSubRow flag set
            // in its factory.
            usercontrols_config_configsubrowcontrol_ascx __control4 = this.CreateLastConfigSubRowVideoInput();
            @__parser.AddParsedSubObject(__control4);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(global::Lookups.ResourceLookup.GetString(17266)));
        }
        
        /// <summary>
        /// Creates the outer config row, stores it in ConfigRowVideoInput and gives it
        /// BuildConfigRowVideoInputContent as its Content template plus a looked-up ID, Title and
        /// Subtitle; nothing inside it, the three sub-rows included, exists until that template is
        /// instantiated.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private usercontrols_config_configrowcontrol_ascx CreateConfigRowVideoInput() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            this.ConfigRowVideoInput = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.BuildConfigRowVideoInputContent));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = global::Lookups.ResourceLookup.GetString(17306);
            @__ctrl.Title = global::Lookups.ResourceLookup.GetString(17348);
            // Only the outer row sets a Subtitle; the sub-rows built here get just an ID and a
            // Title.
            @__ctrl.Subtitle = global::Lookups.ResourceLookup.GetString(17378);
            return @__ctrl;
        }
        
        /// <summary>
        /// First of the five options for the per-minute list created by CreateStandPicListBox; like
        /// the other options it sets only Value, which doubles as its display text.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private System.Web.UI.WebControls.ListItem CreateStandPicOption01() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = global::Lookups.ResourceLookup.GetString(17682);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private System.Web.UI.WebControls.ListItem CreateStandPicOption02() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = global::Lookups.ResourceLookup.GetString(17690);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private System.Web.UI.WebControls.ListItem CreateStandPicOption03() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = global::Lookups.ResourceLookup.GetString(17698);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private System.Web.UI.WebControls.ListItem CreateStandPicOption04() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = global::Lookups.ResourceLookup.GetString(17706);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private System.Web.UI.WebControls.ListItem CreateStandPicOption05() {
            System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = global::Lookups.ResourceLookup.GetString(17716);
            return @__ctrl;
        }
        
        /// <summary>
        /// Appends the five options in call order, at indexes 0 through 4, making this the shortest
        /// of the three lists built here.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void AddStandPicOptions(System.Web.UI.WebControls.ListItemCollection @__ctrl) {
            System.Web.UI.WebControls.ListItem __listItem33 = CreateStandPicOption01();
            @__ctrl.Add(__listItem33);
            System.Web.UI.WebControls.ListItem __listItem34 = CreateStandPicOption02();
            @__ctrl.Add(__listItem34);
            System.Web.UI.WebControls.ListItem __listItem35 = CreateStandPicOption03();
            @__ctrl.Add(__listItem35);
            System.Web.UI.WebControls.ListItem __listItem36 = CreateStandPicOption04();
            @__ctrl.Add(__listItem36);
            System.Web.UI.WebControls.ListItem __listItem37 = CreateStandPicOption05();
            @__ctrl.Add(__listItem37);
        }
        
        /// <summary>
        /// Creates the per-minute list box and stores it in ListBoxStandPicPerMinute, following the
        /// same order as the other list boxes: field first, then skin, then explicit properties,
        /// then items.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private System.Web.UI.WebControls.ListBox CreateStandPicListBox() {
            System.Web.UI.WebControls.ListBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListBox();
            this.ListBoxStandPicPerMinute = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = global::Lookups.ResourceLookup.GetString(17726);
            // This list box is 70 pixels wide, against 250 pixels for the capability and input
            // lists.
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(70D, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            // The five per-minute options are added last, so the skin cannot replace them and the
            // explicit settings above are already in place when they arrive.
            this.AddStandPicOptions(@__ctrl.Items);
            return @__ctrl;
        }
    }
}

#pragma warning restore 1591
