/*
 * Builds and renders an entry form for a device: a gateway list, a description box, a type list,
 * labelled text boxes grouped into one address section per device kind, and an add button. The
 * constructor loads a string resource once per AppDomain into static fields. FrameworkInitialize
 * then points the instance at that resource and calls __BuildControlTree. That method runs each
 * __BuildControl method in a fixed order, adds each result as a child, and installs
 * __Render__control1 as the render delegate. The delegate writes HTML around the children by their
 * index in Controls, so the order in which they are added and the indices used at render time must
 * change together.
 */
namespace ASP {
    using System;
    
    
    /// <summary>
    ///panels_computer_assistants_insertelement_insertbabeibdevice_ascx 的類別。
    ///</summary>
    /// <remarks>
    ///此類別的自動產生的成員。
    ///</remarks>
    public class panels_computer_assistants_insertelement_insertbabeibdevice_ascx : global::Panels_Computer_Assistants_InsertElement_InsertTalriLinDevice {
        
        /// <summary>
        /// Static, so every instance shares it. It starts false and becomes true only after the
        /// first successful ReadStringResource in the constructor, so later instances skip the
        /// read.
        /// </summary>
        private static bool @__initialized;
        
        /// <summary>
        /// Holds the object returned by ReadStringResource; its contents are opaque here.
        /// FrameworkInitialize hands it to SetStringResourcePointer, and the two
        /// WriteUTF8ResourceString calls in __Render__control1 read slices of it by offset and
        /// length.
        /// </summary>
        private static object @__stringResource;
        
        /// <summary>
        /// DebuggerNonUserCode makes the debugger step over this constructor and every builder
        /// marked the same way. The constructor sets the template path and makes sure the shared
        /// string resource is loaded before FrameworkInitialize needs it.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        public panels_computer_assistants_insertelement_insertbabeibdevice_ascx() {
            // Fixes the application-relative path of the markup this control stands for; the base
            // TemplateControl uses it as the control's template source location.
            this.AppRelativeVirtualPath = "~/Panels/Computer/Assistants/InsertElement/InsertTalriLinDevice.ascx";
            // Plain check of a static flag with no lock; on every instance after the first it is
            // already true and the read is skipped.
            if ((global::ASP.panels_computer_assistants_insertelement_insertbabeibdevice_ascx.@__initialized == false)) {
                // ReadStringResource runs before the flag is set, so if it throws, __initialized
                // stays false and the next constructed instance tries the read again.
                global::ASP.panels_computer_assistants_insertelement_insertbabeibdevice_ascx.@__stringResource = this.ReadStringResource();
                // Set only after the resource is stored, so a true flag always means
                // __stringResource has been assigned.
                global::ASP.panels_computer_assistants_insertelement_insertbabeibdevice_ascx.@__initialized = true;
            }
        }
        
