/*
 * Serves a page whose whole response is a PNG image rather than markup. The control tree holds no
 * children; it installs a render delegate that sets the content type and cache headers and then
 * copies whatever MkPic returns into the response stream. The first instance to find the static
 * flag unset reads the string resource and wraps the page's file dependencies, and later instances
 * reuse them. FrameworkInitialize then builds the tree, registers those dependencies and turns on
 * request validation.
 */
using System;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Drawing.Imaging;
using HouseBaseData;

public partial class UserControls_ControlImageGenerator : System.Web.UI.Page
{
}

namespace ASP {
    /// <summary>
    /// usercontrols_controlimagegenerator_aspx class.
    /// </summary>
    public class usercontrols_controlimagegenerator_aspx : global::UserControls_ControlImageGenerator, System.Web.IHttpHandler {
        
        /// <summary>
        /// Guards the one-time setup in the constructor, and is set only after the resource and
        /// dependencies are stored.
        /// </summary>
        private static bool __initialized;
        
        private static object __stringResource;
        
        /// <summary>
        /// Wrapped list of the page's markup and code file, shared by every instance and attached
        /// to each one in FrameworkInitialize.
        /// </summary>
        private static object __fileDependencies;
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public usercontrols_controlimagegenerator_aspx() {
            this.AppRelativeVirtualPath = "~/UserControls/ControlImageGenerator.aspx";
            if ((global::ASP.usercontrols_controlimagegenerator_aspx.__initialized == false)) {
                global::ASP.usercontrols_controlimagegenerator_aspx.__stringResource = this.ReadStringResource();
                string[] dependencies;
                dependencies = new string[2];
                dependencies[0] = "~/UserControls/ControlImageGenerator.aspx";
                dependencies[1] = "~/UserControls/ControlImageGenerator.aspx.cs";
                global::ASP.usercontrols_controlimagegenerator_aspx.__fileDependencies = this.GetWrappedFileDependencies(dependencies);
                global::ASP.usercontrols_controlimagegenerator_aspx.__initialized = true;
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControlTree(global::ASP.usercontrols_controlimagegenerator_aspx __ctrl) {
            this.InitializeCulture();
            // The delegate replaces normal child rendering, so the response body comes only from
            // __Render__control1.
            __ctrl.SetRenderMethodDelegate(new System.Web.UI.RenderMethod(this.__Render__control1));
        }
        
        private void __Render__control1(System.Web.UI.HtmlTextWriter __w, System.Web.UI.Control parameterContainer) {
            // Headers must be set before any bytes are written to the output stream.
            Response.ContentType = "image/png";
            // Clients and proxies may keep the image for 24 hours from now, measured in server
            // local time.
            Response.Cache.SetExpires(DateTime.Now.AddHours(24));
            Response.Cache.SetCacheability(HttpCacheability.Public);
            Response.Cache.SetValidUntilExpires(false);
            
            // The object MkPic returns is written out through its own WriteTo, so nothing else may
            // write to the response.
            MkPic().WriteTo(Response.OutputStream);
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            this.SetStringResourcePointer(global::ASP.usercontrols_controlimagegenerator_aspx.__stringResource, 0);
            this.__BuildControlTree(this);
            this.AddWrappedFileDependencies(global::ASP.usercontrols_controlimagegenerator_aspx.__fileDependencies);
            // The request's input collections are checked when they are next read, so query values
            // such as Text go through request validation.
            this.Request.ValidateInput();
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public override int GetTypeHashCode() {
            return 5381;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public override void ProcessRequest(System.Web.HttpContext context) {
            base.ProcessRequest(context);
        }
    }
}
