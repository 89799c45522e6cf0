/*
 * Builds this control's child tree when the framework initializes it. FrameworkInitialize calls
 * __BuildControlTree, which creates one tab control and adds it as this control's only child. The
 * tab's content template lays out, in order, nine titled row controls and an icon popup. Each
 * row's own template holds sub rows or an editor, and the sub rows hold the inputs. Each method
 * that creates a control stores it in the matching inherited member before configuring it, so the
 * base class reaches the inputs through those members. Controls inside a template exist only after
 * the owning control instantiates that template.
 */
namespace ASP {
    using System;
    
    
    /// <summary>
    /// Supplies the layout for UserControls_Config_ConfigTabVisualisation, which it derives from.
    /// That base must declare every member assigned here, such as ListBoxSmartIcon and
    /// ConfigRowPosition, and the ListBoxSmartIcon_OnSelectedIndexChanged handler wired up below.
    /// Every builder is private, so the tree can only be built through FrameworkInitialize.
    /// </summary>
    public class usercontrols_config_configtabvisualisationcontrol_ascx : global::UserControls_Config_ConfigTabVisualisation {
        
        private static bool @__initialized;
        
        /// <summary>
        /// Like every member here, this is marked DebuggerNonUserCode, so a debugger with Just My
        /// Code enabled steps over it. It runs for each instance, whether the activator supplied it
        /// or it was created with new.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public usercontrols_config_configtabvisualisationcontrol_ascx() {
            // TemplateControl uses this path to locate the control, so relative URLs resolved by
            // this control and its children are taken against the UserControls/Config folder. The
            // static __initialized flag below goes true on the first construction and stays true
            // for later instances.
            this.AppRelativeVirtualPath = "~/UserControls/Config/ConfigTabVisualisationControl.ascx";
            if ((global::ASP.usercontrols_config_configtabvisualisationcontrol_ascx.@__initialized == false)) {
                global::ASP.usercontrols_config_configtabvisualisationcontrol_ascx.@__initialized = true;
            }
        }
        
