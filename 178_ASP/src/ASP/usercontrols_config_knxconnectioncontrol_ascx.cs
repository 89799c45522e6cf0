/*
 * Builds the server-side control tree for a KNX connection settings control. At the top is a
 * one-row drop-down with four connection choices, followed by four server-side div panels of
 * labeled sub-rows that hold text boxes, list boxes and a bool control. FrameworkInitialize drives
 * construction: it points the control at a string resource shared by every instance, then runs
 * __BuildControlTree, which calls one builder per top-level element in markup order, and each
 * builder calls the builders of its own children. Every builder stores the new control in a field
 * of the base class, so base-class code reaches each input through that field. Inputs inside
 * sub-rows are not added directly; they are created by template methods that run when each sub-row
 * instantiates its Content template, while changing the drop-down posts back at once and raises
 * ListBoxConnectionType_OnSelectedIndexChanged.
 */
namespace ASP {
    using System;
    using System.Web;
    using System.Web.UI;
    using System.Web.UI.HtmlControls;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;
    using Debug=System.Diagnostics.DebuggerNonUserCodeAttribute;
    
    
    /// <summary>
    /// Derives from UserControls_Config_KnxConnectionControl and declares none of the fields it
    /// fills, such as ListBoxConnectionType, DivIp or TextBoxIpPort, nor the selection handler it
    /// attaches, so all of those come from that base type; this class only creates, configures and
    /// links the instances in a fixed order.
    /// </summary>
    public class usercontrols_config_knxconnectioncontrol_ascx : UserControls_Config_KnxConnectionControl {
        /// <summary>
        /// Static, so one value is shared by every instance of this control in the application
        /// domain; it becomes true after the first constructor has read the string resource, and
        /// later constructors skip that read.
        /// </summary>
        private static bool __initialized;
        /// <summary>
        /// Holds whatever ReadStringResource returned on the first construction; it is typed as
        /// object and is only passed on, unchanged, to SetStringResourcePointer in
        /// FrameworkInitialize, so every instance points at the same cached object.
        /// </summary>
        private static object __stringResource;
        
        /// <summary>
        /// Debug is an alias for DebuggerNonUserCodeAttribute, so a debugger with Just My Code
        /// enabled steps over this constructor and over every builder below that carries the same
        /// attribute.
        /// </summary>
        [Debug()]
        public usercontrols_config_knxconnectioncontrol_ascx() {
            // Records the control's application-relative location; a TemplateControl uses this
            // path when it resolves relative URLs and file paths for the controls it contains, so
            // it is set before any child control is created.
            this.AppRelativeVirtualPath = "~/UserControls/Config/KnxConnectionControl.ascx";
            // Only the first instance calls ReadStringResource; every later instance sees the flag
            // already set and reuses the cached object instead of reading it again.
            if ((global::ASP.usercontrols_config_knxconnectioncontrol_ascx.__initialized == false)) {
                global::ASP.usercontrols_config_knxconnectioncontrol_ascx.__stringResource = this.ReadStringResource();
                // The flag is set only after the resource object has been stored in the line
                // above, so within this sequence a true flag means __stringResource has already
                // been assigned.
                global::ASP.usercontrols_config_knxconnectioncontrol_ascx.__initialized = true;
            }
        }
        
