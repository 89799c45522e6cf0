/*
 * Builds a fixed tree of server controls for one configuration tab: a tab control holding two row
 * controls. The first row wraps a multi-line description text box, and the second wraps an HTML
 * table of labels and text boxes. FrameworkInitialize drives the build from the top. The tab is
 * created and given a content template delegate; that delegate creates the two rows, and their own
 * content templates create the leaf controls. Every builder takes an instance from
 * WebObjectActivatorStandIn.WebObjectActivator when one is set and otherwise calls the
 * constructor, then stores it in an inherited member. The only static state is a string resource
 * that the first instance reads and all later instances share.
 */
namespace ASP {
    using System;
    using System.Web;
    using System.Web.Caching;
    using System.Web.DynamicData;
    using System.Web.Profile;
    using System.Web.Security;
    using System.Web.SessionState;
    using System.Web.UI;
    using System.Web.UI.HtmlControls;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;
    
    
    /// <summary>
    /// Declares only the two static fields below, so TextBoxDesc, ConfigRowDesc, ConfigRowPosition,
    /// ConfigTabFunctionDesc and every label and text box member it assigns come from the base
    /// class UserControls_Config_ConfigTabFunctionDescriptionControl. Renaming or retyping one of
    /// them means changing the base class and the builder here that assigns it together, or this
    /// class stops compiling.
    /// </summary>
    public class usercontrols_config_configtabfunctiondescriptioncontrol_ascx : global::UserControls_Config_ConfigTabFunctionDescriptionControl {
        
        /// <summary>
        /// Static guard that becomes true once __stringResource has been filled; because it is
        /// static, the read in the constructor runs for the first instance created in the
        /// application domain and is skipped for every instance after it.
        /// </summary>
        private static bool @__initialized;
        
        /// <summary>
        /// Holds the object returned by ReadStringResource; it is written once by the constructor
        /// and then handed to SetStringResourcePointer by every instance in FrameworkInitialize, so
        /// all instances share this one reference.
        /// </summary>
        private static object @__stringResource;
        
        /// <summary>
        /// Records the control's path and, on the first construction only, loads the string
        /// resource into the static field. The constructor of an instance always finishes before
        /// that instance's FrameworkInitialize runs, so the first instance finds the field filled
        /// by the time it needs it. Later instances find it already set by an earlier construction.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public usercontrols_config_configtabfunctiondescriptioncontrol_ascx() {
            // The ~ prefix makes the path relative to the application root; the control uses this
            // value when it resolves relative paths, so it has to match where the markup actually
            // lives.
            this.AppRelativeVirtualPath = "~/UserControls/Config/ConfigTabFunctionDescriptionControl.ascx";
            // The flag is tested before the read and set only after the field is assigned, so a
            // true flag always means __stringResource already holds the read result.
            if ((global::ASP.usercontrols_config_configtabfunctiondescriptioncontrol_ascx.@__initialized == false)) {
                global::ASP.usercontrols_config_configtabfunctiondescriptioncontrol_ascx.@__stringResource = this.ReadStringResource();
                global::ASP.usercontrols_config_configtabfunctiondescriptioncontrol_ascx.@__initialized = true;
            }
        }
        
