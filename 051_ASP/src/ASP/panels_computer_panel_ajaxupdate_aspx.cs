/*
 * Serves ~/Panels/Computer/Panel/AjaxUpdate.aspx as an HTTP handler that builds no controls of its
 * own, so its behaviour comes from the inherited Panels_Computer_Panel_AjaxUpdate class. On first
 * use, the constructor caches a string resource and the file dependency list in static fields.
 * FrameworkInitialize then gives both to each instance, applies the culture and turns on request
 * validation before the life cycle continues through ProcessRequest.
 */
namespace ASP {
    using System.Web;
    using System.Web.Caching;
    using System.Web.Profile;
    using System.Web.Security;
    using System.Web.SessionState;
    using System.Web.UI;
    using System.Web.UI.HtmlControls;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;
    
    
    public class panels_computer_panel_ajaxupdate_aspx : global::Panels_Computer_Panel_AjaxUpdate, System.Web.IHttpHandler {
        
        /// <summary>
        /// Shared by every instance. Once it is true, later constructors skip re-reading the
        /// resource and rebuilding the dependency list.
        /// </summary>
        private static bool @__initialized;
        
        private static object @__stringResource;
        
        private static object @__fileDependencies;
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public panels_computer_panel_ajaxupdate_aspx() {
            this.AppRelativeVirtualPath = "~/Panels/Computer/Panel/AjaxUpdate.aspx";
            if ((ASP.panels_computer_panel_ajaxupdate_aspx.@__initialized == false)) {
                ASP.panels_computer_panel_ajaxupdate_aspx.@__stringResource = this.ReadStringResource();
                string[] dependencies;
                dependencies = new string[2];
                dependencies[0] = "~/Panels/Computer/Panel/AjaxUpdate.aspx";
                dependencies[1] = "~/Panels/Computer/Panel/AjaxUpdate.aspx.cs";
                // Lists just the page and its code file. The wrapped result is attached to each
                // response in FrameworkInitialize.
                ASP.panels_computer_panel_ajaxupdate_aspx.@__fileDependencies = this.GetWrappedFileDependencies(dependencies);
                ASP.panels_computer_panel_ajaxupdate_aspx.@__initialized = true;
            }
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlTree(ASP.panels_computer_panel_ajaxupdate_aspx @__ctrl) {
            this.InitializeCulture();
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            this.SetStringResourcePointer(ASP.panels_computer_panel_ajaxupdate_aspx.@__stringResource, 0);
            this.@__BuildControlTree(this);
            this.AddWrappedFileDependencies(ASP.panels_computer_panel_ajaxupdate_aspx.@__fileDependencies);
            // Turns on request validation, so form, query-string and cookie values are checked
            // when the handler code reads them.
            this.Request.ValidateInput();
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public override int GetTypeHashCode() {
            return 5381;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public override void ProcessRequest(System.Web.HttpContext context) {
            base.ProcessRequest(context);
        }
    }
}