        /// <summary>
        /// Creates the first connection choice. Its Value is a fixed GUID string, which is what
        /// SelectedValue returns when this entry is picked, and its Text comes from the global
        /// resource file named Resource under the key CONFIG_KNX_CHOICE_KNXnet_IP, so the label
        /// follows the current request's culture.
        /// </summary>
        [Debug()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control3() {
            System.Web.UI.WebControls.ListItem __ctrl;
            __ctrl = new System.Web.UI.WebControls.ListItem();
            __ctrl.Value = "13bec8e3-969d-4604-83f4-5ebf418e54f6";
            // Convert.ToString turns a null resource result into an empty string, so when the
            // lookup yields null the entry shows a blank label and no exception is raised at this
            // point.
            __ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_KNX_CHOICE_KNXnet_IP"), System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }

        /// <summary>
        /// Second choice, added at index 1. It follows the same pattern as the first, with its own
        /// GUID Value and a label from the CHOICE_USB key.
        /// </summary>
        [Debug()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control4() {
            System.Web.UI.WebControls.ListItem __ctrl;
            __ctrl = new System.Web.UI.WebControls.ListItem();
            __ctrl.Value = "273a2b65-f373-417d-8ab9-cc4399d6cc12";
            __ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CHOICE_USB"), System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }

        /// <summary>
        /// Third choice, added at index 2, with a GUID Value and a label from
        /// CONFIG_KNX_CHOICE_KNXnet_IP_ROUTING.
        /// </summary>
        [Debug()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control5() {
            System.Web.UI.WebControls.ListItem __ctrl;
            __ctrl = new System.Web.UI.WebControls.ListItem();
            __ctrl.Value = "1c5936c7-157a-4be5-80b0-32d349a095b6";
            __ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_KNX_CHOICE_KNXnet_IP_ROUTING"), System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }

        /// <summary>
        /// Fourth and last choice, added at index 3 and labeled from CHOICE_INDIVIDUAL; unlike the
        /// other three entries, its Value is not a GUID string.
        /// </summary>
        [Debug()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control6() {
            System.Web.UI.WebControls.ListItem __ctrl;
            __ctrl = new System.Web.UI.WebControls.ListItem();
            __ctrl.Value = "";
            __ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CHOICE_INDIVIDUAL"), System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }

        /// <summary>
        /// Fills the drop-down's item collection in a fixed order, so each index maps to one
        /// choice: 0 is the CONFIG_KNX_CHOICE_KNXnet_IP entry, 1 is CHOICE_USB, 2 is
        /// CONFIG_KNX_CHOICE_KNXnet_IP_ROUTING and 3 is CHOICE_INDIVIDUAL. For example,
        /// SelectedIndex 2 selects the routing entry. Inserting a new choice in the middle shifts
        /// every later index, so any code that compares indices has to change with it.
        /// </summary>
        [Debug()]
        private void __BuildControl__control2(System.Web.UI.WebControls.ListItemCollection __ctrl) {
            System.Web.UI.WebControls.ListItem __ctrl1;
            __ctrl1 = this.__BuildControl__control3();
            __ctrl.Add(__ctrl1);
            System.Web.UI.WebControls.ListItem __ctrl2;
            __ctrl2 = this.__BuildControl__control4();
            __ctrl.Add(__ctrl2);
            System.Web.UI.WebControls.ListItem __ctrl3;
            __ctrl3 = this.__BuildControl__control5();
            __ctrl.Add(__ctrl3);
            System.Web.UI.WebControls.ListItem __ctrl4;
            __ctrl4 = this.__BuildControl__control6();
            __ctrl.Add(__ctrl4);
        }

        /// <summary>
        /// Builds the connection-type drop-down that sits above the four panels. It is the only
        /// control in this tree that posts back by itself and has an event handler attached.
        /// </summary>
        [Debug()]
        private System.Web.UI.WebControls.ListBox __BuildControlListBoxConnectionType() {
            System.Web.UI.WebControls.ListBox __ctrl;
            // When a WebObjectActivator service provider is registered, the instance is requested
            // from it, so the provider can supply or wrap the control. The result is cast
            // directly, which means the provider must return a ListBox; with no provider
            // registered, the list box is simply constructed.
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                __ctrl = ((System.Web.UI.WebControls.ListBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.ListBox))));
            }
            else {
                __ctrl = new System.Web.UI.WebControls.ListBox();
            }
            // The field is assigned before any property is set, so the base class holds the very
            // instance that goes into the tree and later receives the items and the handler.
            this.ListBoxConnectionType = __ctrl;
            // The page's stylesheet theme skin is applied first, and every property set on the
            // following lines then overrides the skin's value for that property; calling this
            // after the settings would let the skin overwrite them.
            __ctrl.ApplyStyleSheetSkin(this.Page);
            __ctrl.ID = "ListBoxConnectionType";
            // One visible row combined with single selection makes the browser render a drop-down
            // select instead of a scrolling multi-row list.
            __ctrl.Rows = 1;
            __ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            __ctrl.Width = new System.Web.UI.WebControls.Unit(200, System.Web.UI.WebControls.UnitType.Pixel);
            // Each change of selection submits the form immediately, which is what lets
            // SelectedIndexChanged run on the server without a separate submit button.
            __ctrl.AutoPostBack = true;
            // The four choices are added after the layout properties and before the handler is
            // attached; none of them is marked Selected here.
            this.__BuildControl__control2(__ctrl.Items);
            // The handler is inherited, since this class defines no such method. ASP.NET raises
            // the event while processing a postback when the posted selection differs from the one
            // saved in view state.
            __ctrl.SelectedIndexChanged += new System.EventHandler(this.ListBoxConnectionType_OnSelectedIndexChanged);
            return __ctrl;
        }
        
        /// <summary>
        /// Builds the IP name text box. No Width is set after the skin, so its width comes from the
        /// skin or the browser default.
        /// </summary>
        [Debug()]
        private System.Web.UI.WebControls.TextBox __BuildControlTextBoxIpName() {
            System.Web.UI.WebControls.TextBox __ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                __ctrl = ((System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                __ctrl = new System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxIpName = __ctrl;
            // Makes this user control the text box's containing template even though the box will
            // sit inside a sub-row's template container, so template-relative lookups on the box
            // go through this control.
            __ctrl.TemplateControl = this;
            __ctrl.ApplyStyleSheetSkin(this.Page);
            __ctrl.ID = "TextBoxIpName";
            return __ctrl;
        }
        
        /// <summary>
        /// Template body for the IP name sub-row: it adds a whitespace literal, the text box and
        /// another whitespace literal to whatever container the sub-row passes in. It rebuilds
        /// TextBoxIpName each time the template is instantiated, so the field refers to the text
        /// box from the latest instantiation.
        /// </summary>
        [Debug()]
        private void __BuildControl__control7(System.Web.UI.Control __ctrl) {
            // AddParsedSubObject is the same entry point used for child markup, so the receiving
            // container decides how each child is stored, usually by adding it to its Controls
            // collection.
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            System.Web.UI.WebControls.TextBox __ctrl1;
            __ctrl1 = this.__BuildControlTextBoxIpName();
            __parser.AddParsedSubObject(__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
        }
        
        /// <summary>
        /// Wraps the IP name text box in a labeled sub-row. The sub-row is requested by its derived
        /// ascx type but held as UserControls_Config_ConfigSubRowControl, and Content, Title and
        /// Subtitle are set through that base type.
        /// </summary>
        [Debug()]
        private UserControls_Config_ConfigSubRowControl __BuildControlSubRowIpName() {
            UserControls_Config_ConfigSubRowControl __ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                // The provider is asked for the ascx-derived type, not the base class, so any
                // object it returns must be castable to UserControls_Config_ConfigSubRowControl.
                __ctrl = ((UserControls_Config_ConfigSubRowControl)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                __ctrl = new usercontrols_config_configsubrowcontrol_ascx();
            }
            this.SubRowIpName = __ctrl;
            // Content is a compiled template that calls __BuildControl__control7 when it is
            // instantiated, so the text box is created only when the sub-row instantiates its
            // template, not while this method runs.
            __ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control7));
            ((System.Web.UI.UserControl)(__ctrl)).InitializeAsUserControl(this.Page);
            // The ID is assigned after InitializeAsUserControl has tied the sub-row to this.Page.
            __ctrl.ID = "SubRowIpName";
            // Title reads the Name key and Subtitle the OPTIONAL key; the address and port rows
            // below set no Subtitle, so only some rows in this panel carry that second label.
            __ctrl.Title = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "Name"), System.Globalization.CultureInfo.CurrentCulture);
            __ctrl.Subtitle = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "OPTIONAL"), System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        /// <summary>
        /// Builds the IP address text box with no explicit width.
        /// </summary>
        [Debug()]
        private System.Web.UI.WebControls.TextBox __BuildControlTextBoxIpAddress() {
            System.Web.UI.WebControls.TextBox __ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                __ctrl = ((System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                __ctrl = new System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxIpAddress = __ctrl;
            __ctrl.TemplateControl = this;
            __ctrl.ApplyStyleSheetSkin(this.Page);
            __ctrl.ID = "TextBoxIpAddress";
            return __ctrl;
        }
        
        /// <summary>
        /// Template body for the address sub-row; it places TextBoxIpAddress between two whitespace
        /// literals in the container it is given.
        /// </summary>
        [Debug()]
        private void __BuildControl__control8(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            System.Web.UI.WebControls.TextBox __ctrl1;
            __ctrl1 = this.__BuildControlTextBoxIpAddress();
            __parser.AddParsedSubObject(__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
        }
        
        /// <summary>
        /// Sub-row for the IP address, titled from IP_ADDRESS, with no subtitle and IsLastSubRow
        /// left unset.
        /// </summary>
        [Debug()]
        private UserControls_Config_ConfigSubRowControl __BuildControlSubRowIpAddress() {
            UserControls_Config_ConfigSubRowControl __ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                __ctrl = ((UserControls_Config_ConfigSubRowControl)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                __ctrl = new usercontrols_config_configsubrowcontrol_ascx();
            }
            this.SubRowIpAddress = __ctrl;
            __ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control8));
            ((System.Web.UI.UserControl)(__ctrl)).InitializeAsUserControl(this.Page);
            __ctrl.ID = "SubRowIpAddress";
            __ctrl.Title = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "IP_ADDRESS"), System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        /// <summary>
        /// Builds the IP port text box. Its 50-pixel width is set after the skin is applied, so it
        /// replaces any width the skin provides.
        /// </summary>
        [Debug()]
        private System.Web.UI.WebControls.TextBox __BuildControlTextBoxIpPort() {
            System.Web.UI.WebControls.TextBox __ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                __ctrl = ((System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                __ctrl = new System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxIpPort = __ctrl;
            __ctrl.TemplateControl = this;
            __ctrl.ApplyStyleSheetSkin(this.Page);
            __ctrl.ID = "TextBoxIpPort";
            __ctrl.Width = new System.Web.UI.WebControls.Unit(50, System.Web.UI.WebControls.UnitType.Pixel);
            return __ctrl;
        }
        
        /// <summary>
        /// Template body for the port sub-row, built the same way as the name and address bodies.
        /// </summary>
        [Debug()]
        private void __BuildControl__control9(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            System.Web.UI.WebControls.TextBox __ctrl1;
            __ctrl1 = this.__BuildControlTextBoxIpPort();
            __parser.AddParsedSubObject(__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
        }
        
        /// <summary>
        /// Port sub-row titled from PORT; like the address row, it has no subtitle.
        /// </summary>
        [Debug()]
        private UserControls_Config_ConfigSubRowControl __BuildControlSubRowIpPort() {
            UserControls_Config_ConfigSubRowControl __ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                __ctrl = ((UserControls_Config_ConfigSubRowControl)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                __ctrl = new usercontrols_config_configsubrowcontrol_ascx();
            }
            this.SubRowIpPort = __ctrl;
            __ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control9));
            ((System.Web.UI.UserControl)(__ctrl)).InitializeAsUserControl(this.Page);
            __ctrl.ID = "SubRowIpPort";
            __ctrl.Title = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "PORT"), System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        /// <summary>
        /// Builds the NAT bool control using the same choice between activator and direct
        /// construction as the other nested controls. It gets no Content because it holds no
        /// template, but InitializeAsUserControl still runs, so it is bound to the page before its
        /// ID is set.
        /// </summary>
        [Debug()]
        private UserControls_Config_BoolControl __BuildControlBoolIpNat() {
            UserControls_Config_BoolControl __ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                __ctrl = ((UserControls_Config_BoolControl)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_boolcontrol_ascx))));
            }
            else {
                __ctrl = new usercontrols_config_boolcontrol_ascx();
            }
            this.BoolIpNat = __ctrl;
            ((System.Web.UI.UserControl)(__ctrl)).InitializeAsUserControl(this.Page);
            __ctrl.ID = "BoolIpNat";
            return __ctrl;
        }
        
        /// <summary>
        /// Template body for the NAT sub-row; it holds the bool control instead of a text box.
        /// </summary>
        [Debug()]
        private void __BuildControl__control10(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            UserControls_Config_BoolControl __ctrl1;
            __ctrl1 = this.__BuildControlBoolIpNat();
            __parser.AddParsedSubObject(__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
        }
        
        /// <summary>
        /// NAT sub-row, titled from CONFIG_CONNECTION_NAT.
        /// </summary>
        [Debug()]
        private UserControls_Config_ConfigSubRowControl __BuildControlSubRowIpNat() {
            UserControls_Config_ConfigSubRowControl __ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                __ctrl = ((UserControls_Config_ConfigSubRowControl)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                __ctrl = new usercontrols_config_configsubrowcontrol_ascx();
            }
            this.SubRowIpNat = __ctrl;
            __ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control10));
            ((System.Web.UI.UserControl)(__ctrl)).InitializeAsUserControl(this.Page);
            __ctrl.ID = "SubRowIpNat";
            // IsLastSubRow is true on the final row of each panel: here in DivIp, and on
            // ConfigSubRowUSBPhysAddr, ConfigSubRowIpPhysAdd and
            // ConfigSubRowCustomConnectionParameter, the last rows of the other three panels.
            __ctrl.IsLastSubRow = true;
            __ctrl.Title = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_CONNECTION_NAT"), System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        /// <summary>
        /// Builds the DivIp panel as an HtmlGenericControl so that its attributes and visibility
        /// can be changed from code through the DivIp field. Unlike the inputs, it is always
        /// constructed directly and never requested from the activator. Its rows are added in
        /// display order: name, address, port, NAT.
        /// </summary>
        [Debug()]
        private System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlDivIp() {
            System.Web.UI.HtmlControls.HtmlGenericControl __ctrl;
            __ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.DivIp = __ctrl;
            __ctrl.ID = "DivIp";
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            // These literals carry the whitespace between rows, so the rendered HTML keeps the
            // same line breaks and indentation.
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            UserControls_Config_ConfigSubRowControl __ctrl1;
            __ctrl1 = this.__BuildControlSubRowIpName();
            __parser.AddParsedSubObject(__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            UserControls_Config_ConfigSubRowControl __ctrl2;
            __ctrl2 = this.__BuildControlSubRowIpAddress();
            __parser.AddParsedSubObject(__ctrl2);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            UserControls_Config_ConfigSubRowControl __ctrl3;
            __ctrl3 = this.__BuildControlSubRowIpPort();
            __parser.AddParsedSubObject(__ctrl3);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            UserControls_Config_ConfigSubRowControl __ctrl4;
            __ctrl4 = this.__BuildControlSubRowIpNat();
            __parser.AddParsedSubObject(__ctrl4);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
            return __ctrl;
        }

        /// <summary>
        /// Builds the USB device list as a one-row, single-select drop-down 250 pixels wide. Unlike
        /// the device-number list below, no items are added to it while the tree is built.
        /// </summary>
        [Debug()]
        private System.Web.UI.WebControls.ListBox __BuildControlListBoxUsbDevices() {
            System.Web.UI.WebControls.ListBox __ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                __ctrl = ((System.Web.UI.WebControls.ListBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.ListBox))));
            }
            else {
                __ctrl = new System.Web.UI.WebControls.ListBox();
            }
            this.ListBoxUsbDevices = __ctrl;
            __ctrl.TemplateControl = this;
            __ctrl.ApplyStyleSheetSkin(this.Page);
            __ctrl.ID = "ListBoxUsbDevices";
            __ctrl.Rows = 1;
            __ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            __ctrl.Width = new System.Web.UI.WebControls.Unit(250, System.Web.UI.WebControls.UnitType.Pixel);
            return __ctrl;
        }
        