        /// <summary>
        /// Creates the label shown beside the gateway list, which is child index 0 at render time.
        /// Every builder below follows the same steps: get a control from the activator when one is
        /// set, otherwise construct it; store it in a field when it has an ID; apply the page's
        /// stylesheet skin; then set explicit properties. The caller adds the returned control as a
        /// child.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label @__BuildControlLabelGateway() {
            System.Web.UI.WebControls.Label @__ctrl;
            // The activator is read once here only to test it for null; a null value means no
            // activator is set and the control is constructed directly.
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                // The object from GetService is cast explicitly, so a service of another type
                // raises InvalidCastException instead of passing silently.
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                // Fallback path used when no activator is configured.
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            // The field is assigned before any property is set, so the page-class member and the
            // child added to the tree are the same instance.
            this.LabelGateway = @__ctrl;
            // The skin is applied before the explicit properties so that the Text and CssClass set
            // below override any values the stylesheet theme supplies.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            // With the default ClientIDMode, the rendered id is built from this ID and its naming
            // containers.
            @__ctrl.ID = "LabelGateway";
            @__ctrl.Text = "altaVio KNX Gateway:";
            // Every label on the form shares this class, and every input shares the "-value"
            // class, so the styling separates the two columns by class alone.
            @__ctrl.CssClass = "talriLinInterface-insertParam-label";
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the gateway selector, child index 1. No items are added here, so the list starts
        /// empty.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListBox @__BuildControlListBoxGateway() {
            System.Web.UI.WebControls.ListBox @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.ListBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.ListBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.ListBox();
            }
            this.ListBoxGateway = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            // This control and TextBoxDescription, ListBoxDeviceType and ListBoxMeteoValueType are
            // the only ones given IDs, so only they have fields.
            @__ctrl.ID = "ListBoxGateway";
            // Single selection with Rows set to 1 renders a select element of size 1, which
            // browsers show as a one-line drop-down.
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.Rows = 1;
            @__ctrl.CssClass = "talriLinInterface-insertParam-value";
            // Static mode makes the client id exactly "ListBoxGateway", whatever container holds
            // this control.
            @__ctrl.ClientIDMode = System.Web.UI.ClientIDMode.Static;
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the caption for the description box, child index 2. It has an ID and a field,
        /// unlike the numbered address labels further down.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label @__BuildControlLabelDescription() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            this.LabelDescription = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "LabelDescription";
            @__ctrl.Text = "Description:";
            @__ctrl.CssClass = "talriLinInterface-insertParam-label";
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the free-text description input, child index 3. It has no data-ParamName
        /// attribute; it is told apart only by its static id.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox @__BuildControlTextBoxDescription() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxDescription = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBoxDescription";
            @__ctrl.CssClass = "talriLinInterface-insertParam-value";
            // Static mode keeps the rendered id as "TextBoxDescription" for markup and script that
            // look it up by id.
            @__ctrl.ClientIDMode = System.Web.UI.ClientIDMode.Static;
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the caption for the device type list, child index 4, in the same row layout as
        /// the gateway and description captions.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label @__BuildControlLabelType() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            this.LabelType = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "LabelType";
            @__ctrl.Text = "Type:";
            @__ctrl.CssClass = "talriLinInterface-insertParam-label";
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the device type selector, child index 5. Like the gateway list, it has no items
        /// here and renders as a one-row select.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListBox @__BuildControlListBoxDeviceType() {
            System.Web.UI.WebControls.ListBox @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.ListBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.ListBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.ListBox();
            }
            this.ListBoxDeviceType = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "ListBoxDeviceType";
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.Rows = 1;
            @__ctrl.CssClass = "talriLinInterface-insertParam-value";
            // Static mode is needed by the script written at the end of __Render__control1, which
            // inserts this control's ClientID after "$(\"#". With Static mode that ClientID is
            // exactly "ListBoxDeviceType".
            @__ctrl.ClientIDMode = System.Web.UI.ClientIDMode.Static;
            return @__ctrl;
        }
        
        /// <summary>
        /// The first of the caption and input pairs that have no ID and no field; these can be
        /// reached only by position. It becomes child index 6, the first caption inside the div
        /// with ID DeviceAddressesRelais.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label @__BuildControl__control2() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.Text = "Address Set:";
            @__ctrl.CssClass = "talriLinInterface-insertParam-label";
            return @__ctrl;
        }
        
        /// <summary>
        /// Input paired with the caption above, child index 7. Instead of an ID it carries a
        /// data-ParamName attribute, added through IAttributeAccessor so that the attribute is
        /// written into the rendered input element.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox @__BuildControl__control3() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("data-ParamName", "Address_Set");
            // The attribute is set before CssClass; the two are independent, so their order does
            // not change the output.
            @__ctrl.CssClass = "talriLinInterface-insertParam-value";
            return @__ctrl;
        }
        
        /// <summary>
        /// Caption at child index 8, the second row of the DeviceAddressesRelais section.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label @__BuildControl__control4() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.Text = "Address Return:";
            @__ctrl.CssClass = "talriLinInterface-insertParam-label";
            return @__ctrl;
        }
        
        /// <summary>
        /// Input at child index 9, tagged data-ParamName "Address_Return"; it closes the
        /// DeviceAddressesRelais section.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox @__BuildControl__control5() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("data-ParamName", "Address_Return");
            @__ctrl.CssClass = "talriLinInterface-insertParam-value";
            return @__ctrl;
        }
        
        /// <summary>
        /// Caption at child index 10, the first row of the section with ID DeviceAddressesSwitch.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label @__BuildControl__control6() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.Text = "Address Short:";
            @__ctrl.CssClass = "talriLinInterface-insertParam-label";
            return @__ctrl;
        }
        
        /// <summary>
        /// Input at child index 11, tagged data-ParamName "Address_Short".
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox @__BuildControl__control7() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("data-ParamName", "Address_Short");
            @__ctrl.CssClass = "talriLinInterface-insertParam-value";
            return @__ctrl;
        }
        
        /// <summary>
        /// Caption at child index 12, the second and last row of the DeviceAddressesSwitch section.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label @__BuildControl__control8() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.Text = "Address Long:";
            @__ctrl.CssClass = "talriLinInterface-insertParam-label";
            return @__ctrl;
        }
        
        /// <summary>
        /// Input at child index 13, tagged "Address_Long"; rendered just before the
        /// DeviceAddressesSwitch div closes.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox @__BuildControl__control9() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("data-ParamName", "Address_Long");
            @__ctrl.CssClass = "talriLinInterface-insertParam-value";
            return @__ctrl;
        }
        
        /// <summary>
        /// Caption at child index 14, which opens the section with ID DeviceAddressesDimmer.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label @__BuildControl__control10() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.Text = "Address SetValue:";
            @__ctrl.CssClass = "talriLinInterface-insertParam-label";
            return @__ctrl;
        }
        
        /// <summary>
        /// Input at child index 15, tagged "Address_SetValue".
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox @__BuildControl__control11() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("data-ParamName", "Address_SetValue");
            @__ctrl.CssClass = "talriLinInterface-insertParam-value";
            return @__ctrl;
        }
        
        /// <summary>
        /// Caption at child index 16, the second row of DeviceAddressesDimmer.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label @__BuildControl__control12() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.Text = "Address ReturnValue:";
            @__ctrl.CssClass = "talriLinInterface-insertParam-label";
            return @__ctrl;
        }
        
        /// <summary>
        /// Input at child index 17, tagged "Address_ReturnValue"; it ends the DeviceAddressesDimmer
        /// section.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox @__BuildControl__control13() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("data-ParamName", "Address_ReturnValue");
            @__ctrl.CssClass = "talriLinInterface-insertParam-value";
            return @__ctrl;
        }
        
        /// <summary>
        /// Caption at child index 18, the first of six rows in the section with ID
        /// DeviceAddressesShutter, which runs through index 29.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label @__BuildControl__control14() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.Text = "Address UpDown:";
            @__ctrl.CssClass = "talriLinInterface-insertParam-label";
            return @__ctrl;
        }
        
        /// <summary>
        /// Input at child index 19, tagged "Address_UpDown".
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox @__BuildControl__control15() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("data-ParamName", "Address_UpDown");
            @__ctrl.CssClass = "talriLinInterface-insertParam-value";
            return @__ctrl;
        }
        
        /// <summary>
        /// Caption at child index 20, the second DeviceAddressesShutter row.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label @__BuildControl__control16() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.Text = "Address Stop:";
            @__ctrl.CssClass = "talriLinInterface-insertParam-label";
            return @__ctrl;
        }
        
        /// <summary>
        /// Input at child index 21, tagged "Address_Stop".
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox @__BuildControl__control17() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("data-ParamName", "Address_Stop");
            @__ctrl.CssClass = "talriLinInterface-insertParam-value";
            return @__ctrl;
        }
        
        /// <summary>
        /// Caption at child index 22, the third DeviceAddressesShutter row.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label @__BuildControl__control18() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.Text = "Address Height:";
            @__ctrl.CssClass = "talriLinInterface-insertParam-label";
            return @__ctrl;
        }
        
        /// <summary>
        /// Input at child index 23, tagged "Address_Height".
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox @__BuildControl__control19() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("data-ParamName", "Address_Height");
            @__ctrl.CssClass = "talriLinInterface-insertParam-value";
            return @__ctrl;
        }
        
        /// <summary>
        /// Caption at child index 24, the fourth DeviceAddressesShutter row.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label @__BuildControl__control20() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.Text = "Address LamPos:";
            @__ctrl.CssClass = "talriLinInterface-insertParam-label";
            return @__ctrl;
        }
        
        /// <summary>
        /// Input at child index 25, tagged "Address_LamPos".
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox @__BuildControl__control21() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("data-ParamName", "Address_LamPos");
            @__ctrl.CssClass = "talriLinInterface-insertParam-value";
            return @__ctrl;
        }
        
        /// <summary>
        /// Caption at child index 26, the fifth DeviceAddressesShutter row.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label @__BuildControl__control22() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.Text = "Address ReturnHeight:";
            @__ctrl.CssClass = "talriLinInterface-insertParam-label";
            return @__ctrl;
        }
        
        /// <summary>
        /// Input at child index 27, tagged "Address_ReturnHeight".
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox @__BuildControl__control23() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("data-ParamName", "Address_ReturnHeight");
            @__ctrl.CssClass = "talriLinInterface-insertParam-value";
            return @__ctrl;
        }
        
        /// <summary>
        /// Caption at child index 28, the sixth and last DeviceAddressesShutter row.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label @__BuildControl__control24() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.Text = "Address ReturnLamPos:";
            @__ctrl.CssClass = "talriLinInterface-insertParam-label";
            return @__ctrl;
        }
        
        /// <summary>
        /// Input at child index 29, tagged "Address_ReturnLamPos"; after it the
        /// DeviceAddressesShutter div closes.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox @__BuildControl__control25() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("data-ParamName", "Address_ReturnLamPos");
            @__ctrl.CssClass = "talriLinInterface-insertParam-value";
            return @__ctrl;
        }
        
        /// <summary>
        /// Caption at child index 30, which opens the section with ID DeviceAddressesDirector,
        /// three rows through index 35.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label @__BuildControl__control26() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.Text = "Address ValveInPercent:";
            @__ctrl.CssClass = "talriLinInterface-insertParam-label";
            return @__ctrl;
        }
        
        /// <summary>
        /// Input at child index 31, tagged "Address_ValveInPercent".
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox @__BuildControl__control27() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("data-ParamName", "Address_ValveInPercent");
            @__ctrl.CssClass = "talriLinInterface-insertParam-value";
            return @__ctrl;
        }
        
        /// <summary>
        /// Caption at child index 32, the second DeviceAddressesDirector row.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label @__BuildControl__control28() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.Text = "Address Output:";
            @__ctrl.CssClass = "talriLinInterface-insertParam-label";
            return @__ctrl;
        }
        
        /// <summary>
        /// Input at child index 33, tagged "Address_Output".
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox @__BuildControl__control29() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("data-ParamName", "Address_Output");
            @__ctrl.CssClass = "talriLinInterface-insertParam-value";
            return @__ctrl;
        }
        
        /// <summary>
        /// Caption at child index 34, the third and last DeviceAddressesDirector row.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label @__BuildControl__control30() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.Text = "Address Input:";
            @__ctrl.CssClass = "talriLinInterface-insertParam-label";
            return @__ctrl;
        }
        
        /// <summary>
        /// Input at child index 35, tagged "Address_Input"; it ends the DeviceAddressesDirector
        /// section.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox @__BuildControl__control31() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("data-ParamName", "Address_Input");
            @__ctrl.CssClass = "talriLinInterface-insertParam-value";
            return @__ctrl;
        }
        
        /// <summary>
        /// Caption at child index 36, the only row of the section with ID DeviceAddressesDetector.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label @__BuildControl__control32() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.Text = "Address:";
            @__ctrl.CssClass = "talriLinInterface-insertParam-label";
            return @__ctrl;
        }
        
        /// <summary>
        /// Input at child index 37, tagged plainly "Address". The input at index 41 carries the
        /// same value, so the attribute alone does not tell the two apart; only the enclosing div
        /// ID does.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox @__BuildControl__control33() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("data-ParamName", "Address");
            @__ctrl.CssClass = "talriLinInterface-insertParam-value";
            return @__ctrl;
        }
        
        /// <summary>
        /// Caption at child index 38, which opens the section with ID DeviceAddressesMeteo.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label @__BuildControl__control34() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.Text = "ValueType:";
            @__ctrl.CssClass = "talriLinInterface-insertParam-label";
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the value type selector at child index 39. It is the only control given both an
        /// ID with a field and a data-ParamName attribute. It keeps the default ClientIDMode, so
        /// its rendered id may differ from "ListBoxMeteoValueType".
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListBox @__BuildControlListBoxMeteoValueType() {
            System.Web.UI.WebControls.ListBox @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.ListBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.ListBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.ListBox();
            }
            this.ListBoxMeteoValueType = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "ListBoxMeteoValueType";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("data-ParamName", "ValueType");
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.Rows = 1;
            @__ctrl.CssClass = "talriLinInterface-insertParam-value";
            return @__ctrl;
        }
        
        /// <summary>
        /// Caption at child index 40, the second row of DeviceAddressesMeteo. Its text is the same
        /// as the caption at index 36.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label @__BuildControl__control35() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.Text = "Address:";
            @__ctrl.CssClass = "talriLinInterface-insertParam-label";
            return @__ctrl;
        }
        
        /// <summary>
        /// Input at child index 41, tagged "Address", the same value as the input at index 37; it
        /// closes the DeviceAddressesMeteo section.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox @__BuildControl__control36() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("data-ParamName", "Address");
            @__ctrl.CssClass = "talriLinInterface-insertParam-value";
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the button caption at child index 42. Unlike every other builder, this one makes
        /// no ApplyStyleSheetSkin call and sets no CssClass.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Literal @__BuildControl__control37() {
            System.Web.UI.WebControls.Literal @__ctrl;
            System.IServiceProvider serviceProvider = ((System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Literal)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Literal))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Literal();
            }
            // The text is looked up under key BUTTON_ADD in the global resource class "Resource"
            // for the current culture. Convert.ToString returns an empty string for a null object,
            // so a missing key gives an empty caption rather than an exception.
            @__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "BUTTON_ADD"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Called only from FrameworkInitialize, with the control itself as the argument. Each
        /// builder result is added through IParserAccessor in a fixed order, so the children land
        /// at Controls indices 0 to 42, which are the indices __Render__control1 reads.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControlTree(global::ASP.panels_computer_assistants_insertelement_insertbabeibdevice_ascx @__ctrl) {
            System.Web.UI.WebControls.Label @__ctrl1 = this.@__BuildControlLabelGateway();
            // AddParsedSubObject is called through the IParserAccessor interface, so the control's
            // own override handles each child; for these controls it appends them to Controls.
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // Index 0. Inserting, removing or reordering any AddParsedSubObject call shifts every
            // later index, and the render method would then place controls in the wrong HTML slots
            // or fail on an index past the end.
            @__parser.AddParsedSubObject(@__ctrl1);
            System.Web.UI.WebControls.ListBox @__ctrl2 = this.@__BuildControlListBoxGateway();
            @__parser.AddParsedSubObject(@__ctrl2);
            System.Web.UI.WebControls.Label @__ctrl3 = this.@__BuildControlLabelDescription();
            @__parser.AddParsedSubObject(@__ctrl3);
            System.Web.UI.WebControls.TextBox @__ctrl4 = this.@__BuildControlTextBoxDescription();
            @__parser.AddParsedSubObject(@__ctrl4);
            System.Web.UI.WebControls.Label @__ctrl5 = this.@__BuildControlLabelType();
            @__parser.AddParsedSubObject(@__ctrl5);
            System.Web.UI.WebControls.ListBox @__ctrl6 = this.@__BuildControlListBoxDeviceType();
            @__parser.AddParsedSubObject(@__ctrl6);
            System.Web.UI.WebControls.Label @__ctrl7 = this.@__BuildControl__control2();
            @__parser.AddParsedSubObject(@__ctrl7);
            System.Web.UI.WebControls.TextBox @__ctrl8 = this.@__BuildControl__control3();
            @__parser.AddParsedSubObject(@__ctrl8);
            System.Web.UI.WebControls.Label @__ctrl9 = this.@__BuildControl__control4();
            @__parser.AddParsedSubObject(@__ctrl9);
            System.Web.UI.WebControls.TextBox @__ctrl10 = this.@__BuildControl__control5();
            @__parser.AddParsedSubObject(@__ctrl10);
            System.Web.UI.WebControls.Label @__ctrl11 = this.@__BuildControl__control6();
            @__parser.AddParsedSubObject(@__ctrl11);
            System.Web.UI.WebControls.TextBox @__ctrl12 = this.@__BuildControl__control7();
            @__parser.AddParsedSubObject(@__ctrl12);
            System.Web.UI.WebControls.Label @__ctrl13 = this.@__BuildControl__control8();
            @__parser.AddParsedSubObject(@__ctrl13);
            System.Web.UI.WebControls.TextBox @__ctrl14 = this.@__BuildControl__control9();
            @__parser.AddParsedSubObject(@__ctrl14);
            System.Web.UI.WebControls.Label @__ctrl15 = this.@__BuildControl__control10();
            @__parser.AddParsedSubObject(@__ctrl15);
            System.Web.UI.WebControls.TextBox @__ctrl16 = this.@__BuildControl__control11();
            @__parser.AddParsedSubObject(@__ctrl16);
            System.Web.UI.WebControls.Label @__ctrl17 = this.@__BuildControl__control12();
            @__parser.AddParsedSubObject(@__ctrl17);
            System.Web.UI.WebControls.TextBox @__ctrl18 = this.@__BuildControl__control13();
            @__parser.AddParsedSubObject(@__ctrl18);
            System.Web.UI.WebControls.Label @__ctrl19 = this.@__BuildControl__control14();
            @__parser.AddParsedSubObject(@__ctrl19);
            System.Web.UI.WebControls.TextBox @__ctrl20 = this.@__BuildControl__control15();
            @__parser.AddParsedSubObject(@__ctrl20);
            System.Web.UI.WebControls.Label @__ctrl21 = this.@__BuildControl__control16();
            @__parser.AddParsedSubObject(@__ctrl21);
            System.Web.UI.WebControls.TextBox @__ctrl22 = this.@__BuildControl__control17();
            @__parser.AddParsedSubObject(@__ctrl22);
            System.Web.UI.WebControls.Label @__ctrl23 = this.@__BuildControl__control18();
            @__parser.AddParsedSubObject(@__ctrl23);
            System.Web.UI.WebControls.TextBox @__ctrl24 = this.@__BuildControl__control19();
            @__parser.AddParsedSubObject(@__ctrl24);
            System.Web.UI.WebControls.Label @__ctrl25 = this.@__BuildControl__control20();
            @__parser.AddParsedSubObject(@__ctrl25);
            System.Web.UI.WebControls.TextBox @__ctrl26 = this.@__BuildControl__control21();
            @__parser.AddParsedSubObject(@__ctrl26);
            System.Web.UI.WebControls.Label @__ctrl27 = this.@__BuildControl__control22();
            @__parser.AddParsedSubObject(@__ctrl27);
            System.Web.UI.WebControls.TextBox @__ctrl28 = this.@__BuildControl__control23();
            @__parser.AddParsedSubObject(@__ctrl28);
            System.Web.UI.WebControls.Label @__ctrl29 = this.@__BuildControl__control24();
            @__parser.AddParsedSubObject(@__ctrl29);
            System.Web.UI.WebControls.TextBox @__ctrl30 = this.@__BuildControl__control25();
            @__parser.AddParsedSubObject(@__ctrl30);
            System.Web.UI.WebControls.Label @__ctrl31 = this.@__BuildControl__control26();
            @__parser.AddParsedSubObject(@__ctrl31);
            System.Web.UI.WebControls.TextBox @__ctrl32 = this.@__BuildControl__control27();
            @__parser.AddParsedSubObject(@__ctrl32);
            System.Web.UI.WebControls.Label @__ctrl33 = this.@__BuildControl__control28();
            @__parser.AddParsedSubObject(@__ctrl33);
            System.Web.UI.WebControls.TextBox @__ctrl34 = this.@__BuildControl__control29();
            @__parser.AddParsedSubObject(@__ctrl34);
            System.Web.UI.WebControls.Label @__ctrl35 = this.@__BuildControl__control30();
            @__parser.AddParsedSubObject(@__ctrl35);
            System.Web.UI.WebControls.TextBox @__ctrl36 = this.@__BuildControl__control31();
            @__parser.AddParsedSubObject(@__ctrl36);
            System.Web.UI.WebControls.Label @__ctrl37 = this.@__BuildControl__control32();
            @__parser.AddParsedSubObject(@__ctrl37);
            System.Web.UI.WebControls.TextBox @__ctrl38 = this.@__BuildControl__control33();
            @__parser.AddParsedSubObject(@__ctrl38);
            System.Web.UI.WebControls.Label @__ctrl39 = this.@__BuildControl__control34();
            @__parser.AddParsedSubObject(@__ctrl39);
            // The only ListBox added after the address inputs, at index 39, between its caption at
            // 38 and the caption at 40.
            System.Web.UI.WebControls.ListBox @__ctrl40 = this.@__BuildControlListBoxMeteoValueType();
            @__parser.AddParsedSubObject(@__ctrl40);
            System.Web.UI.WebControls.Label @__ctrl41 = this.@__BuildControl__control35();
            @__parser.AddParsedSubObject(@__ctrl41);
            System.Web.UI.WebControls.TextBox @__ctrl42 = this.@__BuildControl__control36();
            @__parser.AddParsedSubObject(@__ctrl42);
            // The last child, at index 42, is placed by the render method inside the
            // ButtonInsertElement div.
            System.Web.UI.WebControls.Literal @__ctrl43 = this.@__BuildControl__control37();
            @__parser.AddParsedSubObject(@__ctrl43);
            // Replaces default child rendering with __Render__control1; without it the 43 controls
            // would be written one after another with none of the surrounding HTML.
            @__ctrl.SetRenderMethodDelegate(new System.Web.UI.RenderMethod(this.@__Render__control1));
        }
        
        /// <summary>
        /// Writes the whole control: resource slices and literal HTML strings interleaved with each
        /// child rendered by index. parameterContainer is the control whose tree __BuildControlTree
        /// filled, so Controls[n] is the nth child added there. The div IDs written here
        /// (DeviceAddressesRelais through DeviceAddressesMeteo and ButtonInsertElement) are fixed
        /// strings, not server control IDs.
        /// </summary>
        private void @__Render__control1(System.Web.UI.HtmlTextWriter @__w, System.Web.UI.Control parameterContainer) {
            // Writes 300 bytes starting at offset 3574 of the resource set in FrameworkInitialize.
            // 3574 plus 300 is 3874, where the final slice begins, so the two slices sit next to
            // each other in the resource.
            this.WriteUTF8ResourceString(@__w, 3574, 300, true);
            // Each child is rendered straight into the same writer, in the order the calls appear,
            // so output order follows these lines and not the order in Controls.
            parameterContainer.Controls[0].RenderControl(@__w);
            // Closes the caption cell and opens the value cell of the same row.
            @__w.Write("\r\n            </div>\r\n            <div>\r\n                ");
            parameterContainer.Controls[1].RenderControl(@__w);
            // Closes the gateway row and opens the next row div with class
            // talriLinInterface-insertParam; each row holds one caption cell and one value cell.
            @__w.Write("\r\n            </div>\r\n        </div>\r\n\r\n        <div class=\"talriLinInterface-insertParam\">\r\n            <div>\r\n                ");
            parameterContainer.Controls[2].RenderControl(@__w);
            @__w.Write("\r\n            </div>\r\n            <div>\r\n                ");
            parameterContainer.Controls[3].RenderControl(@__w);
            @__w.Write("\r\n            </div>\r\n        </div>\r\n\r\n        <div class=\"talriLinInterface-insertParam\">\r\n            <div>\r\n                ");
            parameterContainer.Controls[4].RenderControl(@__w);
            @__w.Write("\r\n            </div>\r\n            <div>\r\n                ");
            parameterContainer.Controls[5].RenderControl(@__w);
            // Closes the first block, which holds indices 0 to 5, and opens the
            // DeviceAddressesRelais section, where indices 6 to 9 form its two rows.
            @__w.Write("\r\n            </div>\r\n        </div>\r\n    </div>\r\n\r\n    <div ID=\"DeviceAddressesRelais\" class=\"talriLinInterfaceAddresses\">\r\n        <div class=\"talriLinInterface-insertParam\">\r\n            <div>\r\n                ");
            parameterContainer.Controls[6].RenderControl(@__w);
            @__w.Write("\r\n            </div>\r\n            <div>\r\n                ");
            parameterContainer.Controls[7].RenderControl(@__w);
            @__w.Write("\r\n            </div>\r\n        </div>\r\n        <div class=\"talriLinInterface-insertParam\">\r\n            <div>\r\n                ");
            parameterContainer.Controls[8].RenderControl(@__w);
            @__w.Write("\r\n            </div>\r\n            <div>\r\n                ");
            parameterContainer.Controls[9].RenderControl(@__w);
            // Ends DeviceAddressesRelais and opens DeviceAddressesSwitch for indices 10 to 13.
            @__w.Write("\r\n            </div>\r\n        </div>\r\n    </div>\r\n    <div ID=\"DeviceAddressesSwitch\" class=\"talriLinInterfaceAddresses\">\r\n        <div class=\"talriLinInterface-insertParam\">\r\n            <div>\r\n                ");
            parameterContainer.Controls[10].RenderControl(@__w);
            @__w.Write("\r\n            </div>\r\n            <div>\r\n                ");
            parameterContainer.Controls[11].RenderControl(@__w);
            @__w.Write("\r\n            </div>\r\n        </div>\r\n        <div class=\"talriLinInterface-insertParam\">\r\n            <div>\r\n                ");
            parameterContainer.Controls[12].RenderControl(@__w);
            @__w.Write("\r\n            </div>\r\n            <div>\r\n                ");
            parameterContainer.Controls[13].RenderControl(@__w);
            // Ends DeviceAddressesSwitch and opens DeviceAddressesDimmer for indices 14 to 17.
            @__w.Write("\r\n            </div>\r\n        </div>\r\n    </div>\r\n    <div ID=\"DeviceAddressesDimmer\" class=\"talriLinInterfaceAddresses\">\r\n        <div class=\"talriLinInterface-insertParam\">\r\n            <div>\r\n                ");
            parameterContainer.Controls[14].RenderControl(@__w);
            @__w.Write("\r\n            </div>\r\n            <div>\r\n                ");
            parameterContainer.Controls[15].RenderControl(@__w);
            @__w.Write("\r\n            </div>\r\n        </div>\r\n        <div class=\"talriLinInterface-insertParam\">\r\n            <div>\r\n                ");
            parameterContainer.Controls[16].RenderControl(@__w);
            @__w.Write("\r\n            </div>\r\n            <div>\r\n                ");
            parameterContainer.Controls[17].RenderControl(@__w);
            // Ends DeviceAddressesDimmer and opens DeviceAddressesShutter, whose six rows use
            // indices 18 to 29.
            @__w.Write("\r\n            </div>\r\n        </div>\r\n    </div>\r\n    <div ID=\"DeviceAddressesShutter\" class=\"talriLinInterfaceAddresses\">\r\n        <div class=\"talriLinInterface-insertParam\">\r\n            <div>\r\n                ");
            parameterContainer.Controls[18].RenderControl(@__w);
            @__w.Write("\r\n            </div>\r\n            <div>\r\n                ");
            parameterContainer.Controls[19].RenderControl(@__w);
            @__w.Write("\r\n            </div>\r\n        </div>\r\n        <div class=\"talriLinInterface-insertParam\">\r\n            <div>\r\n                ");
            parameterContainer.Controls[20].RenderControl(@__w);
            @__w.Write("\r\n            </div>\r\n            <div>\r\n                ");
            parameterContainer.Controls[21].RenderControl(@__w);
            @__w.Write("\r\n            </div>\r\n        </div>\r\n        <div class=\"talriLinInterface-insertParam\">\r\n            <div>\r\n                ");
            parameterContainer.Controls[22].RenderControl(@__w);
            @__w.Write("\r\n            </div>\r\n            <div>\r\n                ");
            parameterContainer.Controls[23].RenderControl(@__w);
            @__w.Write("\r\n            </div>\r\n        </div>\r\n        <div class=\"talriLinInterface-insertParam\">\r\n            <div>\r\n                ");
            parameterContainer.Controls[24].RenderControl(@__w);
            @__w.Write("\r\n            </div>\r\n            <div>\r\n                ");
            parameterContainer.Controls[25].RenderControl(@__w);
            @__w.Write("\r\n            </div>\r\n        </div>\r\n        <div class=\"talriLinInterface-insertParam\">\r\n            <div>\r\n                ");
            parameterContainer.Controls[26].RenderControl(@__w);
            @__w.Write("\r\n            </div>\r\n            <div>\r\n                ");
            parameterContainer.Controls[27].RenderControl(@__w);
            @__w.Write("\r\n            </div>\r\n        </div>\r\n        <div class=\"talriLinInterface-insertParam\">\r\n            <div>\r\n                ");
            parameterContainer.Controls[28].RenderControl(@__w);
            @__w.Write("\r\n            </div>\r\n            <div>\r\n                ");
            parameterContainer.Controls[29].RenderControl(@__w);
            // Ends DeviceAddressesShutter and opens DeviceAddressesDirector for indices 30 to 35.
            @__w.Write("\r\n            </div>\r\n        </div>\r\n    </div>\r\n    <div ID=\"DeviceAddressesDirector\" class=\"talriLinInterfaceAddresses\">\r\n        <div class=\"talriLinInterface-insertParam\">\r\n            <div>\r\n                ");
            parameterContainer.Controls[30].RenderControl(@__w);
            @__w.Write("\r\n            </div>\r\n            <div>\r\n                ");
            parameterContainer.Controls[31].RenderControl(@__w);
            @__w.Write("\r\n            </div>\r\n        </div>\r\n        <div class=\"talriLinInterface-insertParam\">\r\n            <div>\r\n                ");
            parameterContainer.Controls[32].RenderControl(@__w);
            @__w.Write("\r\n            </div>\r\n            <div>\r\n                ");
            parameterContainer.Controls[33].RenderControl(@__w);
            @__w.Write("\r\n            </div>\r\n        </div>\r\n        <div class=\"talriLinInterface-insertParam\">\r\n            <div>\r\n                ");
            parameterContainer.Controls[34].RenderControl(@__w);
            @__w.Write("\r\n            </div>\r\n            <div>\r\n                ");
            parameterContainer.Controls[35].RenderControl(@__w);
            // Ends DeviceAddressesDirector and opens DeviceAddressesDetector, a single row with
            // indices 36 and 37.
            @__w.Write("\r\n            </div>\r\n        </div>\r\n    </div>\r\n    <div ID=\"DeviceAddressesDetector\" class=\"talriLinInterfaceAddresses\">\r\n        <div class=\"talriLinInterface-insertParam\">\r\n            <div>\r\n                ");
            parameterContainer.Controls[36].RenderControl(@__w);
            @__w.Write("\r\n            </div>\r\n            <div>\r\n                ");
            parameterContainer.Controls[37].RenderControl(@__w);
            // Opens DeviceAddressesMeteo, whose two rows use indices 38 to 41, the value type list
            // being at 39.
            @__w.Write("\r\n            </div>\r\n        </div>\r\n    </div>\r\n    <div ID=\"DeviceAddressesMeteo\" class=\"talriLinInterfaceAddresses\">\r\n        <div class=\"talriLinInterface-insertParam\">\r\n            <div>\r\n                ");
            parameterContainer.Controls[38].RenderControl(@__w);
            @__w.Write("\r\n            </div>\r\n            <div>\r\n                ");
            parameterContainer.Controls[39].RenderControl(@__w);
            @__w.Write("\r\n            </div>\r\n        </div>\r\n        <div class=\"talriLinInterface-insertParam\">\r\n            <div>\r\n                ");
            parameterContainer.Controls[40].RenderControl(@__w);
            @__w.Write("\r\n            </div>\r\n            <div>\r\n                ");
            parameterContainer.Controls[41].RenderControl(@__w);
            // Opens the add button div. Its inline onclick calls CallInsertEibDevice() and returns
            // false, so clicking the div does not trigger the browser's default action.
            @__w.Write("\r\n            </div>\r\n        </div>\r\n    </div>\r\n    <div ID=\"ButtonInsertElement\" class=\"btn btn-default btn-sm\" style=\"margin-top: 8px; width: fit-content;\" onclick=\"CallInsertEibDevice(); return false;\">\r\n        ");
            // Index 42 is the Literal holding the BUTTON_ADD text, rendered inside the button div.
            parameterContainer.Controls[42].RenderControl(@__w);
            // Closes the open divs and starts a script block with a jQuery ready handler. The
            // string stops just after "#", so the next write supplies the element id used as the
            // selector.
            @__w.Write("\r\n    </div>\r\n\r\n</div>\r\n\r\n</div>\r\n\r\n\r\n<script>\r\n    $(function() {\r\n        $(\"#");
            // ListBoxDeviceType uses ClientIDMode.Static, so this writes "ListBoxDeviceType" and
            // the selector matches the select element rendered at index 5.
            @__w.Write(this.ListBoxDeviceType.ClientID);
            // Writes the rest of the script and markup: 2213 bytes from offset 3874, directly
            // after the first slice.
            this.WriteUTF8ResourceString(@__w, 3874, 2213, true);
        }
        
        /// <summary>
        /// Called by the framework during initialization. The base class runs first, then the
        /// resource pointer is set, and only then is the child tree built.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            // Points this instance at the resource the constructor loaded, starting at offset 0.
            // Both WriteUTF8ResourceString calls in __Render__control1 read their offsets from
            // this pointer, so it must be set before rendering.
            this.SetStringResourcePointer(global::ASP.panels_computer_assistants_insertelement_insertbabeibdevice_ascx.@__stringResource, 0);
            // Builds the 43 children and registers the render delegate; until this runs, Controls
            // is empty and the typed fields such as ListBoxDeviceType are unset.
            this.@__BuildControlTree(this);
        }
    }
}
