/*
 * Builds a hidden selection field and an empty container div, then replaces normal child rendering
 * with a custom render method. That method writes text from the shared string resource, puts the
 * hidden field's client ID between two text spans, and then renders the two children by position.
 * Both controls are assigned to the fields of the base class
 * UserControls_Config_ImageSelectableGridControl as they are built.
 */
namespace ASP {
    

    /// <summary>
    /// usercontrols_config_imageselectablegridcontrol_ascx 的摘要描述
    /// </summary>
    public class usercontrols_config_imageselectablegridcontrol_ascx : global::UserControls_Config_ImageSelectableGridControl {
        
        /// <summary>
        /// Static flag shared by all instances; set after the first instance has read the string
        /// resource.
        /// </summary>
        private static bool @__initialized;
        
        private static object @__stringResource;
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public usercontrols_config_imageselectablegridcontrol_ascx() {
            this.AppRelativeVirtualPath = "~/UserControls/Config/ImageSelectableGridControl.ascx";
            // Only the first instance reads the resource; later instances reuse the static copy.
            if ((global::ASP.usercontrols_config_imageselectablegridcontrol_ascx.@__initialized == false)) {
                global::ASP.usercontrols_config_imageselectablegridcontrol_ascx.@__stringResource = this.ReadStringResource();
                global::ASP.usercontrols_config_imageselectablegridcontrol_ascx.@__initialized = true;
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.HiddenField @__BuildControlHiddenFieldSelection() {
            global::System.Web.UI.WebControls.HiddenField @__ctrl;
            global::System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.HiddenField)(@__activator.GetService(typeof(global::System.Web.UI.WebControls.HiddenField))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.HiddenField();
            }
            // Stored in the base-class field so the render method can write its ClientID.
            this.HiddenFieldSelection = @__ctrl;
            @__ctrl.ID = "HiddenFieldSelection";
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlDivContainer() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            // Starts with only a newline literal as its content.
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.DivContainer = @__ctrl;
            @__ctrl.ID = "DivContainer";
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n"));
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlTree(global::ASP.usercontrols_config_imageselectablegridcontrol_ascx @__ctrl) {
            // The order in which children are added fixes the indexes the render method uses: the
            // hidden field becomes Controls[0] and the div becomes Controls[1].
            global::System.Web.UI.WebControls.HiddenField @__ctrl1 = this.@__BuildControlHiddenFieldSelection();
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(@__ctrl1);
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl2 = this.@__BuildControlDivContainer();
            @__parser.AddParsedSubObject(@__ctrl2);
            // With a render delegate set, rendering goes through __Render__control1 instead of the
            // default child loop, so the children appear only where that method renders them.
            @__ctrl.SetRenderMethodDelegate(new global::System.Web.UI.RenderMethod(this.@__Render__control1));
        }
        
        private void @__Render__control1(global::System.Web.UI.HtmlTextWriter @__w, global::System.Web.UI.Control parameterContainer) {
            // Writes a span of the resource block attached in FrameworkInitialize, given by an
            // offset and a length into that block.
            WriteUTF8ResourceString(@__w, 1510, 328, true);
            // The ClientID is written raw between the two spans, so the surrounding markup carries
            // the same id the hidden field renders with.
            @__w.Write(this.HiddenFieldSelection.ClientID);
            WriteUTF8ResourceString(@__w, 1838, 381, true);
            parameterContainer.Controls[0].RenderControl(@__w);
            @__w.Write("\r\n");
            parameterContainer.Controls[1].RenderControl(@__w);
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            // The resource pointer has to be set before the tree is built and rendered, because
            // the render method reads from it.
            this.SetStringResourcePointer(global::ASP.usercontrols_config_imageselectablegridcontrol_ascx.@__stringResource, 0);
            this.@__BuildControlTree(this);
        }
    }
}