        /// <summary>
        /// Template body for the USB device sub-row; it places ListBoxUsbDevices in the sub-row's
        /// container.
        /// </summary>
        [Debug()]
        private void __BuildControl__control11(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            System.Web.UI.WebControls.ListBox __ctrl1;
            __ctrl1 = this.__BuildControlListBoxUsbDevices();
            __parser.AddParsedSubObject(__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
        }
        
        /// <summary>
        /// Sub-row for the USB device list, titled from CONFIG_CONNECTION_USB_CONNECTION, with no
        /// subtitle.
        /// </summary>
        [Debug()]
        private UserControls_Config_ConfigSubRowControl __BuildControlConfigSubRowUsbDevices() {
            UserControls_Config_ConfigSubRowControl __ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                __ctrl = ((UserControls_Config_ConfigSubRowControl)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                __ctrl = new usercontrols_config_configsubrowcontrol_ascx();
            }
            this.ConfigSubRowUsbDevices = __ctrl;
            __ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control11));
            ((System.Web.UI.UserControl)(__ctrl)).InitializeAsUserControl(this.Page);
            __ctrl.ID = "ConfigSubRowUsbDevices";
            __ctrl.Title = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_CONNECTION_USB_CONNECTION"), System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }

        /// <summary>
        /// First of ten device-number items. Only Value is set, and a ListItem whose Text is unset
        /// returns its Value as Text, so this entry displays as 0.
        /// </summary>
        [Debug()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control14() {
            System.Web.UI.WebControls.ListItem __ctrl;
            __ctrl = new System.Web.UI.WebControls.ListItem();
            __ctrl.Value = "0";
            return __ctrl;
        }

        /// <summary>
        /// Second device-number item, with value and displayed text 1.
        /// </summary>
        [Debug()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control15() {
            System.Web.UI.WebControls.ListItem __ctrl;
            __ctrl = new System.Web.UI.WebControls.ListItem();
            __ctrl.Value = "1";
            return __ctrl;
        }

        [Debug()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control16() {
            System.Web.UI.WebControls.ListItem __ctrl;
            __ctrl = new System.Web.UI.WebControls.ListItem();
            __ctrl.Value = "2";
            return __ctrl;
        }

        [Debug()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control17() {
            System.Web.UI.WebControls.ListItem __ctrl;
            __ctrl = new System.Web.UI.WebControls.ListItem();
            __ctrl.Value = "3";
            return __ctrl;
        }

        [Debug()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control18() {
            System.Web.UI.WebControls.ListItem __ctrl;
            __ctrl = new System.Web.UI.WebControls.ListItem();
            __ctrl.Value = "4";
            return __ctrl;
        }

        [Debug()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control19() {
            System.Web.UI.WebControls.ListItem __ctrl;
            __ctrl = new System.Web.UI.WebControls.ListItem();
            __ctrl.Value = "5";
            return __ctrl;
        }

        [Debug()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control20() {
            System.Web.UI.WebControls.ListItem __ctrl;
            __ctrl = new System.Web.UI.WebControls.ListItem();
            __ctrl.Value = "6";
            return __ctrl;
        }

        [Debug()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control21() {
            System.Web.UI.WebControls.ListItem __ctrl;
            __ctrl = new System.Web.UI.WebControls.ListItem();
            __ctrl.Value = "7";
            return __ctrl;
        }

        [Debug()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control22() {
            System.Web.UI.WebControls.ListItem __ctrl;
            __ctrl = new System.Web.UI.WebControls.ListItem();
            __ctrl.Value = "8";
            return __ctrl;
        }

        [Debug()]
        private System.Web.UI.WebControls.ListItem __BuildControl__control23() {
            System.Web.UI.WebControls.ListItem __ctrl;
            __ctrl = new System.Web.UI.WebControls.ListItem();
            // Last device-number item, with value 9, so the list covers 0 through 9 for ten
            // entries in all.
            __ctrl.Value = "9";
            return __ctrl;
        }
        
        /// <summary>
        /// Adds the ten number items in ascending order, so each item's index equals its numeric
        /// value; for example, SelectedIndex 4 gives SelectedValue "4". A number outside 0 to 9
        /// cannot be picked from this list.
        /// </summary>
        [Debug()]
        private void __BuildControl__control13(System.Web.UI.WebControls.ListItemCollection __ctrl) {
            System.Web.UI.WebControls.ListItem __ctrl1;
            __ctrl1 = this.__BuildControl__control14();
            __ctrl.Add(__ctrl1);
            System.Web.UI.WebControls.ListItem __ctrl2;
            __ctrl2 = this.__BuildControl__control15();
            __ctrl.Add(__ctrl2);
            System.Web.UI.WebControls.ListItem __ctrl3;
            __ctrl3 = this.__BuildControl__control16();
            __ctrl.Add(__ctrl3);
            System.Web.UI.WebControls.ListItem __ctrl4;
            __ctrl4 = this.__BuildControl__control17();
            __ctrl.Add(__ctrl4);
            System.Web.UI.WebControls.ListItem __ctrl5;
            __ctrl5 = this.__BuildControl__control18();
            __ctrl.Add(__ctrl5);
            System.Web.UI.WebControls.ListItem __ctrl6;
            __ctrl6 = this.__BuildControl__control19();
            __ctrl.Add(__ctrl6);
            System.Web.UI.WebControls.ListItem __ctrl7;
            __ctrl7 = this.__BuildControl__control20();
            __ctrl.Add(__ctrl7);
            System.Web.UI.WebControls.ListItem __ctrl8;
            __ctrl8 = this.__BuildControl__control21();
            __ctrl.Add(__ctrl8);
            System.Web.UI.WebControls.ListItem __ctrl9;
            __ctrl9 = this.__BuildControl__control22();
            __ctrl.Add(__ctrl9);
            System.Web.UI.WebControls.ListItem __ctrl10;
            __ctrl10 = this.__BuildControl__control23();
            __ctrl.Add(__ctrl10);
        }
        
        /// <summary>
        /// Builds the device-number drop-down, 50 pixels wide, and fills it with the ten items
        /// above; none of them is marked Selected here.
        /// </summary>
        [Debug()]
        private System.Web.UI.WebControls.ListBox __BuildControlListBoxUsbDeviceNumber() {
            System.Web.UI.WebControls.ListBox __ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                __ctrl = ((System.Web.UI.WebControls.ListBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.ListBox))));
            }
            else {
                __ctrl = new System.Web.UI.WebControls.ListBox();
            }
            this.ListBoxUsbDeviceNumber = __ctrl;
            __ctrl.TemplateControl = this;
            __ctrl.ApplyStyleSheetSkin(this.Page);
            __ctrl.ID = "ListBoxUsbDeviceNumber";
            __ctrl.Rows = 1;
            __ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            __ctrl.Width = new System.Web.UI.WebControls.Unit(50, System.Web.UI.WebControls.UnitType.Pixel);
            this.__BuildControl__control13(__ctrl.Items);
            return __ctrl;
        }
        
        /// <summary>
        /// Template body for the device-number sub-row.
        /// </summary>
        [Debug()]
        private void __BuildControl__control12(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            System.Web.UI.WebControls.ListBox __ctrl1;
            __ctrl1 = this.__BuildControlListBoxUsbDeviceNumber();
            __parser.AddParsedSubObject(__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
        }
        
        /// <summary>
        /// Device-number sub-row titled from DEVICE with the OPTIONAL subtitle.
        /// </summary>
        [Debug()]
        private UserControls_Config_ConfigSubRowControl __BuildControlConfigSubRowUsbDeviceNumber() {
            UserControls_Config_ConfigSubRowControl __ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                __ctrl = ((UserControls_Config_ConfigSubRowControl)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                __ctrl = new usercontrols_config_configsubrowcontrol_ascx();
            }
            this.ConfigSubRowUsbDeviceNumber = __ctrl;
            __ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control12));
            ((System.Web.UI.UserControl)(__ctrl)).InitializeAsUserControl(this.Page);
            __ctrl.ID = "ConfigSubRowUsbDeviceNumber";
            // Set explicitly to false because the physical address row still follows it inside
            // DivUsb.
            __ctrl.IsLastSubRow = false;
            __ctrl.Title = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "DEVICE"), System.Globalization.CultureInfo.CurrentCulture);
            __ctrl.Subtitle = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "OPTIONAL"), System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        /// <summary>
        /// Builds the USB physical address text box, 75 pixels wide, the same width as the physical
        /// address box in the routing panel.
        /// </summary>
        [Debug()]
        private System.Web.UI.WebControls.TextBox __BuildControlTextBoxUSBPhysAddr() {
            System.Web.UI.WebControls.TextBox __ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                __ctrl = ((System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                __ctrl = new System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxUSBPhysAddr = __ctrl;
            __ctrl.TemplateControl = this;
            __ctrl.ApplyStyleSheetSkin(this.Page);
            __ctrl.ID = "TextBoxUSBPhysAddr";
            __ctrl.Width = new System.Web.UI.WebControls.Unit(75, System.Web.UI.WebControls.UnitType.Pixel);
            return __ctrl;
        }
        
        /// <summary>
        /// Template body for the USB physical address row; its leading literal is indented further
        /// than in the other bodies, which only changes the rendered whitespace.
        /// </summary>
        [Debug()]
        private void __BuildControl__control24(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n              "));
            System.Web.UI.WebControls.TextBox __ctrl1;
            __ctrl1 = this.__BuildControlTextBoxUSBPhysAddr();
            __parser.AddParsedSubObject(__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
        }
        
        /// <summary>
        /// Physical address row, the last row in DivUsb, titled from
        /// Config_Interface_Physical_Address with the OPTIONAL subtitle.
        /// </summary>
        [Debug()]
        private UserControls_Config_ConfigSubRowControl __BuildControlConfigSubRowUSBPhysAddr() {
            UserControls_Config_ConfigSubRowControl __ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                __ctrl = ((UserControls_Config_ConfigSubRowControl)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                __ctrl = new usercontrols_config_configsubrowcontrol_ascx();
            }
            this.ConfigSubRowUSBPhysAddr = __ctrl;
            __ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control24));
            ((System.Web.UI.UserControl)(__ctrl)).InitializeAsUserControl(this.Page);
            __ctrl.ID = "ConfigSubRowUSBPhysAddr";
            __ctrl.IsLastSubRow = true;
            __ctrl.Title = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "Config_Interface_Physical_Address"), System.Globalization.CultureInfo.CurrentCulture);
            __ctrl.Subtitle = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "OPTIONAL"), System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        /// <summary>
        /// Builds DivUsb with three rows in order: device list, device number and physical address.
        /// </summary>
        [Debug()]
        private System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlDivUsb() {
            System.Web.UI.HtmlControls.HtmlGenericControl __ctrl;
            __ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.DivUsb = __ctrl;
            __ctrl.ID = "DivUsb";
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            UserControls_Config_ConfigSubRowControl __ctrl1;
            __ctrl1 = this.__BuildControlConfigSubRowUsbDevices();
            __parser.AddParsedSubObject(__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            UserControls_Config_ConfigSubRowControl __ctrl2;
            __ctrl2 = this.__BuildControlConfigSubRowUsbDeviceNumber();
            __parser.AddParsedSubObject(__ctrl2);
            // This literal also carries a blank line, which is copied as is into the output and
            // has no effect on any control.
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    \r\n      "));
            UserControls_Config_ConfigSubRowControl __ctrl3;
            __ctrl3 = this.__BuildControlConfigSubRowUSBPhysAddr();
            __parser.AddParsedSubObject(__ctrl3);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
            return __ctrl;
        }

        /// <summary>
        /// Builds the network-interface list for the routing panel, a one-row single-select
        /// drop-down 250 pixels wide with no items added here.
        /// </summary>
        [Debug()]
        private System.Web.UI.WebControls.ListBox __BuildControlListBoxIpRoutingNic() {
            System.Web.UI.WebControls.ListBox __ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                __ctrl = ((System.Web.UI.WebControls.ListBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.ListBox))));
            }
            else {
                __ctrl = new System.Web.UI.WebControls.ListBox();
            }
            this.ListBoxIpRoutingNic = __ctrl;
            __ctrl.TemplateControl = this;
            __ctrl.ApplyStyleSheetSkin(this.Page);
            __ctrl.ID = "ListBoxIpRoutingNic";
            __ctrl.Rows = 1;
            __ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            __ctrl.Width = new System.Web.UI.WebControls.Unit(250, System.Web.UI.WebControls.UnitType.Pixel);
            return __ctrl;
        }
        
