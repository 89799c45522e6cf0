/*
 * Builds the fixed control tree for the alarm-zone connection control on top of
 * UserControls_Config_ConnectToAlarmZoneControl. FrameworkInitialize adds one conditional
 * UpdatePanel whose content template creates two divs: DivConnect, with a prefix label, a one-row
 * zone list and a connect button, and DivAlreadyConnected, with a status label. Each builder
 * stores its control in the matching protected field of the base class, which is how Page_Load,
 * InitAlarmZones and ButtonConnect_Click reach these controls. A static string resource is read by
 * the first instance and attached in FrameworkInitialize before the tree is built.
 */
namespace ASP {
    

    /// <summary>
    /// usercontrols_config_connecttoalarmzonecontrol_ascx 的摘要描述
    /// </summary>
    public class usercontrols_config_connecttoalarmzonecontrol_ascx : global::UserControls_Config_ConnectToAlarmZoneControl {
        
        /// <summary>
        /// Set once the string resource has been read, so later instances skip the read; shared by
        /// all instances of this class.
        /// </summary>
        private static bool @__initialized;
        
        /// <summary>
        /// Resource block read through ReadStringResource and handed to SetStringResourcePointer
        /// for every instance.
        /// </summary>
        private static object @__stringResource;
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public usercontrols_config_connecttoalarmzonecontrol_ascx() {
            this.AppRelativeVirtualPath = "~/UserControls/Config/ConnectToAlarmZoneControl.ascx";
            // Only the first instance reads the resource; after that the static flag stops every
            // later constructor from reading it again.
            if ((global::ASP.usercontrols_config_connecttoalarmzonecontrol_ascx.@__initialized == false)) {
                global::ASP.usercontrols_config_connecttoalarmzonecontrol_ascx.@__stringResource = this.ReadStringResource();
                global::ASP.usercontrols_config_connecttoalarmzonecontrol_ascx.@__initialized = true;
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControlLabelPrefix() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            // When WebObjectActivator is set, the label is requested from it as a service,
            // otherwise it is created directly; every activator-based builder below makes the same
            // choice.
            global::System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(@__activator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            // Assigning the base-class field here is what lets Page_Load set LabelPrefix.Text.
            this.LabelPrefix = @__ctrl;
            // The page's stylesheet skin is applied before the ID and other properties are set, so
            // any property assigned afterwards overrides the skin's value.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "LabelPrefix";
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListBox @__BuildControlListBoxAlarmZones() {
            global::System.Web.UI.WebControls.ListBox @__ctrl;
            global::System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.ListBox)(@__activator.GetService(typeof(global::System.Web.UI.WebControls.ListBox))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            }
            // The base class fills this list in InitAlarmZones and reads its SelectedValue when
            // the connect button is clicked.
            this.ListBoxAlarmZones = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "ListBoxAlarmZones";
            // One visible row with Single selection means SelectedValue names at most one zone,
            // which ButtonConnect_Click relies on.
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = global::System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.Width = new global::System.Web.UI.WebControls.Unit(200, global::System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_button_ascx @__BuildControlButtonConnect() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            global::System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(@__activator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            this.ButtonConnect = @__ctrl;
            global::System.Web.UI.UserControl @__targetUserControl1 = ((global::System.Web.UI.UserControl)(@__ctrl));
            // The nested user control is initialized against the hosting page before its ID and
            // properties are set.
            @__targetUserControl1.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonConnect";
            @__ctrl.Width = 100;
            @__ctrl.Height = 40;
            // Convert.ToString turns a missing resource, which comes back as null, into an empty
            // string, so the button shows no caption instead of failing.
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "BUTTON_CONNECT"), System.Globalization.CultureInfo.CurrentCulture);
            // Clicks go to the base-class handler, which writes the AlarmSectionSet commands and
            // redirects.
            @__ctrl.Click += new global::System.EventHandler(this.ButtonConnect_Click);
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlDivConnect() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            // This div is created directly rather than through the activator, and setting
            // TemplateControl ties it to this control.
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.DivConnect = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "DivConnect";
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "padding-top:10px;clear:both");
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            // Literal markup and built controls are added in source order: a left-floated div
            // holding the prefix label, a line break and the zone list, then a right-floated div
            // holding the connect button.
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        <div style=\"float:left\">\r\n            "));
            global::System.Web.UI.WebControls.Label @__ctrl1 = this.@__BuildControlLabelPrefix();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("<br />\r\n            "));
            global::System.Web.UI.WebControls.ListBox @__ctrl2 = this.@__BuildControlListBoxAlarmZones();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        </div>\r\n        <div style=\"float:right\">\r\n            "));
            global::ASP.usercontrols_button_ascx @__ctrl3 = this.@__BuildControlButtonConnect();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        </div>\r\n    "));
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControlLabelAlreadyConnected() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            global::System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(@__activator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            this.LabelAlreadyConnected = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "LabelAlreadyConnected";
            // This resource text remains the label's content for house bases that are not of the
            // Alarm type, because Page_Load replaces it only on its Alarm branch.
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_ALARM_ZONE_MSG_ALREADY_CONNECTED"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlDivAlreadyConnected() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.DivAlreadyConnected = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "DivAlreadyConnected";
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "padding-top:10px;padding-bottom:10px;clear:both");
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        "));
            global::System.Web.UI.WebControls.Label @__ctrl1 = this.@__BuildControlLabelAlreadyConnected();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n    "));
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control3(global::System.Web.UI.Control @__ctrl) {
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n    "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl1 = this.@__BuildControlDivConnect();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n    "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl2 = this.@__BuildControlDivAlreadyConnected();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n"));
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.UpdatePanel @__BuildControl__control2() {
            global::System.Web.UI.UpdatePanel @__ctrl;
            global::System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::System.Web.UI.UpdatePanel)(@__activator.GetService(typeof(global::System.Web.UI.UpdatePanel))));
            }
            else {
                @__ctrl = new global::System.Web.UI.UpdatePanel();
            }
            // The panel content is built through this template delegate, so the div, label, list
            // and button fields are set only once the panel instantiates the template.
            @__ctrl.ContentTemplate = new global::System.Web.UI.CompiledTemplateBuilder(new global::System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control3));
            // In Conditional mode the panel refreshes on asynchronous postbacks only when its own
            // contents trigger it or Update is called.
            @__ctrl.UpdateMode = global::System.Web.UI.UpdatePanelUpdateMode.Conditional;
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlTree(global::ASP.usercontrols_config_connecttoalarmzonecontrol_ascx @__ctrl) {
            // The UpdatePanel becomes the only direct child of this control.
            global::System.Web.UI.UpdatePanel @__ctrl1 = this.@__BuildControl__control2();
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(@__ctrl1);
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            // Base initialization runs first, then the cached resource is attached at offset 0,
            // and only then is the tree built, so every instance works from the same resource
            // block.
            base.FrameworkInitialize();
            this.SetStringResourcePointer(global::ASP.usercontrols_config_connecttoalarmzonecontrol_ascx.@__stringResource, 0);
            this.@__BuildControlTree(this);
        }
    }
}