        /// <summary>
        /// Creates the one-line list that picks the smart icon. It sits inside the update panel's
        /// template, so it exists only after that panel instantiates its content. Its 250 pixel
        /// width matches the 250px divkey wrapper written around it in __BuildControl__control4.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListBox @__BuildControlListBoxSmartIcon() {
            global::System.Web.UI.WebControls.ListBox @__ctrl;
            // Most methods here create their control the same way. When
            // WebObjectActivatorStandIn.WebObjectActivator returns a provider,
            // GetService(typeof(T)) supplies the control and it is cast to T; otherwise a plain
            // new T() is used. The provider must return a compatible instance. A null result
            // leaves __ctrl null, so the next member access throws NullReferenceException. An
            // unrelated type makes the cast throw InvalidCastException.
            System.IServiceProvider ___svp = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((___svp != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.ListBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.ListBox))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            }
            // The inherited member is assigned before any property is set, so the base class and
            // the event handler work with the same instance that ends up in the tree.
            this.ListBoxSmartIcon = @__ctrl;
            // Setting TemplateControl ties path and resource resolution for the list to this user
            // control rather than to the page.
            @__ctrl.TemplateControl = this;
            // The page's style sheet theme skin is applied first, and ID, Width, Rows and the rest
            // are set after it. So these explicit values take precedence over anything the skin
            // sets for the same properties.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "ListBoxSmartIcon";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(250D, System.Web.UI.WebControls.UnitType.Pixel);
            // With Rows at 1 and single selection, the list renders as a one-line select box, and
            // at most one entry can be chosen at a time.
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            // AutoPostBack makes a selection change submit the form at once. The list sits inside
            // UpdatePanelSmartIcon, and under the panel's default settings that postback counts as
            // a trigger for it. So only the panel is refreshed when partial rendering is in use.
            @__ctrl.AutoPostBack = true;
            // The inherited handler is attached to each new list. A list control raises
            // SelectedIndexChanged on a postback only when the posted selection differs from the
            // one kept in view state.
            @__ctrl.SelectedIndexChanged += new System.EventHandler(this.ListBoxSmartIcon_OnSelectedIndexChanged);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the map user control shown inside DivSmartIcon. User controls here get neither
        /// TemplateControl nor a skin; instead InitializeAsUserControl hands them the page.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_map_mapcontrol_ascx @__BuildControlMapControl() {
            global::ASP.usercontrols_map_mapcontrol_ascx @__ctrl;
            System.IServiceProvider ___svp = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((___svp != null)) {
                @__ctrl = ((global::ASP.usercontrols_map_mapcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_map_mapcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_map_mapcontrol_ascx();
            }
            this.MapControl = @__ctrl;
            // InitializeAsUserControl connects the child to this.Page and lets it build its own
            // control tree. It runs before ID is set, so the child's subtree already exists by the
            // time the child is named and returned.
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "MapControl";
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds a server-side div that wraps the map control between two whitespace literals. It
        /// is the first element inside the divvalue block of __BuildControl__control4.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlDivSmartIcon() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            // HTML elements are constructed directly with their tag name and skip the activator
            // check, so the provider never supplies this div. The tag passed in is the element
            // name written when it renders.
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.DivSmartIcon = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "DivSmartIcon";
            // Children are added through IParserAccessor in document order, and that order is also
            // the render order: leading whitespace, the map control, trailing whitespace.
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            "));
            global::ASP.usercontrols_map_mapcontrol_ascx @__ctrl1;
            // The map control is built, and MapControl assigned, while this div is being built. So
            // both members are set in the same pass.
            @__ctrl1 = this.__BuildControlMapControl();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the icon selector user control placed in divNewIconSelecter, after the map
        /// inside the same divvalue block.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_iconselecter_ascx @__BuildControlNewIconChooserTmi() {
            global::ASP.usercontrols_iconselecter_ascx @__ctrl;
            System.IServiceProvider ___svp = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((___svp != null)) {
                @__ctrl = ((global::ASP.usercontrols_iconselecter_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_iconselecter_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_iconselecter_ascx();
            }
            this.NewIconChooserTmi = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "NewIconChooserTmi";
            // Both flags are set only after InitializeAsUserControl and ID, in the same order used
            // for every user control here: page first, then ID, then properties.
            @__ctrl.UseExternalPopUp = true;
            @__ctrl.AlternateDisplay = true;
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the div that holds the icon selector. It is laid out like DivSmartIcon:
        /// whitespace, one child user control, whitespace.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControldivNewIconSelecter() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.divNewIconSelecter = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "divNewIconSelecter";
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                              "));
            global::ASP.usercontrols_iconselecter_ascx @__ctrl1;
            @__ctrl1 = this.__BuildControlNewIconChooserTmi();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds a div placed after the divvalue block has closed, so it renders below the key and
        /// value columns.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlDivSmartIconInfo() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.DivSmartIconInfo = @__ctrl;
            @__ctrl.TemplateControl = this;
            // The inline style that follows is written through IAttributeAccessor and renders as
            // given. clear:both places the div below floated siblings, with a 5px margin and
            // extra-small text.
            @__ctrl.ID = "DivSmartIconInfo";
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "clear:both;margin:5px;font-size:x-small");
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            // Its only child is a whitespace literal; nothing else is placed in it here.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates a placeholder that comes last in the update panel's content. A placeholder
        /// renders no markup of its own, only the children added to it, and none are added here.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.PlaceHolder @__BuildControlPlaceHolderIconChooser() {
            global::System.Web.UI.WebControls.PlaceHolder @__ctrl;
            System.IServiceProvider ___svp = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((___svp != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.PlaceHolder)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.PlaceHolder))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.PlaceHolder();
            }
            this.PlaceHolderIconChooser = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "PlaceHolderIconChooser";
            return @__ctrl;
        }
        
        /// <summary>
        /// Fills the update panel's content container with the smart icon layout. First comes a
        /// 250px key column holding the list, then a value column holding the map div and the icon
        /// selector div, then the info div and the placeholder. The container arrives as __ctrl,
        /// and each piece is added in render order, so reordering these calls reorders the page.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control4(global::System.Web.UI.Control @__ctrl) {
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            // Literal markup carries plain HTML that needs no server access, here the opening of
            // the key column. Its 250px width matches the list's own width.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    <div class=\"divkey\" style=\"width:250px\">\r\n                        "));
            global::System.Web.UI.WebControls.ListBox @__ctrl1;
            @__ctrl1 = this.@__BuildControlListBoxSmartIcon();
            @__parser.AddParsedSubObject(@__ctrl1);
            // Closes the key column and opens the value column, so DivSmartIcon and
            // divNewIconSelecter render inside it.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    </div>\r\n                    <div class=\"divvalue\">\r\n                        "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl2;
            @__ctrl2 = this.@__BuildControlDivSmartIcon();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl3;
            @__ctrl3 = this.@__BuildControldivNewIconSelecter();
            @__parser.AddParsedSubObject(@__ctrl3);
            // The value column closes here, so the info div and the placeholder render below the
            // two columns rather than inside them.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    </div>\r\n                    "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl4;
            @__ctrl4 = this.@__BuildControlDivSmartIconInfo();
            @__parser.AddParsedSubObject(@__ctrl4);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            global::System.Web.UI.WebControls.PlaceHolder @__ctrl5;
            @__ctrl5 = this.@__BuildControlPlaceHolderIconChooser();
            @__parser.AddParsedSubObject(@__ctrl5);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
        }
        
        /// <summary>
        /// Creates the update panel that wraps the whole smart icon area, letting the list's
        /// autopostback refresh just this region.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.UpdatePanel @__BuildControlUpdatePanelSmartIcon() {
            global::System.Web.UI.UpdatePanel @__ctrl;
            System.IServiceProvider ___svp = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((___svp != null)) {
                @__ctrl = ((global::System.Web.UI.UpdatePanel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.UpdatePanel))));
            }
            else {
                @__ctrl = new global::System.Web.UI.UpdatePanel();
            }
            this.UpdatePanelSmartIcon = @__ctrl;
            @__ctrl.TemplateControl = this;
            // The panel's content is given as a template. __BuildControl__control4 runs when the
            // panel instantiates it, and only then are ListBoxSmartIcon, MapControl, the divs and
            // the placeholder created and their members assigned.
            @__ctrl.ContentTemplate = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control4));
            @__ctrl.ID = "UpdatePanelSmartIcon";
            // In Conditional mode this panel is refreshed on an asynchronous postback only when
            // one of its own children triggers it or code calls Update on it. Other asynchronous
            // postbacks on the page leave its content as rendered.
            @__ctrl.UpdateMode = System.Web.UI.UpdatePanelUpdateMode.Conditional;
            return @__ctrl;
        }
        
        /// <summary>
        /// Template of the smart icon row: the update panel between whitespace literals, as the
        /// row's only control.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control3(global::System.Web.UI.Control @__ctrl) {
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            global::System.Web.UI.UpdatePanel @__ctrl1;
            @__ctrl1 = this.@__BuildControlUpdatePanelSmartIcon();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
        }
        
        /// <summary>
        /// Creates the first row of the tab, whose content is the update panel built through
        /// __BuildControl__control3.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx @__BuildControlConfigRowSmartIcon() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider ___svp = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((___svp != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowSmartIcon = @__ctrl;
            // The Content template is assigned before InitializeAsUserControl, so it is already in
            // place when the row builds its own tree. Every row and sub row below follows this
            // order.
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control3));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowSmartIcon";
            // Only this row sets Subtitle to a literal. The other rows either read a subtitle from
            // resources or leave it unset.
            @__ctrl.Subtitle = "";
            // GetGlobalResourceObject looks up the key in the global resource class Resource for
            // the current UI culture, and Convert.ToString turns the result into text, giving an
            // empty string when the lookup yields null. Titles are read once, at build time, so a
            // later culture change shows only after the tree is built again.
            @__ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_VISU_SMART_ICON"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the 40px text box for the X position. It is a plain TextBox, unlike IntPosI,
        /// IntPosGx and IntPosGy, which use the integer user control.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox @__BuildControlTextBoxPosX() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider ___svp = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((___svp != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxPosX = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBoxPosX";
            // As with the list, the skin is applied before these settings. The right alignment
            // comes from an inline style attribute, so the value sits against the px label that
            // follows the box.
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(40D, System.Web.UI.WebControls.UnitType.Pixel);
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "text-align:right");
            return @__ctrl;
        }
        
        /// <summary>
        /// Template of the X sub row: the text box, then the literal " px", which renders as a
        /// plain unit label after the box.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control6(global::System.Web.UI.Control @__ctrl) {
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            global::System.Web.UI.WebControls.TextBox @__ctrl1;
            @__ctrl1 = this.@__BuildControlTextBoxPosX();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(" px\r\n                    "));
        }
        
        /// <summary>
        /// Creates the first sub row of the position row, titled from CONFIG_VISU_POSITION_X. It is
        /// not flagged as the last sub row, because the Y and sorting index sub rows follow it.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configsubrowcontrol_ascx @__BuildControlConfigSubRowPosX() {
            global::ASP.usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            System.IServiceProvider ___svp = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((___svp != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configsubrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configsubrowcontrol_ascx();
            }
            this.ConfigSubRowPosX = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control6));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigSubRowPosX";
            @__ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_VISU_POSITION_X"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the Y position text box, built exactly like TextBoxPosX: skinned first, 40px
        /// wide, right-aligned.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox @__BuildControlTextBoxPosY() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider ___svp = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((___svp != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxPosY = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBoxPosY";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(40D, System.Web.UI.WebControls.UnitType.Pixel);
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "text-align:right");
            return @__ctrl;
        }
        
        /// <summary>
        /// Template of the Y sub row, a mirror of __BuildControl__control6 with the same " px"
        /// suffix.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control7(global::System.Web.UI.Control @__ctrl) {
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            global::System.Web.UI.WebControls.TextBox @__ctrl1;
            @__ctrl1 = this.@__BuildControlTextBoxPosY();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(" px\r\n                    "));
        }
        
        /// <summary>
        /// Creates the middle sub row of the position row, which holds the Y text box.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configsubrowcontrol_ascx @__BuildControlConfigSubRowPosY() {
            global::ASP.usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            System.IServiceProvider ___svp = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((___svp != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configsubrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configsubrowcontrol_ascx();
            }
            this.ConfigSubRowPosY = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control7));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigSubRowPosY";
            @__ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_VISU_POSITION_Y"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the integer input for the sorting index. Width here is a property of the integer
        /// user control and is given as the plain number 40, not as a Unit value as on the text
        /// boxes.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_integercontrol_ascx @__BuildControlIntPosI() {
            global::ASP.usercontrols_config_integercontrol_ascx @__ctrl;
            System.IServiceProvider ___svp = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((___svp != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_integercontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_integercontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_integercontrol_ascx();
            }
            this.IntPosI = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "IntPosI";
            @__ctrl.Width = 40;
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds a span placed after the sorting index input, with the same inline style as
        /// DivSmartIconInfo. No child controls are placed in it here.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlConfigSpanSimpleOnly() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("span");
            this.ConfigSpanSimpleOnly = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "ConfigSpanSimpleOnly";
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "clear:both;margin:5px;font-size:x-small");
            return @__ctrl;
        }
        
        /// <summary>
        /// Template of the sorting index sub row, rendering in this order: the integer input,
        /// whitespace, then the span.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control8(global::System.Web.UI.Control @__ctrl) {
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                      "));
            global::ASP.usercontrols_config_integercontrol_ascx @__ctrl1;
            @__ctrl1 = this.@__BuildControlIntPosI();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("            \r\n                        "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl2;
            @__ctrl2 = this.@__BuildControlConfigSpanSimpleOnly();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
        }
        
        /// <summary>
        /// Creates the last sub row of the position row, titled from CONFIG_VISU_SORTING_INDEX.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configsubrowcontrol_ascx @__BuildControlConfigSubRowPosI() {
            global::ASP.usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            System.IServiceProvider ___svp = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((___svp != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configsubrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configsubrowcontrol_ascx();
            }
            this.ConfigSubRowPosI = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control8));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigSubRowPosI";
            // IsLastSubRow is set only on the final sub row of each row: PosI here, then PosGxy,
            // Width, ShowInAttendSim, ShowOnPda and SingleClickDefault. A sub row added after one
            // of these needs the flag moved to it.
            @__ctrl.IsLastSubRow = true;
            @__ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_VISU_SORTING_INDEX"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Template of the position row: three sub rows for X, Y and the sorting index, added in
        /// that order, which is also the order they render.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control5(global::System.Web.UI.Control @__ctrl) {
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            global::ASP.usercontrols_config_configsubrowcontrol_ascx @__ctrl1;
            @__ctrl1 = this.@__BuildControlConfigSubRowPosX();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            global::ASP.usercontrols_config_configsubrowcontrol_ascx @__ctrl2;
            @__ctrl2 = this.@__BuildControlConfigSubRowPosY();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            global::ASP.usercontrols_config_configsubrowcontrol_ascx @__ctrl3;
            @__ctrl3 = this.@__BuildControlConfigSubRowPosI();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
        }
        
        /// <summary>
        /// Creates the position row, second in the tab. Its title and subtitle both come from
        /// resources.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx @__BuildControlConfigRowPosition() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider ___svp = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((___svp != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowPosition = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control5));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowPosition";
            @__ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "POSITION"), global::System.Globalization.CultureInfo.CurrentCulture);
            // The subtitle uses its own key, CONFIG_VISU_POSITION_DESC. Like every property here,
            // it is read after InitializeAsUserControl.
            @__ctrl.Subtitle = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_VISU_POSITION_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the grouping text box. At 240px it is six times as wide as the 40px X and Y
        /// boxes, and it has no alignment style.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox @__BuildControlTextBoxPosG() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider ___svp = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((___svp != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxPosG = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBoxPosG";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(240D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// Template of the grouping sub row: the text box, then a literal &lt;br/&gt; that ends the
        /// line right after the box.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control10(global::System.Web.UI.Control @__ctrl) {
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            global::System.Web.UI.WebControls.TextBox @__ctrl1;
            @__ctrl1 = this.@__BuildControlTextBoxPosG();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("<br/>\r\n                    "));
        }
        
        /// <summary>
        /// Creates the first sub row of the group row, which holds the grouping text box.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configsubrowcontrol_ascx @__BuildControlConfigSubRowPosG() {
            global::ASP.usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            System.IServiceProvider ___svp = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((___svp != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configsubrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configsubrowcontrol_ascx();
            }
            this.ConfigSubRowPosG = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control10));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigSubRowPosG";
            // CONFIG_VISU_GROUPING is also the title key of ConfigRowGroup, so the row and its
            // first sub row show the same heading. They differ only in their subtitle keys:
            // ITEM_DESC here and SMARTICON_DESC on the row.
            @__ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_VISU_GROUPING"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_VISU_GROUPING_ITEM_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the integer input for the group's x value, set up like IntPosI with Width 40.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_integercontrol_ascx @__BuildControlIntPosGx() {
            global::ASP.usercontrols_config_integercontrol_ascx @__ctrl;
            System.IServiceProvider ___svp = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((___svp != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_integercontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_integercontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_integercontrol_ascx();
            }
            this.IntPosGx = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "IntPosGx";
            @__ctrl.Width = 40;
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the integer input for the group's y value, a twin of IntPosGx.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_integercontrol_ascx @__BuildControlIntPosGy() {
            global::ASP.usercontrols_config_integercontrol_ascx @__ctrl;
            System.IServiceProvider ___svp = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((___svp != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_integercontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_integercontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_integercontrol_ascx();
            }
            this.IntPosGy = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "IntPosGy";
            @__ctrl.Width = 40;
            return @__ctrl;
        }
        
        /// <summary>
        /// Template of the group position sub row. The literal labels "x: " and "y: " each precede
        /// one integer input, so the pair renders as x: [input] y: [input].
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control11(global::System.Web.UI.Control @__ctrl) {
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        x: "));
            global::ASP.usercontrols_config_integercontrol_ascx @__ctrl1;
            @__ctrl1 = this.@__BuildControlIntPosGx();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        y: "));
            global::ASP.usercontrols_config_integercontrol_ascx @__ctrl2;
            @__ctrl2 = this.@__BuildControlIntPosGy();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
        }
        
        /// <summary>
        /// Creates the last sub row of the group row, titled from CONFIG_VISU_POSITION_GROUP.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configsubrowcontrol_ascx @__BuildControlConfigSubRowPosGxy() {
            global::ASP.usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            System.IServiceProvider ___svp = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((___svp != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configsubrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configsubrowcontrol_ascx();
            }
            this.ConfigSubRowPosGxy = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control11));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigSubRowPosGxy";
            @__ctrl.IsLastSubRow = true;
            @__ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_VISU_POSITION_GROUP"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Template of the group row: the grouping text sub row first, then the x/y sub row that
        /// carries IsLastSubRow.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control9(global::System.Web.UI.Control @__ctrl) {
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            global::ASP.usercontrols_config_configsubrowcontrol_ascx @__ctrl1;
            @__ctrl1 = this.@__BuildControlConfigSubRowPosG();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            global::ASP.usercontrols_config_configsubrowcontrol_ascx @__ctrl2;
            @__ctrl2 = this.@__BuildControlConfigSubRowPosGxy();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
        }
        
        /// <summary>
        /// Creates the third row of the tab, whose title and subtitle both come from resources.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx @__BuildControlConfigRowGroup() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider ___svp = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((___svp != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowGroup = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control9));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowGroup";
            @__ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_VISU_GROUPING"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_VISU_GROUPING_SMARTICON_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the single input of the size row. Besides Width 40 it sets Unit to the text "px"
        /// and DefaultValue to 50. It is the only integer input here with either of those settings.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_integercontrol_ascx @__BuildControlIntegerWidth() {
            global::ASP.usercontrols_config_integercontrol_ascx @__ctrl;
            System.IServiceProvider ___svp = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((___svp != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_integercontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_integercontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_integercontrol_ascx();
            }
            this.IntegerWidth = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "IntegerWidth";
            @__ctrl.Width = 40;
            @__ctrl.Unit = "px";
            @__ctrl.DefaultValue = 50;
            return @__ctrl;
        }
        
        /// <summary>
        /// Template of the size sub row, which holds only the width input between whitespace
        /// literals.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control13(global::System.Web.UI.Control @__ctrl) {
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            global::ASP.usercontrols_config_integercontrol_ascx @__ctrl1;
            @__ctrl1 = this.@__BuildControlIntegerWidth();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
        }
        
        /// <summary>
        /// Creates the size row's only sub row, which is therefore also flagged as its last.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configsubrowcontrol_ascx @__BuildControlConfigSubRowWidth() {
            global::ASP.usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            System.IServiceProvider ___svp = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((___svp != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configsubrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configsubrowcontrol_ascx();
            }
            this.ConfigSubRowWidth = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control13));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigSubRowWidth";
            @__ctrl.IsLastSubRow = true;
            @__ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_VISU_WIDTH"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Template of the size row with its single sub row.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control12(global::System.Web.UI.Control @__ctrl) {
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            global::ASP.usercontrols_config_configsubrowcontrol_ascx @__ctrl1;
            @__ctrl1 = this.@__BuildControlConfigSubRowWidth();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
        }
        
        /// <summary>
        /// Creates the fourth row of the tab, with title and subtitle from resources.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx @__BuildControlConfigRowSize() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider ___svp = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((___svp != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowSize = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control12));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowSize";
            @__ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_VISU_SIZE"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_VISU_SIZE_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the first of four on/off toggles. All four use the visible/invisible captions
        /// and set both OnWidth and OffWidth to 100. BoolSingleClickUseDefault differs: it uses
        /// yes/no captions and sets no widths.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_boolcontrol_ascx @__BuildControlBoolShowInScenes() {
            global::ASP.usercontrols_config_boolcontrol_ascx @__ctrl;
            System.IServiceProvider ___svp = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((___svp != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_boolcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_boolcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_boolcontrol_ascx();
            }
            this.BoolShowInScenes = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "BoolShowInScenes";
            // OnWidth and OffWidth get the same value, 100, on each visibility toggle here.
            @__ctrl.OnWidth = 100;
            @__ctrl.OffWidth = 100;
            @__ctrl.OnText = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_VISU_DISPLAY_BUTTON_VISIBLE"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.OffText = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_VISU_DISPLAY_BUTTON_INVISIBLE"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Template of the scenes sub row, which holds the toggle between whitespace literals.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control15(global::System.Web.UI.Control @__ctrl) {
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            global::ASP.usercontrols_config_boolcontrol_ascx @__ctrl1;
            @__ctrl1 = this.@__BuildControlBoolShowInScenes();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
        }
        
        /// <summary>
        /// Creates the first sub row of the display row. It is not flagged last, because the groups
        /// and AttendSim sub rows follow it.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configsubrowcontrol_ascx @__BuildControlConfigSubRowShowInScenes() {
            global::ASP.usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            System.IServiceProvider ___svp = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((___svp != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configsubrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configsubrowcontrol_ascx();
            }
            this.ConfigSubRowShowInScenes = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control15));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigSubRowShowInScenes";
            @__ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_VISU_DISPLAY_IN_SCENES"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the groups toggle, a copy of BoolShowInScenes apart from its member and ID.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_boolcontrol_ascx @__BuildControlBoolShowInGroups() {
            global::ASP.usercontrols_config_boolcontrol_ascx @__ctrl;
            System.IServiceProvider ___svp = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((___svp != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_boolcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_boolcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_boolcontrol_ascx();
            }
            this.BoolShowInGroups = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "BoolShowInGroups";
            @__ctrl.OnWidth = 100;
            @__ctrl.OffWidth = 100;
            @__ctrl.OnText = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_VISU_DISPLAY_BUTTON_VISIBLE"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.OffText = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_VISU_DISPLAY_BUTTON_INVISIBLE"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Template of the groups sub row.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control16(global::System.Web.UI.Control @__ctrl) {
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            global::ASP.usercontrols_config_boolcontrol_ascx @__ctrl1;
            @__ctrl1 = this.@__BuildControlBoolShowInGroups();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
        }
        
        /// <summary>
        /// Creates the middle sub row of the display row.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configsubrowcontrol_ascx @__BuildControlConfigSubRowShowInGroups() {
            global::ASP.usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            System.IServiceProvider ___svp = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((___svp != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configsubrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configsubrowcontrol_ascx();
            }
            this.ConfigSubRowShowInGroups = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control16));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigSubRowShowInGroups";
            @__ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_VISU_DISPLAY_IN_GROUPS"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the third toggle of the display row, configured like the other two.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_boolcontrol_ascx @__BuildControlBoolShowInAttendSim() {
            global::ASP.usercontrols_config_boolcontrol_ascx @__ctrl;
            System.IServiceProvider ___svp = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((___svp != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_boolcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_boolcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_boolcontrol_ascx();
            }
            this.BoolShowInAttendSim = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "BoolShowInAttendSim";
            @__ctrl.OnWidth = 100;
            @__ctrl.OffWidth = 100;
            @__ctrl.OnText = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_VISU_DISPLAY_BUTTON_VISIBLE"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.OffText = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_VISU_DISPLAY_BUTTON_INVISIBLE"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Template of the AttendSim sub row.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control17(global::System.Web.UI.Control @__ctrl) {
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            global::ASP.usercontrols_config_boolcontrol_ascx @__ctrl1;
            @__ctrl1 = this.@__BuildControlBoolShowInAttendSim();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
        }
        
        /// <summary>
        /// Creates the display row's last sub row, which therefore carries IsLastSubRow.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configsubrowcontrol_ascx @__BuildControlConfigSubRowShowInAttendSim() {
            global::ASP.usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            System.IServiceProvider ___svp = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((___svp != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configsubrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configsubrowcontrol_ascx();
            }
            this.ConfigSubRowShowInAttendSim = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control17));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigSubRowShowInAttendSim";
            @__ctrl.IsLastSubRow = true;
            @__ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_VISU_DISPLAY_IN_ATTENDSIM"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Template of the display row: the scenes, groups and AttendSim sub rows, in that order.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control14(global::System.Web.UI.Control @__ctrl) {
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            global::ASP.usercontrols_config_configsubrowcontrol_ascx @__ctrl1;
            @__ctrl1 = this.@__BuildControlConfigSubRowShowInScenes();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            global::ASP.usercontrols_config_configsubrowcontrol_ascx @__ctrl2;
            @__ctrl2 = this.@__BuildControlConfigSubRowShowInGroups();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            global::ASP.usercontrols_config_configsubrowcontrol_ascx @__ctrl3;
            @__ctrl3 = this.@__BuildControlConfigSubRowShowInAttendSim();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
        }
        
        /// <summary>
        /// Creates the fifth row, titled from CONFIG_VISU_DISPLAY. It sets no subtitle, so Subtitle
        /// keeps whatever value the row control starts with.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx @__BuildControlConfigRowHide() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider ___svp = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((___svp != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowHide = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control14));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowHide";
            @__ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_VISU_DISPLAY"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the toggle of the PDA row, with the same captions and widths as the three
        /// display toggles.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_boolcontrol_ascx @__BuildControlBoolShowOnPda() {
            global::ASP.usercontrols_config_boolcontrol_ascx @__ctrl;
            System.IServiceProvider ___svp = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((___svp != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_boolcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_boolcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_boolcontrol_ascx();
            }
            this.BoolShowOnPda = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "BoolShowOnPda";
            @__ctrl.OnWidth = 100;
            @__ctrl.OffWidth = 100;
            @__ctrl.OnText = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_VISU_DISPLAY_BUTTON_VISIBLE"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.OffText = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_VISU_DISPLAY_BUTTON_INVISIBLE"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Template of the PDA sub row.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control19(global::System.Web.UI.Control @__ctrl) {
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            global::ASP.usercontrols_config_boolcontrol_ascx @__ctrl1;
            @__ctrl1 = this.@__BuildControlBoolShowOnPda();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
        }
        
        /// <summary>
        /// Creates the only sub row of the PDA row. Its title key ends in MOBILE_DESC, while the
        /// row itself uses the MOBILE key.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configsubrowcontrol_ascx @__BuildControlConfigSubRowShowOnPda() {
            global::ASP.usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            System.IServiceProvider ___svp = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((___svp != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configsubrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configsubrowcontrol_ascx();
            }
            this.ConfigSubRowShowOnPda = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control19));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigSubRowShowOnPda";
            @__ctrl.IsLastSubRow = true;
            @__ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_VISU_DISPLAY_MOBILE_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Template of the PDA row, which holds one sub row.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control18(global::System.Web.UI.Control @__ctrl) {
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            global::ASP.usercontrols_config_configsubrowcontrol_ascx @__ctrl1;
            @__ctrl1 = this.@__BuildControlConfigSubRowShowOnPda();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
        }
        
        /// <summary>
        /// Creates the sixth row of the tab, which has a title but no subtitle.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx @__BuildControlConfigRowPDA() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider ___svp = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((___svp != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowPDA = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control18));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowPDA";
            @__ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_VISU_DISPLAY_MOBILE"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the program editor user control for the single click row. Only its ID is set
        /// here; every other setting is left to the control.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_prgeditcontrol_ascx @__BuildControlPrgEditSingleClick() {
            global::ASP.usercontrols_config_prgeditcontrol_ascx @__ctrl;
            System.IServiceProvider ___svp = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((___svp != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_prgeditcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_prgeditcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_prgeditcontrol_ascx();
            }
            this.PrgEditSingleClick = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "PrgEditSingleClick";
            return @__ctrl;
        }
        
        /// <summary>
        /// Template of the single click row. The editor goes directly into the row with no sub row
        /// around it, unlike the rows above.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control20(global::System.Web.UI.Control @__ctrl) {
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            global::ASP.usercontrols_config_prgeditcontrol_ascx @__ctrl1;
            @__ctrl1 = this.@__BuildControlPrgEditSingleClick();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
        }
        
        /// <summary>
        /// Creates the seventh row, with title and subtitle from resources.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx @__BuildControlConfigRowSingleClick() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider ___svp = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((___svp != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowSingleClick = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control20));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowSingleClick";
            @__ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_VISU_SINGLE_CLICK_ACTION"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_VISU_SINGLE_CLICK_ACTION_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the toggle of the default single click row.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_boolcontrol_ascx @__BuildControlBoolSingleClickUseDefault() {
            global::ASP.usercontrols_config_boolcontrol_ascx @__ctrl;
            System.IServiceProvider ___svp = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((___svp != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_boolcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_boolcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_boolcontrol_ascx();
            }
            this.BoolSingleClickUseDefault = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "BoolSingleClickUseDefault";
            // The captions come from BUTTON_YES and BUTTON_NO rather than the visible/invisible
            // keys. Neither width is set, so the control's own defaults for them stay in place.
            @__ctrl.OnText = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "BUTTON_YES"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.OffText = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "BUTTON_NO"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Template of the default single click sub row, which holds the yes/no toggle.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control22(global::System.Web.UI.Control @__ctrl) {
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
            global::ASP.usercontrols_config_boolcontrol_ascx @__ctrl1;
            @__ctrl1 = this.@__BuildControlBoolSingleClickUseDefault();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
        }
        
        /// <summary>
        /// Creates the only sub row of the default single click row, flagged as the last.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configsubrowcontrol_ascx @__BuildControlConfigSubRowSingleClickDefault() {
            global::ASP.usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            System.IServiceProvider ___svp = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((___svp != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configsubrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configsubrowcontrol_ascx();
            }
            this.ConfigSubRowSingleClickDefault = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control22));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigSubRowSingleClickDefault";
            @__ctrl.IsLastSubRow = true;
            @__ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_VISU_SINGLE_CLICK_USE_DEFAULT_ACTION_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Template of the default single click row with its single sub row.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control21(global::System.Web.UI.Control @__ctrl) {
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            global::ASP.usercontrols_config_configsubrowcontrol_ascx @__ctrl1;
            @__ctrl1 = this.@__BuildControlConfigSubRowSingleClickDefault();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
        }
        
        /// <summary>
        /// Creates the eighth row, with title and subtitle from resources.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx @__BuildControlConfigRowSingleClickStandard() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider ___svp = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((___svp != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowSingleClickStandard = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control21));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowSingleClickStandard";
            @__ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_VISU_SINGLE_CLICK_DEFAULT_ACTION"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_VISU_SINGLE_CLICK_ACTION_DEFAULT_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the second program editor. It is built like PrgEditSingleClick but stored in its
        /// own member, so the two editors are separate instances.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_prgeditcontrol_ascx @__BuildControlPrgEditLockSmartIcon() {
            global::ASP.usercontrols_config_prgeditcontrol_ascx @__ctrl;
            System.IServiceProvider ___svp = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((___svp != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_prgeditcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_prgeditcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_prgeditcontrol_ascx();
            }
            this.PrgEditLockSmartIcon = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "PrgEditLockSmartIcon";
            return @__ctrl;
        }
        
        /// <summary>
        /// Template of the lock row, which holds the editor directly, without a sub row.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control23(global::System.Web.UI.Control @__ctrl) {
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            global::ASP.usercontrols_config_prgeditcontrol_ascx @__ctrl1;
            @__ctrl1 = this.@__BuildControlPrgEditLockSmartIcon();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
        }
        
        /// <summary>
        /// Creates the ninth and last row of the tab.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx @__BuildControlConfigRowLockSmartIcon() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            System.IServiceProvider ___svp = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((___svp != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowLockSmartIcon = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control23));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowLockSmartIcon";
            @__ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_VISU_LOCKSMARTICON"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_VISU_LOCKSMARTICON_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the icon selector popup user control, placed after all rows at the end of the
        /// tab content. Only its ID is set here.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_iconselecterpopup_ascx @__BuildControliconPopUp() {
            global::ASP.usercontrols_iconselecterpopup_ascx @__ctrl;
            System.IServiceProvider ___svp = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((___svp != null)) {
                @__ctrl = ((global::ASP.usercontrols_iconselecterpopup_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_iconselecterpopup_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_iconselecterpopup_ascx();
            }
            this.iconPopUp = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "iconPopUp";
            return @__ctrl;
        }
        
        /// <summary>
        /// Template of the tab: nine rows, then the popup, separated by whitespace literals. The
        /// call order fixes both the child indexes in the container and the on-screen order of the
        /// rows. Calling a row builder only sets that row's Content; the nested build methods run
        /// later, when each row instantiates its template.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control2(global::System.Web.UI.Control @__ctrl) {
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl1;
            @__ctrl1 = this.@__BuildControlConfigRowSmartIcon();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl2;
            @__ctrl2 = this.@__BuildControlConfigRowPosition();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl3;
            @__ctrl3 = this.@__BuildControlConfigRowGroup();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl4;
            @__ctrl4 = this.@__BuildControlConfigRowSize();
            @__parser.AddParsedSubObject(@__ctrl4);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl5;
            @__ctrl5 = this.@__BuildControlConfigRowHide();
            @__parser.AddParsedSubObject(@__ctrl5);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl6;
            @__ctrl6 = this.@__BuildControlConfigRowPDA();
            @__parser.AddParsedSubObject(@__ctrl6);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl7;
            @__ctrl7 = this.@__BuildControlConfigRowSingleClick();
            @__parser.AddParsedSubObject(@__ctrl7);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl8;
            @__ctrl8 = this.@__BuildControlConfigRowSingleClickStandard();
            @__parser.AddParsedSubObject(@__ctrl8);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl9;
            @__ctrl9 = this.@__BuildControlConfigRowLockSmartIcon();
            @__parser.AddParsedSubObject(@__ctrl9);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            // The popup is a sibling of the rows, not inside any row. So it lies outside the smart
            // icon update panel, and that panel's partial updates do not re-render it.
            global::ASP.usercontrols_iconselecterpopup_ascx @__ctrl10;
            @__ctrl10 = this.@__BuildControliconPopUp();
            @__parser.AddParsedSubObject(@__ctrl10);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
        }
        
        /// <summary>
        /// Creates the tab control that is this user control's single child. Its content template
        /// is __BuildControl__control2, and its Tab and Title are both read from resources.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configtabcontrol_ascx @__BuildControlConfigTabVisualisation() {
            global::ASP.usercontrols_config_configtabcontrol_ascx @__ctrl;
            System.IServiceProvider ___svp = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((___svp != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configtabcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configtabcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configtabcontrol_ascx();
            }
            this.ConfigTabVisualisation = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control2));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigTabVisualisation";
            // Tab and Title use different keys, CONFIG_VISUALISATION_TAB and CONFIG_VISU_SETTINGS,
            // so the two texts can differ.
            @__ctrl.Tab = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_VISUALISATION_TAB"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_VISU_SETTINGS"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the tree, called with this control itself as __ctrl. It builds the tab first,
        /// which prepares only the tab and its content template, and then adds the tab as the sole
        /// parsed child.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlTree(usercontrols_config_configtabvisualisationcontrol_ascx @__ctrl) {
            global::ASP.usercontrols_config_configtabcontrol_ascx @__ctrl1;
            @__ctrl1 = this.@__BuildControlConfigTabVisualisation();
            // The tab is added through IParserAccessor, which places it in Controls the same way
            // parsed markup would be.
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(@__ctrl1);
        }
        
        /// <summary>
        /// The framework calls this when the control is initialized, for example from a parent's
        /// InitializeAsUserControl. It is the only caller of __BuildControlTree here.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            // Base initialization runs first and the tree is built after it, so the children are
            // added once the base setup has finished.
            base.FrameworkInitialize();
            this.@__BuildControlTree(this);
        }
    }
}