        /// <summary>
        /// Template body for the network-interface sub-row.
        /// </summary>
        [Debug()]
        private void __BuildControl__control25(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            System.Web.UI.WebControls.ListBox __ctrl1;
            __ctrl1 = this.__BuildControlListBoxIpRoutingNic();
            __parser.AddParsedSubObject(__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
        }
        
        /// <summary>
        /// Network-interface sub-row titled from CONFIG_CONNECTION_NIC, the first row of
        /// DivIpRouting.
        /// </summary>
        [Debug()]
        private UserControls_Config_ConfigSubRowControl __BuildControlConfigSubRowIpRoutingNic() {
            UserControls_Config_ConfigSubRowControl __ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                __ctrl = ((UserControls_Config_ConfigSubRowControl)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                __ctrl = new usercontrols_config_configsubrowcontrol_ascx();
            }
            this.ConfigSubRowIpRoutingNic = __ctrl;
            __ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control25));
            ((System.Web.UI.UserControl)(__ctrl)).InitializeAsUserControl(this.Page);
            __ctrl.ID = "ConfigSubRowIpRoutingNic";
            __ctrl.Title = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_CONNECTION_NIC"), System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        /// <summary>
        /// Builds the routing name text box with no explicit width.
        /// </summary>
        [Debug()]
        private System.Web.UI.WebControls.TextBox __BuildControlTextBoxIpRoutingName() {
            System.Web.UI.WebControls.TextBox __ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                __ctrl = ((System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                __ctrl = new System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxIpRoutingName = __ctrl;
            __ctrl.TemplateControl = this;
            __ctrl.ApplyStyleSheetSkin(this.Page);
            __ctrl.ID = "TextBoxIpRoutingName";
            return __ctrl;
        }
        
        /// <summary>
        /// Template body for the routing name row.
        /// </summary>
        [Debug()]
        private void __BuildControl__control26(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            System.Web.UI.WebControls.TextBox __ctrl1;
            __ctrl1 = this.__BuildControlTextBoxIpRoutingName();
            __parser.AddParsedSubObject(__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
        }
        
        /// <summary>
        /// Routing name row; it reuses the Name title and OPTIONAL subtitle keys of the IP name
        /// row, so both panels show the same labels.
        /// </summary>
        [Debug()]
        private UserControls_Config_ConfigSubRowControl __BuildControlConfigSubRowIpRoutingName() {
            UserControls_Config_ConfigSubRowControl __ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                __ctrl = ((UserControls_Config_ConfigSubRowControl)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                __ctrl = new usercontrols_config_configsubrowcontrol_ascx();
            }
            this.ConfigSubRowIpRoutingName = __ctrl;
            __ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control26));
            ((System.Web.UI.UserControl)(__ctrl)).InitializeAsUserControl(this.Page);
            __ctrl.ID = "ConfigSubRowIpRoutingName";
            __ctrl.Title = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "Name"), System.Globalization.CultureInfo.CurrentCulture);
            __ctrl.Subtitle = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "OPTIONAL"), System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        /// <summary>
        /// Builds the routing address text box with no explicit width.
        /// </summary>
        [Debug()]
        private System.Web.UI.WebControls.TextBox __BuildControlTextBoxIpRoutingAddress() {
            System.Web.UI.WebControls.TextBox __ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                __ctrl = ((System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                __ctrl = new System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxIpRoutingAddress = __ctrl;
            __ctrl.TemplateControl = this;
            __ctrl.ApplyStyleSheetSkin(this.Page);
            __ctrl.ID = "TextBoxIpRoutingAddress";
            return __ctrl;
        }
        
        /// <summary>
        /// Template body for the routing address row.
        /// </summary>
        [Debug()]
        private void __BuildControl__control27(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            System.Web.UI.WebControls.TextBox __ctrl1;
            __ctrl1 = this.__BuildControlTextBoxIpRoutingAddress();
            __parser.AddParsedSubObject(__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
        }
        
        /// <summary>
        /// Routing address row titled from CONFIG_CONNECTION_MULTICAST_ADDRESS, with no subtitle.
        /// </summary>
        [Debug()]
        private UserControls_Config_ConfigSubRowControl __BuildControlConfigSubRowIpRoutingAddress() {
            UserControls_Config_ConfigSubRowControl __ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                __ctrl = ((UserControls_Config_ConfigSubRowControl)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                __ctrl = new usercontrols_config_configsubrowcontrol_ascx();
            }
            this.ConfigSubRowIpRoutingAddress = __ctrl;
            __ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control27));
            ((System.Web.UI.UserControl)(__ctrl)).InitializeAsUserControl(this.Page);
            __ctrl.ID = "ConfigSubRowIpRoutingAddress";
            __ctrl.Title = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_CONNECTION_MULTICAST_ADDRESS"), System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }

        /// <summary>
        /// Builds the routing port text box, 50 pixels wide like the IP port box.
        /// </summary>
        [Debug()]
        private System.Web.UI.WebControls.TextBox __BuildControlTextBoxIpRoutingPort() {
            System.Web.UI.WebControls.TextBox __ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                __ctrl = ((System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                __ctrl = new System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxIpRoutingPort = __ctrl;
            __ctrl.TemplateControl = this;
            __ctrl.ApplyStyleSheetSkin(this.Page);
            __ctrl.ID = "TextBoxIpRoutingPort";
            __ctrl.Width = new System.Web.UI.WebControls.Unit(50, System.Web.UI.WebControls.UnitType.Pixel);
            return __ctrl;
        }
        
        /// <summary>
        /// Template body for the routing port row.
        /// </summary>
        [Debug()]
        private void __BuildControl__control28(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            System.Web.UI.WebControls.TextBox __ctrl1;
            __ctrl1 = this.__BuildControlTextBoxIpRoutingPort();
            __parser.AddParsedSubObject(__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
        }
        
        /// <summary>
        /// Routing port row titled from PORT.
        /// </summary>
        [Debug()]
        private UserControls_Config_ConfigSubRowControl __BuildControlConfigSubRowIpRoutingPort() {
            UserControls_Config_ConfigSubRowControl __ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                __ctrl = ((UserControls_Config_ConfigSubRowControl)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                __ctrl = new usercontrols_config_configsubrowcontrol_ascx();
            }
            this.ConfigSubRowIpRoutingPort = __ctrl;
            __ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control28));
            ((System.Web.UI.UserControl)(__ctrl)).InitializeAsUserControl(this.Page);
            __ctrl.ID = "ConfigSubRowIpRoutingPort";
            // Set explicitly to false because the physical address row follows it in DivIpRouting.
            __ctrl.IsLastSubRow = false;
            __ctrl.Title = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "PORT"), System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        /// <summary>
        /// Builds the routing panel's physical address text box, 75 pixels wide.
        /// </summary>
        [Debug()]
        private System.Web.UI.WebControls.TextBox __BuildControlTextBoxIpPhysAdd() {
            System.Web.UI.WebControls.TextBox __ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                __ctrl = ((System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                __ctrl = new System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxIpPhysAdd = __ctrl;
            __ctrl.TemplateControl = this;
            __ctrl.ApplyStyleSheetSkin(this.Page);
            __ctrl.ID = "TextBoxIpPhysAdd";
            __ctrl.Width = new System.Web.UI.WebControls.Unit(75, System.Web.UI.WebControls.UnitType.Pixel);
            return __ctrl;
        }
        
        /// <summary>
        /// Template body for the routing physical address row.
        /// </summary>
        [Debug()]
        private void __BuildControl__control29(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n              "));
            System.Web.UI.WebControls.TextBox __ctrl1;
            __ctrl1 = this.__BuildControlTextBoxIpPhysAdd();
            __parser.AddParsedSubObject(__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
        }
        
        /// <summary>
        /// Physical address row closing DivIpRouting, with the same title and subtitle keys as its
        /// USB counterpart.
        /// </summary>
        [Debug()]
        private UserControls_Config_ConfigSubRowControl __BuildControlConfigSubRowIpPhysAdd() {
            UserControls_Config_ConfigSubRowControl __ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                __ctrl = ((UserControls_Config_ConfigSubRowControl)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                __ctrl = new usercontrols_config_configsubrowcontrol_ascx();
            }
            this.ConfigSubRowIpPhysAdd = __ctrl;
            __ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control29));
            ((System.Web.UI.UserControl)(__ctrl)).InitializeAsUserControl(this.Page);
            __ctrl.ID = "ConfigSubRowIpPhysAdd";
            __ctrl.IsLastSubRow = true;
            __ctrl.Title = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "Config_Interface_Physical_Address"), System.Globalization.CultureInfo.CurrentCulture);
            __ctrl.Subtitle = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "OPTIONAL"), System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        /// <summary>
        /// Builds DivIpRouting with five rows, the most of any panel: interface, name, address,
        /// port and physical address, in that order.
        /// </summary>
        [Debug()]
        private System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlDivIpRouting() {
            System.Web.UI.HtmlControls.HtmlGenericControl __ctrl;
            __ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.DivIpRouting = __ctrl;
            __ctrl.ID = "DivIpRouting";
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            UserControls_Config_ConfigSubRowControl __ctrl1;
            __ctrl1 = this.__BuildControlConfigSubRowIpRoutingNic();
            __parser.AddParsedSubObject(__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            UserControls_Config_ConfigSubRowControl __ctrl2;
            __ctrl2 = this.__BuildControlConfigSubRowIpRoutingName();
            __parser.AddParsedSubObject(__ctrl2);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            UserControls_Config_ConfigSubRowControl __ctrl3;
            __ctrl3 = this.__BuildControlConfigSubRowIpRoutingAddress();
            __parser.AddParsedSubObject(__ctrl3);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            UserControls_Config_ConfigSubRowControl __ctrl4;
            __ctrl4 = this.__BuildControlConfigSubRowIpRoutingPort();
            __parser.AddParsedSubObject(__ctrl4);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    \r\n     "));
            UserControls_Config_ConfigSubRowControl __ctrl5;
            __ctrl5 = this.__BuildControlConfigSubRowIpPhysAdd();
            __parser.AddParsedSubObject(__ctrl5);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
            return __ctrl;
        }

        /// <summary>
        /// Builds the custom connection GUID text box, 240 pixels wide.
        /// </summary>
        [Debug()]
        private System.Web.UI.WebControls.TextBox __BuildControlTextBoxCustomConnectionGuid() {
            System.Web.UI.WebControls.TextBox __ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                __ctrl = ((System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                __ctrl = new System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxCustomConnectionGuid = __ctrl;
            __ctrl.TemplateControl = this;
            __ctrl.ApplyStyleSheetSkin(this.Page);
            __ctrl.ID = "TextBoxCustomConnectionGuid";
            __ctrl.Width = new System.Web.UI.WebControls.Unit(240, System.Web.UI.WebControls.UnitType.Pixel);
            return __ctrl;
        }
        
        /// <summary>
        /// Template body for the GUID row.
        /// </summary>
        [Debug()]
        private void __BuildControl__control30(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            System.Web.UI.WebControls.TextBox __ctrl1;
            __ctrl1 = this.__BuildControlTextBoxCustomConnectionGuid();
            __parser.AddParsedSubObject(__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
        }
        
        /// <summary>
        /// GUID row titled from CONFIG_CONNECTION_GUID, the first row of DivManual.
        /// </summary>
        [Debug()]
        private UserControls_Config_ConfigSubRowControl __BuildControlConfigSubRowCustomConnectionGuid() {
            UserControls_Config_ConfigSubRowControl __ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                __ctrl = ((UserControls_Config_ConfigSubRowControl)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                __ctrl = new usercontrols_config_configsubrowcontrol_ascx();
            }
            this.ConfigSubRowCustomConnectionGuid = __ctrl;
            __ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control30));
            ((System.Web.UI.UserControl)(__ctrl)).InitializeAsUserControl(this.Page);
            __ctrl.ID = "ConfigSubRowCustomConnectionGuid";
            __ctrl.Title = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_CONNECTION_GUID"), System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        /// <summary>
        /// Builds the custom connection parameter text box, also 240 pixels wide.
        /// </summary>
        [Debug()]
        private System.Web.UI.WebControls.TextBox __BuildControlTextBoxCustomConnectionParameter() {
            System.Web.UI.WebControls.TextBox __ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                __ctrl = ((System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                __ctrl = new System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxCustomConnectionParameter = __ctrl;
            __ctrl.TemplateControl = this;
            __ctrl.ApplyStyleSheetSkin(this.Page);
            __ctrl.ID = "TextBoxCustomConnectionParameter";
            __ctrl.Width = new System.Web.UI.WebControls.Unit(240, System.Web.UI.WebControls.UnitType.Pixel);
            return __ctrl;
        }
        
        /// <summary>
        /// Template body for the parameter row.
        /// </summary>
        [Debug()]
        private void __BuildControl__control31(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            System.Web.UI.WebControls.TextBox __ctrl1;
            __ctrl1 = this.__BuildControlTextBoxCustomConnectionParameter();
            __parser.AddParsedSubObject(__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
        }
        
        /// <summary>
        /// Parameter row titled from PARAMETERS; it is the last row of DivManual.
        /// </summary>
        [Debug()]
        private UserControls_Config_ConfigSubRowControl __BuildControlConfigSubRowCustomConnectionParameter() {
            UserControls_Config_ConfigSubRowControl __ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                __ctrl = ((UserControls_Config_ConfigSubRowControl)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configsubrowcontrol_ascx))));
            }
            else {
                __ctrl = new usercontrols_config_configsubrowcontrol_ascx();
            }
            this.ConfigSubRowCustomConnectionParameter = __ctrl;
            __ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control31));
            ((System.Web.UI.UserControl)(__ctrl)).InitializeAsUserControl(this.Page);
            __ctrl.ID = "ConfigSubRowCustomConnectionParameter";
            __ctrl.IsLastSubRow = true;
            __ctrl.Title = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "PARAMETERS"), System.Globalization.CultureInfo.CurrentCulture);
            return __ctrl;
        }
        
