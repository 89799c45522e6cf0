/*
 * Builds the control tree for the multi-button user control: a hidden field named Selected, a
 * blank literal, then an empty PlaceHolder named PlaceHolderControl. Each build method assigns the
 * new control to its field in UserControls_MultiButtonControl, so the base class can read Selected
 * and fill PlaceHolderControl. FrameworkInitialize sets the string resource pointer and then
 * builds the tree. The resource itself is read once into static fields by the first instance.
 */
namespace ASP {
    public class usercontrols_multibuttoncontrol_ascx : global::UserControls_MultiButtonControl {
        /// <summary>
        /// Shared by all instances; false until the first constructor has stored the string
        /// resource.
        /// </summary>
        private static bool @__initialized;
        private static object @__stringResource;
        [System.Diagnostics.DebuggerNonUserCode]
        public usercontrols_multibuttoncontrol_ascx() {
            // Only the first instance reads the resource; every later instance reuses the stored
            // object.
            if ((global::ASP.usercontrols_multibuttoncontrol_ascx.@__initialized == false)) {
                global::ASP.usercontrols_multibuttoncontrol_ascx.@__stringResource = this.ReadStringResource();
                global::ASP.usercontrols_multibuttoncontrol_ascx.@__initialized = true;
            }
            this.AppRelativeVirtualPath = "~/UserControls/MultiButtonControl.ascx";
        }
        [System.Diagnostics.DebuggerNonUserCode]
        private global::System.Web.UI.WebControls.HiddenField @__BuildControlSelected() {
            global::System.Web.UI.WebControls.HiddenField @__ctrl;
            // If WebObjectActivator is set, the hidden field comes from its GetService; otherwise
            // it is created with new.
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.HiddenField)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.HiddenField))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.HiddenField();
            }
            // Stored in the base class field before its ID is set, so base code works with this
            // exact control.
            this.Selected = @__ctrl;
            @__ctrl.ID = "Selected";
            return @__ctrl;
        }
        [System.Diagnostics.DebuggerNonUserCode]
        private global::System.Web.UI.WebControls.PlaceHolder @__BuildControlPlaceHolderControl() {
            global::System.Web.UI.WebControls.PlaceHolder @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.PlaceHolder)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.PlaceHolder))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.PlaceHolder();
            }
            // The placeholder gets no children here; the base class is left to populate it.
            this.PlaceHolderControl = @__ctrl;
            @__ctrl.ID = "PlaceHolderControl";
            return @__ctrl;
        }
        [System.Diagnostics.DebuggerNonUserCode]
        private void @__BuildControlTree(global::ASP.usercontrols_multibuttoncontrol_ascx @__ctrl) {
            global::System.Web.UI.WebControls.HiddenField @__ctrl1;
            @__ctrl1 = this.@__BuildControlSelected();
            // The hidden field is added before the placeholder, so it renders first, followed by
            // the blank line literal.
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n"));
            global::System.Web.UI.WebControls.PlaceHolder @__ctrl2;
            @__ctrl2 = this.@__BuildControlPlaceHolderControl();
            @__parser.AddParsedSubObject(@__ctrl2);
        }
        [System.Diagnostics.DebuggerNonUserCode]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            // The pointer must be set after base.FrameworkInitialize and before the tree is built,
            // matching the order in the message entry control.
            this.SetStringResourcePointer(global::ASP.usercontrols_multibuttoncontrol_ascx.@__stringResource, 0);
            this.@__BuildControlTree(this);
        }
    }
}