        /// <summary>
        /// Creates the multi-line description box that ConfigRowDesc displays. The steps run in a
        /// set order: the instance is stored, tied to this control as its TemplateControl, then
        /// given the page's stylesheet-theme skin. ID, size, mode, tooltip and style are set after
        /// the skin, so these explicit values win over anything a TextBox skin sets. The same order
        /// is used by every plain label and text box builder in this class.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.TextBox @__BuildControlTextBoxDesc() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            // When an activator object is registered, its GetService must return a TextBox. Any
            // other type fails the cast with InvalidCastException, and a null result leaves
            // @__ctrl null so the TemplateControl assignment below throws NullReferenceException.
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            // Stored before any property is set, so the inherited member already refers to this
            // instance when the remaining steps run.
            this.TextBoxDesc = @__ctrl;
            // Makes this control the template that contains the text box. This matters because the
            // box is created inside a row control's content template, not directly under this
            // control.
            @__ctrl.TemplateControl = this;
            // ApplyStyleSheetSkin applies a skin only when the page has a stylesheet theme; with
            // none it changes nothing, and the explicit values below decide the look.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBoxDesc";
            // Unit(100, Pixel) renders as 100px and Unit(100, Percentage) as 100%, so the box is a
            // fixed 100 pixels tall and stretches across the full width of its container.
            @__ctrl.Height = new System.Web.UI.WebControls.Unit(100D, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(100D, System.Web.UI.WebControls.UnitType.Percentage);
            // MultiLine makes the TextBox render as a textarea element instead of a single-line
            // input, which is why Height has a visible effect here.
            @__ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine;
            // A literal string, not a resource lookup; it renders as the element's title
            // attribute, and unlike the table's text boxes it does not match the control's ID.
            @__ctrl.ToolTip = "PDT_FuncDesc.txt";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "font-size: 16px; font-family: Arial, Verdana, Helvetica, sans-serif;");
            return @__ctrl;
        }
        
        /// <summary>
        /// Content template of ConfigRowDesc. The row control calls it with the container it
        /// instantiates Content into, and it places a freshly built TextBoxDesc between two
        /// whitespace literals. Each call builds a new text box and reassigns the inherited
        /// TextBoxDesc member. If the template were instantiated more than once, that member would
        /// point at the last copy created.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control3(System.Web.UI.Control @__ctrl) {
            // Children go through IParserAccessor.AddParsedSubObject, the same entry point used
            // for children parsed from markup, and the container keeps them in call order.
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            // Built between the two literals so the rendered output is whitespace, the textarea,
            // then whitespace, in that sequence.
            System.Web.UI.WebControls.TextBox @__ctrl1 = this.@__BuildControlTextBoxDesc();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
        }
        
        /// <summary>
        /// Builds the first row control, whose content is the description text box. The row is a
        /// user control, so it is set up with InitializeAsUserControl(this.Page) instead of the
        /// TemplateControl and skin calls used for plain Web controls. Content is assigned first,
        /// so the template is already in place when that initialization runs. The Title is set last
        /// from a global resource.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx @__BuildControlConfigRowDesc() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            // The same activator rule holds for user controls: a registered activator must return
            // a usercontrols_config_configrowcontrol_ascx, or the cast or the next member access
            // fails.
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowDesc = @__ctrl;
            // CompiledTemplateBuilder only wraps the delegate; none of the text box controls exist
            // yet, and they are created when the row instantiates its Content into a container.
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control3));
            // Passes this control's Page down, so the row and everything it later builds belong to
            // the same page as this control.
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowDesc";
            // Reads key CONFIG_DESCRIPTION_FUNCTION_DESCRIPTION from the global resource class
            // Resource. Convert.ToString turns a null resource value into an empty string, and
            // CurrentCulture governs formatting if the stored value is not already a string.
            @__ctrl.Title = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_DESCRIPTION_FUNCTION_DESCRIPTION"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the Location label, the first cell of the table's first row and the heading of
        /// the first group. It has no class or style attribute, unlike the number and Description
        /// labels beside it, and no text is assigned in this class.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label @__BuildControlLocation() {
            System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            this.Location = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "Location";
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the number label in the middle cell of the first group's header row. Its class
        /// and style go through IAttributeAccessor.SetAttribute, so the span carries class="small"
        /// and a bottom vertical alignment as given; no Text is set here.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label @__BuildControlnumber() {
            System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            this.@number = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "number";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "small");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "vertical-align: bottom");
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the Description label in the third cell of the first header row, with the same
        /// small class and bottom alignment as number. With Location and number it forms a header
        /// whose texts line up along the bottom of their cells.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label @__BuildControlDescription() {
            System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            this.Description = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "Description";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "small");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "vertical-align: bottom");
            return @__ctrl;
        }
        
        /// <summary>
        /// Left-hand label of the first group's location row; only a class attribute is set, so it
        /// keeps the default vertical alignment instead of the bottom alignment the header labels
        /// use.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label @__BuildControllocationSmall() {
            System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            this.@locationSmall = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "locationSmall";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "small");
            return @__ctrl;
        }
        
        /// <summary>
        /// Number-column box of the first group's location row, 50 pixels wide. Its tooltip equals
        /// its ID without the TextBox_ prefix (TextBox_PDT_Loc_Location_Num gives
        /// PDT_Loc_Location_Num), a pattern that every text box in the table follows.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.TextBox @__BuildControlTextBox_PDT_Loc_Location_Num() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            this.TextBox_PDT_Loc_Location_Num = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBox_PDT_Loc_Location_Num";
            @__ctrl.ToolTip = "PDT_Loc_Location_Num";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(50D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// Description-column box of the same row at 200 pixels; every description-column text box
        /// in the table uses this width, so the third column has one width across all three groups.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.TextBox @__BuildControlTextBox_PDT_Loc_Location_Desc() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            this.TextBox_PDT_Loc_Location_Desc = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBox_PDT_Loc_Location_Desc";
            @__ctrl.ToolTip = "PDT_Loc_Location_Desc";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(200D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// Label for the first group's device row; like the other row labels it carries class small
        /// and no style, and its text is not set here.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label @__BuildControlDevice() {
            System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            this.Device = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "Device";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "small");
            return @__ctrl;
        }
        
        /// <summary>
        /// Number-column box for the device row, 50 pixels wide like the location number box above
        /// it, so those two rows line up in the middle column.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.TextBox @__BuildControlTextBox_PDT_Loc_Device_Num() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            this.TextBox_PDT_Loc_Device_Num = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBox_PDT_Loc_Device_Num";
            @__ctrl.ToolTip = "PDT_Loc_Device_Num";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(50D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// Description-column box for the first group's device row at the shared 200-pixel width;
        /// its tooltip follows the ID-without-prefix pattern.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.TextBox @__BuildControlTextBox_PDT_Loc_Device_Desc() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            this.TextBox_PDT_Loc_Device_Desc = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBox_PDT_Loc_Device_Desc";
            @__ctrl.ToolTip = "PDT_Loc_Device_Desc";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(200D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// Label for the first group's channel row, the last row of that group; class small only.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label @__BuildControlChannel() {
            System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            this.Channel = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "Channel";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "small");
            return @__ctrl;
        }
        
        /// <summary>
        /// Channel number boxes are 30 pixels, narrower than the 50-pixel location and device boxes
        /// in the same column; each of the three groups repeats this 50, 50, 30 pattern.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.TextBox @__BuildControlTextBox_PDT_Loc_Ch_Num() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            this.TextBox_PDT_Loc_Ch_Num = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBox_PDT_Loc_Ch_Num";
            @__ctrl.ToolTip = "PDT_Loc_Ch_Num";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(30D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// Description-column box of the first group's channel row, 200 pixels wide; after this
        /// control the table moves on to the Switch group.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.TextBox @__BuildControlTextBox_PDT_Loc_Ch_Desc() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            this.TextBox_PDT_Loc_Ch_Desc = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBox_PDT_Loc_Ch_Desc";
            @__ctrl.ToolTip = "PDT_Loc_Ch_Desc";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(200D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// Heading label for the second group, placed in the first cell of its header row. Like
        /// Location it has no class or style attribute, and no text is assigned here.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label @__BuildControlSwitch() {
            System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            this.Switch = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "Switch";
            return @__ctrl;
        }
        
        /// <summary>
        /// Middle-column header label of the Switch group, built exactly like number: class small
        /// and bottom vertical alignment through raw attributes.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label @__BuildControlnumber2() {
            System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            this.@number2 = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "number2";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "small");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "vertical-align: bottom");
            return @__ctrl;
        }
        
        /// <summary>
        /// Third-column header label of the Switch group, matching Description in the first group,
        /// with class small and bottom alignment.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label @__BuildControldescription2() {
            System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            this.@description2 = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "description2";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "small");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "vertical-align: bottom");
            return @__ctrl;
        }
        
        /// <summary>
        /// Label for the Switch group's location row; class small only, matching locationSmall in
        /// the first group.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label @__BuildControllocation3() {
            System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            this.@location3 = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "location3";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "small");
            return @__ctrl;
        }
        
        /// <summary>
        /// Number-column box for the Switch group's location row, 50 pixels wide; tooltip
        /// PDT_CDev_Location_Num is its ID without the TextBox_ prefix.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.TextBox @__BuildControlTextBox_PDT_CDev_Location_Num() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            this.TextBox_PDT_CDev_Location_Num = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBox_PDT_CDev_Location_Num";
            @__ctrl.ToolTip = "PDT_CDev_Location_Num";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(50D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// Description-column box for the Switch group's location row at the shared 200-pixel
        /// width.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.TextBox @__BuildControlTextBox_PDT_CDev_Location_Desc() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            this.TextBox_PDT_CDev_Location_Desc = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBox_PDT_CDev_Location_Desc";
            @__ctrl.ToolTip = "PDT_CDev_Location_Desc";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(200D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// Label for the Switch group's device row; class small, no style, no text set here.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label @__BuildControldevice2() {
            System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            this.device2 = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "device2";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "small");
            return @__ctrl;
        }
        
        /// <summary>
        /// Number-column box for the Switch group's device row, 50 pixels like the location box
        /// above it.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.TextBox @__BuildControlTextBox_PDT_CDev_Device_Num() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            this.TextBox_PDT_CDev_Device_Num = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBox_PDT_CDev_Device_Num";
            @__ctrl.ToolTip = "PDT_CDev_Device_Num";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(50D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// Description-column box for the Switch group's device row, 200 pixels wide.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.TextBox @__BuildControlTextBox_PDT_CDev_Device_Desc() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            this.TextBox_PDT_CDev_Device_Desc = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBox_PDT_CDev_Device_Desc";
            @__ctrl.ToolTip = "PDT_CDev_Device_Desc";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(200D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// Label for the Switch group's channel row; class small only.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label @__BuildControlchannel2() {
            System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            this.channel2 = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "channel2";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "small");
            return @__ctrl;
        }
        
        /// <summary>
        /// Channel number box of the Switch group, 30 pixels wide like the channel number box of
        /// the first group.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.TextBox @__BuildControlTextBox_PDT_CDev_Ch_Num() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            this.TextBox_PDT_CDev_Ch_Num = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBox_PDT_CDev_Ch_Num";
            @__ctrl.ToolTip = "PDT_CDev_Ch_Num";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(30D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// Description-column box for the Switch group's channel row, 200 pixels wide.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.TextBox @__BuildControlTextBox_PDT_CDev_Ch_Desc() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            this.TextBox_PDT_CDev_Ch_Desc = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBox_PDT_CDev_Ch_Desc";
            @__ctrl.ToolTip = "PDT_CDev_Ch_Desc";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(200D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// The only label in this class given fixed text. Adding the literal "Anschluss" to a Label
        /// that has no child controls sets its Text to that string, so any code that later assigns
        /// Text replaces it. It also differs from every other label by using CssClass and a Width,
        /// which renders as a 50-pixel width style, instead of raw attributes.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label @__BuildControlconnection() {
            System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            this.@connection = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "connection";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(50D, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.CssClass = "small";
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // The literal is passed as a parsed child, not assigned to Text directly; through
            // Label's parsing rule the effect is the same as setting Text.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("Anschluss"));
            return @__ctrl;
        }
        
        /// <summary>
        /// Pin box of the Switch group, 100 pixels wide. It sits in a cell with colspan 2, so it
        /// spans both the number and the description columns of its row.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.TextBox @__BuildControlTextBox_PDT_CDev_Pin() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            this.TextBox_PDT_CDev_Pin = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBox_PDT_CDev_Pin";
            @__ctrl.ToolTip = "PDT_CDev_Pin";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(100D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// Heading label for the third group, the first cell of its header row; like Location and
        /// Switch it has no class or style attribute.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label @__BuildControlFieldDevice() {
            System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            this.FieldDevice = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "FieldDevice";
            return @__ctrl;
        }
        
        /// <summary>
        /// Middle-column header label of the FieldDevice group, with class small and bottom
        /// vertical alignment like number and number2.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label @__BuildControlnumber3() {
            System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            this.@number3 = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "number3";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "small");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "vertical-align: bottom");
            return @__ctrl;
        }
        
        /// <summary>
        /// Third-column header label of the FieldDevice group, styled like Description and
        /// description2.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label @__BuildControldescription3() {
            System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            this.@description3 = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "description3";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "small");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "vertical-align: bottom");
            return @__ctrl;
        }
        
        /// <summary>
        /// Label for the FieldDevice group's location row; class small only.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label @__BuildControllocation4() {
            System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            this.@location4 = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "location4";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "small");
            return @__ctrl;
        }
        
        /// <summary>
        /// Number-column box for the FieldDevice group's location row, 50 pixels wide; tooltip
        /// PDT_FDev_Location_Num follows the ID-without-prefix pattern.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.TextBox @__BuildControlTextBox_PDT_FDev_Location_Num() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            this.TextBox_PDT_FDev_Location_Num = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBox_PDT_FDev_Location_Num";
            @__ctrl.ToolTip = "PDT_FDev_Location_Num";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(50D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// Description-column box for the FieldDevice group's location row, 200 pixels wide.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.TextBox @__BuildControlTextBox_PDT_FDev_Location_Desc() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            this.TextBox_PDT_FDev_Location_Desc = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBox_PDT_FDev_Location_Desc";
            @__ctrl.ToolTip = "PDT_FDev_Location_Desc";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(200D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// Label for the FieldDevice group's device row; class small, no style.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label @__BuildControldevice3() {
            System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            this.device3 = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "device3";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "small");
            return @__ctrl;
        }
        
        /// <summary>
        /// Number-column box for the FieldDevice group's device row, 50 pixels wide.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.TextBox @__BuildControlTextBox_PDT_FDev_Device_Num() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            this.TextBox_PDT_FDev_Device_Num = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBox_PDT_FDev_Device_Num";
            @__ctrl.ToolTip = "PDT_FDev_Device_Num";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(50D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// Description-column box for the FieldDevice group's device row, 200 pixels wide.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.TextBox @__BuildControlTextBox_PDT_FDev_Device_Desc() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            this.TextBox_PDT_FDev_Device_Desc = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBox_PDT_FDev_Device_Desc";
            @__ctrl.ToolTip = "PDT_FDev_Device_Desc";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(200D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// Label for the FieldDevice group's channel row; class small only.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label @__BuildControlchannel3() {
            System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            this.channel3 = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "channel3";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "small");
            return @__ctrl;
        }
        
        /// <summary>
        /// Channel number box of the FieldDevice group, 30 pixels wide, matching the channel number
        /// boxes of the other two groups.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.TextBox @__BuildControlTextBox_PDT_FDev_Ch_Num() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            this.TextBox_PDT_FDev_Ch_Num = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBox_PDT_FDev_Ch_Num";
            @__ctrl.ToolTip = "PDT_FDev_Ch_Num";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(30D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// Description-column box for the FieldDevice group's channel row, 200 pixels wide.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.TextBox @__BuildControlTextBox_PDT_FDev_Ch_Desc() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            this.TextBox_PDT_FDev_Ch_Desc = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBox_PDT_FDev_Ch_Desc";
            @__ctrl.ToolTip = "PDT_FDev_Ch_Desc";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(200D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// Label of the FieldDevice group's connection row. Unlike connection in the Switch group
        /// it has no Width and no fixed text, and it gets its class through a raw attribute, so its
        /// content depends entirely on code that sets Text.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label @__BuildControlconnection2() {
            System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            this.@connection2 = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "connection2";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "small");
            return @__ctrl;
        }
        
        /// <summary>
        /// Pin box of the FieldDevice group, 100 pixels wide and placed under colspan 2 like the
        /// Pin box of the Switch group.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.TextBox @__BuildControlTextBox_PDT_FDev_Pin() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            this.TextBox_PDT_FDev_Pin = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBox_PDT_FDev_Pin";
            @__ctrl.ToolTip = "PDT_FDev_Pin";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(100D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// Content template of ConfigRowPosition. It writes a 14-row, three-column table by
        /// alternating LiteralControls that carry HTML fragments with freshly built labels and text
        /// boxes. The literals hold unbalanced pieces of markup, each closing one cell and opening
        /// the next, so the table is well-formed only while every call stays in this exact
        /// sequence. Moving, adding or removing a control means editing the literals on both sides
        /// of it. The rows form three groups headed by Location (4 rows), Switch (5) and
        /// FieldDevice (5); the last two each end with a two-column connection row.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control4(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // Opens the table with class functiondescription, its first row and first cell; the
            // matching closing tags appear only in the last literal of this method.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                <table class=\"functiondescription\">\r\n                    <tr>\r\n                        <td>\r\n                            "));
            System.Web.UI.WebControls.Label @__ctrl1 = this.@__BuildControlLocation();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        </td>\r\n                        <td>\r\n                            "));
            System.Web.UI.WebControls.Label @__ctrl2 = this.@__BuildControlnumber();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        </td>\r\n                        <td>\r\n                            "));
            System.Web.UI.WebControls.Label @__ctrl3 = this.@__BuildControlDescription();
            @__parser.AddParsedSubObject(@__ctrl3);
            // Closes the first header row and opens the location row; from here on, each row pairs
            // a label with a number box and a description box.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        </td>\r\n                    </tr>\r\n                    <tr>\r\n                        <td>\r\n                            "));
            System.Web.UI.WebControls.Label @__ctrl4 = this.@__BuildControllocationSmall();
            @__parser.AddParsedSubObject(@__ctrl4);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        </td>\r\n                        <td>\r\n                            "));
            System.Web.UI.WebControls.TextBox @__ctrl5 = this.@__BuildControlTextBox_PDT_Loc_Location_Num();
            @__parser.AddParsedSubObject(@__ctrl5);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        </td>\r\n                        <td>\r\n                            "));
            System.Web.UI.WebControls.TextBox @__ctrl6 = this.@__BuildControlTextBox_PDT_Loc_Location_Desc();
            @__parser.AddParsedSubObject(@__ctrl6);
            // Moves from the location row to the device row; the td written with a trailing space
            // is still an ordinary cell in the output.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        </td>\r\n                    </tr>\r\n                    <tr>\r\n                        <td >\r\n                            "));
            System.Web.UI.WebControls.Label @__ctrl7 = this.@__BuildControlDevice();
            @__parser.AddParsedSubObject(@__ctrl7);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        </td>\r\n                        <td>\r\n                            "));
            System.Web.UI.WebControls.TextBox @__ctrl8 = this.@__BuildControlTextBox_PDT_Loc_Device_Num();
            @__parser.AddParsedSubObject(@__ctrl8);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        </td>\r\n                        <td>\r\n                            "));
            System.Web.UI.WebControls.TextBox @__ctrl9 = this.@__BuildControlTextBox_PDT_Loc_Device_Desc();
            @__parser.AddParsedSubObject(@__ctrl9);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        </td>\r\n                    </tr>\r\n                    <tr>\r\n                        <td>\r\n                            "));
            System.Web.UI.WebControls.Label @__ctrl10 = this.@__BuildControlChannel();
            @__parser.AddParsedSubObject(@__ctrl10);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        </td>\r\n                        <td>\r\n                            "));
            System.Web.UI.WebControls.TextBox @__ctrl11 = this.@__BuildControlTextBox_PDT_Loc_Ch_Num();
            @__parser.AddParsedSubObject(@__ctrl11);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        </td>\r\n                        <td>\r\n                            "));
            System.Web.UI.WebControls.TextBox @__ctrl12 = this.@__BuildControlTextBox_PDT_Loc_Ch_Desc();
            @__parser.AddParsedSubObject(@__ctrl12);
            // Ends the first group after its channel row; the next row is the Switch group's
            // header, built from labels only.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        </td>\r\n                    </tr>\r\n                    <tr>\r\n                        <td>\r\n                            "));
            System.Web.UI.WebControls.Label @__ctrl13 = this.@__BuildControlSwitch();
            @__parser.AddParsedSubObject(@__ctrl13);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        </td>\r\n                        <td>\r\n                            "));
            System.Web.UI.WebControls.Label @__ctrl14 = this.@__BuildControlnumber2();
            @__parser.AddParsedSubObject(@__ctrl14);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        </td>\r\n                        <td>\r\n                            "));
            System.Web.UI.WebControls.Label @__ctrl15 = this.@__BuildControldescription2();
            @__parser.AddParsedSubObject(@__ctrl15);
            // Closes the Switch header row and opens the Switch group's location row.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        </td>\r\n                    </tr>\r\n                    <tr>\r\n                        <td>\r\n                            "));
            System.Web.UI.WebControls.Label @__ctrl16 = this.@__BuildControllocation3();
            @__parser.AddParsedSubObject(@__ctrl16);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        </td>\r\n                        <td>\r\n                            "));
            System.Web.UI.WebControls.TextBox @__ctrl17 = this.@__BuildControlTextBox_PDT_CDev_Location_Num();
            @__parser.AddParsedSubObject(@__ctrl17);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        </td>\r\n                        <td>\r\n                            "));
            System.Web.UI.WebControls.TextBox @__ctrl18 = this.@__BuildControlTextBox_PDT_CDev_Location_Desc();
            @__parser.AddParsedSubObject(@__ctrl18);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        </td>\r\n                    </tr>\r\n                    <tr>\r\n                        <td>\r\n                            "));
            System.Web.UI.WebControls.Label @__ctrl19 = this.@__BuildControldevice2();
            @__parser.AddParsedSubObject(@__ctrl19);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        </td>\r\n                        <td>\r\n                            "));
            System.Web.UI.WebControls.TextBox @__ctrl20 = this.@__BuildControlTextBox_PDT_CDev_Device_Num();
            @__parser.AddParsedSubObject(@__ctrl20);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        </td>\r\n                        <td>\r\n                            "));
            System.Web.UI.WebControls.TextBox @__ctrl21 = this.@__BuildControlTextBox_PDT_CDev_Device_Desc();
            @__parser.AddParsedSubObject(@__ctrl21);
            // Opens the Switch group's channel row, the last of its three number and description
            // rows.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        </td>\r\n                    </tr>\r\n                    <tr>\r\n                        <td>\r\n                            "));
            System.Web.UI.WebControls.Label @__ctrl22 = this.@__BuildControlchannel2();
            @__parser.AddParsedSubObject(@__ctrl22);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        </td>\r\n                        <td>\r\n                            "));
            System.Web.UI.WebControls.TextBox @__ctrl23 = this.@__BuildControlTextBox_PDT_CDev_Ch_Num();
            @__parser.AddParsedSubObject(@__ctrl23);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        </td>\r\n                        <td>\r\n                            "));
            System.Web.UI.WebControls.TextBox @__ctrl24 = this.@__BuildControlTextBox_PDT_CDev_Ch_Desc();
            @__parser.AddParsedSubObject(@__ctrl24);
            // Opens the connection row; only two cells follow, because the next literal widens the
            // second one to cover two columns.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        </td>\r\n                    </tr>\r\n                    <tr>\r\n                        <td>\r\n                            "));
            System.Web.UI.WebControls.Label @__ctrl25 = this.@__BuildControlconnection();
            @__parser.AddParsedSubObject(@__ctrl25);
            // colspan 2 lets the Pin box occupy the number and description columns together,
            // keeping this row at the table's three-column width.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        </td>\r\n                        <td colspan=\"2\">\r\n                            "));
            System.Web.UI.WebControls.TextBox @__ctrl26 = this.@__BuildControlTextBox_PDT_CDev_Pin();
            @__parser.AddParsedSubObject(@__ctrl26);
            // Starts the FieldDevice group's header row after the Switch group's connection row.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        </td>\r\n                    </tr>\r\n                    <tr>\r\n                        <td >\r\n                            "));
            System.Web.UI.WebControls.Label @__ctrl27 = this.@__BuildControlFieldDevice();
            @__parser.AddParsedSubObject(@__ctrl27);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        </td>\r\n                        <td>\r\n                            "));
            System.Web.UI.WebControls.Label @__ctrl28 = this.@__BuildControlnumber3();
            @__parser.AddParsedSubObject(@__ctrl28);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        </td>\r\n                        <td>\r\n                            "));
            System.Web.UI.WebControls.Label @__ctrl29 = this.@__BuildControldescription3();
            @__parser.AddParsedSubObject(@__ctrl29);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        </td>\r\n                    </tr>\r\n                    <tr>\r\n                        <td>\r\n                            "));
            System.Web.UI.WebControls.Label @__ctrl30 = this.@__BuildControllocation4();
            @__parser.AddParsedSubObject(@__ctrl30);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        </td>\r\n                        <td>\r\n                            "));
            System.Web.UI.WebControls.TextBox @__ctrl31 = this.@__BuildControlTextBox_PDT_FDev_Location_Num();
            @__parser.AddParsedSubObject(@__ctrl31);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        </td>\r\n                        <td>\r\n                            "));
            System.Web.UI.WebControls.TextBox @__ctrl32 = this.@__BuildControlTextBox_PDT_FDev_Location_Desc();
            @__parser.AddParsedSubObject(@__ctrl32);
            // Opens the FieldDevice device row; the column structure repeats the two groups above.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        </td>\r\n                    </tr>\r\n                    <tr>\r\n                        <td>\r\n                            "));
            System.Web.UI.WebControls.Label @__ctrl33 = this.@__BuildControldevice3();
            @__parser.AddParsedSubObject(@__ctrl33);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        </td>\r\n                        <td>\r\n                            "));
            System.Web.UI.WebControls.TextBox @__ctrl34 = this.@__BuildControlTextBox_PDT_FDev_Device_Num();
            @__parser.AddParsedSubObject(@__ctrl34);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        </td>\r\n                        <td>\r\n                            "));
            System.Web.UI.WebControls.TextBox @__ctrl35 = this.@__BuildControlTextBox_PDT_FDev_Device_Desc();
            @__parser.AddParsedSubObject(@__ctrl35);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        </td>\r\n                    </tr>\r\n                    <tr>\r\n                        <td>\r\n                            "));
            System.Web.UI.WebControls.Label @__ctrl36 = this.@__BuildControlchannel3();
            @__parser.AddParsedSubObject(@__ctrl36);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        </td>\r\n                        <td>\r\n                            "));
            System.Web.UI.WebControls.TextBox @__ctrl37 = this.@__BuildControlTextBox_PDT_FDev_Ch_Num();
            @__parser.AddParsedSubObject(@__ctrl37);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        </td>\r\n                        <td>\r\n                            "));
            System.Web.UI.WebControls.TextBox @__ctrl38 = this.@__BuildControlTextBox_PDT_FDev_Ch_Desc();
            @__parser.AddParsedSubObject(@__ctrl38);
            // Opens the FieldDevice connection row, which mirrors the Switch group's connection
            // row.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        </td>\r\n                    </tr>\r\n                    <tr>\r\n                        <td>\r\n                            "));
            System.Web.UI.WebControls.Label @__ctrl39 = this.@__BuildControlconnection2();
            @__parser.AddParsedSubObject(@__ctrl39);
            // Same two-column cell as in the Switch group, here for the FieldDevice Pin box.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        </td>\r\n                        <td colspan=\"2\">\r\n                            "));
            System.Web.UI.WebControls.TextBox @__ctrl40 = this.@__BuildControlTextBox_PDT_FDev_Pin();
            @__parser.AddParsedSubObject(@__ctrl40);
            // Closes the last cell, row and the table itself; without this literal, the td, tr and
            // table tags opened earlier would remain unclosed in the output.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        </td>\r\n                    </tr>\r\n                </table>\r\n            "));
        }
        
        /// <summary>
        /// Builds the second row control, whose content is the table template. It follows the same
        /// steps as ConfigRowDesc: Content first, then InitializeAsUserControl with this control's
        /// Page, then ID, then a Title read from the POSITION resource key.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx @__BuildControlConfigRowPosition() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowPosition = @__ctrl;
            // Only the delegate is stored here. The table's labels and text boxes are not assigned
            // by this class until the row instantiates this template, so code that reads those
            // members before then does not see controls created here.
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control4));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowPosition";
            // A null value under POSITION becomes an empty title through Convert.ToString rather
            // than a null Title.
            @__ctrl.Title = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "POSITION"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Content template of the tab control. It places ConfigRowDesc and then ConfigRowPosition
        /// between whitespace literals, so the description row renders above the position row. Each
        /// invocation builds both rows anew, each with its own content template, and reassigns both
        /// inherited row members.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control2(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            // Built and added before the position row; swapping these two calls swaps the order of
            // the rows on the page.
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl1 = this.@__BuildControlConfigRowDesc();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl2 = this.@__BuildControlConfigRowPosition();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
        }
        
        /// <summary>
        /// Builds the outermost tab control, which gets its content from __BuildControl__control2.
        /// Its Tab and Title both come from global resources, and InitializeAsUserControl receives
        /// this control's Page, so the tab and every control below it belong to the same page.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configtabcontrol_ascx @__BuildControlConfigTabFunctionDesc() {
            global::ASP.usercontrols_config_configtabcontrol_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                // A registered activator must return a usercontrols_config_configtabcontrol_ascx
                // here; anything else fails the cast or the next member access.
                @__ctrl = ((global::ASP.usercontrols_config_configtabcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configtabcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configtabcontrol_ascx();
            }
            this.ConfigTabFunctionDesc = @__ctrl;
            // Content is assigned before InitializeAsUserControl, as with both rows, so the tab
            // already holds its template when it is initialized.
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control2));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigTabFunctionDesc";
            // Tab and Title use two separate keys, CONFIG_DESCRIPTION_TAB and
            // CONFIG_DESCRIPTION_SETTINGS; each null value becomes an empty string independently.
            @__ctrl.Tab = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_DESCRIPTION_TAB"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Title = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_DESCRIPTION_SETTINGS"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Adds the tab control as the only direct child of this control. The tab is fully built
        /// first, with its Content template attached but not yet run, and only then passed to
        /// AddParsedSubObject. FrameworkInitialize always passes this instance as the parameter, so
        /// the parameter and this are the same object.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlTree(global::ASP.usercontrols_config_configtabfunctiondescriptioncontrol_ascx @__ctrl) {
            global::ASP.usercontrols_config_configtabcontrol_ascx @__ctrl1 = this.@__BuildControlConfigTabFunctionDesc();
            // The parser accessor is taken on the parameter, so the tab becomes a child of
            // whatever control is passed in; with the call in FrameworkInitialize that is this
            // instance.
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(@__ctrl1);
        }
        
        /// <summary>
        /// Prepares this control's own tree in three ordered steps: the base initialization, then
        /// the shared string resource, then the control tree. It hands over the resource loaded by
        /// the first constructor before any child is built, so tree building always runs with the
        /// pointer already set.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            // Runs first so the base class finishes its own initialization before this class adds
            // any children.
            base.FrameworkInitialize();
            // The static resource has already been read by the constructor of the first instance,
            // so every instance passes the same object here.
            this.SetStringResourcePointer(global::ASP.usercontrols_config_configtabfunctiondescriptioncontrol_ascx.@__stringResource, 0);
            // Building the tree last means the tab, both rows and their templates are attached
            // only after the base and resource setup above have completed.
            this.@__BuildControlTree(this);
        }
    }
}