        /// <summary>
        /// Builds DivManual with two rows, the GUID first and then the parameters.
        /// </summary>
        [Debug()]
        private System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlDivManual() {
            System.Web.UI.HtmlControls.HtmlGenericControl __ctrl;
            __ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.DivManual = __ctrl;
            __ctrl.ID = "DivManual";
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            UserControls_Config_ConfigSubRowControl __ctrl1;
            __ctrl1 = this.__BuildControlConfigSubRowCustomConnectionGuid();
            __parser.AddParsedSubObject(__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            UserControls_Config_ConfigSubRowControl __ctrl2;
            __ctrl2 = this.__BuildControlConfigSubRowCustomConnectionParameter();
            __parser.AddParsedSubObject(__ctrl2);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
            return __ctrl;
        }
        
        /// <summary>
        /// Adds the top-level children to the control passed in, which is this instance: the
        /// drop-down wrapped in literal markup, then the IP, USB, routing and manual panels in that
        /// order. All four panels are added, and nothing in this method hides any of them.
        /// </summary>
        [Debug()]
        private void __BuildControlTree(usercontrols_config_knxconnectioncontrol_ascx __ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            // The margin div around the drop-down is plain markup inside a literal, not a server
            // control, so code cannot reach it as an object.
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n<div style=\"margin-bottom:10px\">\r\n    "));
            System.Web.UI.WebControls.ListBox __ctrl1;
            __ctrl1 = this.__BuildControlListBoxConnectionType();
            __parser.AddParsedSubObject(__ctrl1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n</div>\r\n\r\n"));
            System.Web.UI.HtmlControls.HtmlGenericControl __ctrl2;
            __ctrl2 = this.__BuildControlDivIp();
            __parser.AddParsedSubObject(__ctrl2);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
            System.Web.UI.HtmlControls.HtmlGenericControl __ctrl3;
            __ctrl3 = this.__BuildControlDivUsb();
            __parser.AddParsedSubObject(__ctrl3);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
            System.Web.UI.HtmlControls.HtmlGenericControl __ctrl4;
            __ctrl4 = this.__BuildControlDivIpRouting();
            __parser.AddParsedSubObject(__ctrl4);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
            System.Web.UI.HtmlControls.HtmlGenericControl __ctrl5;
            __ctrl5 = this.__BuildControlDivManual();
            __parser.AddParsedSubObject(__ctrl5);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
        }
        
        /// <summary>
        /// Runs before the control's Init event. It calls the base first, then registers the shared
        /// string resource at offset 0, and then builds the tree.
        /// </summary>
        [Debug()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            this.SetStringResourcePointer(global::ASP.usercontrols_config_knxconnectioncontrol_ascx.__stringResource, 0);
            // The tree is built last, so every field of the base class has been assigned by the
            // time this method returns and is ready for the later lifecycle events.
            this.__BuildControlTree(this);
        }
    }
}
