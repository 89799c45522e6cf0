/*
 * Renders a user control whose output is a script tag followed by FrameLiteral. The first instance
 * constructed reads a string resource into a static field that all instances share.
 * FrameworkInitialize points the control at that resource and builds a child tree holding one
 * Literal. A render delegate then writes the script tag with an app-resolved src, a block copied
 * from the resource, and the literal. The pointer has to be set before rendering, because the
 * resource writes read through it.
 */
namespace ASP {
    public class usercontrols_functionwizard_functionpagecontrol_ascx : global::UserControls_FunctionWizard_FunctionPageControl {
        
        private static bool @__initialized;

        private static object @__stringResource;

        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public usercontrols_functionwizard_functionpagecontrol_ascx() {
            this.AppRelativeVirtualPath = "~/UserControls/FunctionWizard/FunctionPageControl.ascx";
            // Only the first instance reads the resource. Later instances find the flag set and
            // reuse the stored object.
            if ((global::ASP.usercontrols_functionwizard_functionpagecontrol_ascx.@__initialized == false)) {
                global::ASP.usercontrols_functionwizard_functionpagecontrol_ascx.@__stringResource = this.ReadStringResource();
                global::ASP.usercontrols_functionwizard_functionpagecontrol_ascx.@__initialized = true;
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Literal @__BuildControlFrameLiteral() {
            System.Web.UI.WebControls.Literal @__ctrl;
            // If an activator is registered, it supplies the Literal. Otherwise the Literal is
            // created directly.
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Literal)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Literal))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Literal();
            }
            // Storing the Literal in the inherited field lets LoadPage set its Text.
            this.FrameLiteral = @__ctrl;
            @__ctrl.ID = "FrameLiteral";
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlTree(global::ASP.usercontrols_functionwizard_functionpagecontrol_ascx @__ctrl) {
            // With view state off, the literal's Text is not kept across postbacks, so it must be
            // set again on each request.
            @__ctrl.EnableViewState = false;
            System.Web.UI.WebControls.Literal @__ctrl1 = this.@__BuildControlFrameLiteral();
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            // The Literal becomes child 0, which the render delegate later reads as Controls[0].
            @__parser.AddParsedSubObject(@__ctrl1);
            // The delegate replaces default child rendering, so the literal is emitted only where
            // the delegate renders it.
            @__ctrl.SetRenderMethodDelegate(new global::System.Web.UI.RenderMethod(this.@__Render__control1));
        }
        
        private void @__Render__control1(global::System.Web.UI.HtmlTextWriter @__w, global::System.Web.UI.Control parameterContainer) {
            @__w.Write("\r\n\r\n");
            @__w.Write("<script id=\"ScriptAssistant\" type=\"text/javascript\" src=\"");
            // ResolveUrl turns the "~" prefix into a path under the application root.
            @__w.Write(this.Page.ResolveUrl("~/scripts/altavio-scriptAssistant.js?rev16382"));
            // Writes 271 bytes of the resource, starting at offset 0.
            this.WriteUTF8ResourceString(@__w, 0, 271, true);
            parameterContainer.Controls[0].RenderControl(@__w);
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            // This must run before the tree is built and rendered, since the resource writes
            // depend on the pointer.
            this.SetStringResourcePointer(global::ASP.usercontrols_functionwizard_functionpagecontrol_ascx.@__stringResource, 0);
            this.@__BuildControlTree(this);
        }
    }
}
