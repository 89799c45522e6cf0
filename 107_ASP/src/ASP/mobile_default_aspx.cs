/*
 * Builds the handler for ~/mobile/Default.aspx on top of Panels_Mobile_Default. The constructor
 * reads the page's string resource and file dependency list into static fields.
 * FrameworkInitialize, which the page runs before its lifecycle events, applies those values,
 * turns off view state and enables request validation.
 */
#pragma warning disable 1591

namespace ASP {
    
    
    /// <summary>
    /// mobile_default_aspx
    /// </summary>
    [global::System.Runtime.CompilerServices.CompilerGlobalScopeAttribute()]
    public class mobile_default_aspx : global::Panels_Mobile_Default, global::System.Web.IHttpHandler {
        
        private static bool @__initialized;
        
        private static object @__stringResource;
        
        private static object @__fileDependencies;
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public mobile_default_aspx() {
            string[] dependencies;
            this.AppRelativeVirtualPath = "~/mobile/Default.aspx";
            // This runs only while __initialized is false, so later instances reuse the static
            // string resource and wrapped dependencies instead of reading them again.
            if ((global::ASP.mobile_default_aspx.@__initialized == false)) {
                global::ASP.mobile_default_aspx.@__stringResource = this.ReadStringResource();
                dependencies = new string[2];
                dependencies[0] = "~/mobile/Default.aspx";
                dependencies[1] = "~/mobile/Default.aspx.cs";
                global::ASP.mobile_default_aspx.@__fileDependencies = this.GetWrappedFileDependencies(dependencies);
                global::ASP.mobile_default_aspx.@__initialized = true;
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlTree(global::ASP.mobile_default_aspx @__ctrl) {
            @__ctrl.EnableViewState = false;
            this.InitializeCulture();
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            // This points the page at the shared string resource before the control tree is built.
            this.SetStringResourcePointer(global::ASP.mobile_default_aspx.@__stringResource, 0);
            this.@__BuildControlTree(this);
            this.AddWrappedFileDependencies(global::ASP.mobile_default_aspx.@__fileDependencies);
            // Turns on request validation, so form, query string and cookie values are checked
            // when page code first reads them.
            this.Request.ValidateInput();
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public override int GetTypeHashCode() {
            return 5381;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public override void ProcessRequest(global::System.Web.HttpContext context) {
            base.ProcessRequest(context);
        }
    }
}
#pragma warning restore 1591
