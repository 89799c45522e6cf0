using HouseBaseData;
using System;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;

namespace ASP {
    /// <summary>
    /// usercontrols_frame_ascx class.
    /// </summary>
    /// <remarks>
    /// Auto-generated class.
    /// </remarks>
    public class usercontrols_frame_ascx : global::UserControls_Frame {
        
        private static bool __initialized;
        
        private static object __stringResource;
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public usercontrols_frame_ascx() {
            this.AppRelativeVirtualPath = "~/UserControls/Frame.ascx";
            if ((global::ASP.usercontrols_frame_ascx.__initialized == false)) {
                global::ASP.usercontrols_frame_ascx.__stringResource = this.ReadStringResource();
                global::ASP.usercontrols_frame_ascx.__initialized = true;
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlDivInnerInfo() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            
            @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.DivInnerInfo = @__ctrl;
            @__ctrl.ID = "DivInnerInfo";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "display:none");
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        // The iframe is an HtmlGenericControl: Mono 6.8 has no HtmlIframe.
        private System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlIFrame() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            
            System.IServiceProvider __serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.HtmlControls.HtmlGenericControl)(__serviceProvider.GetService(typeof(System.Web.UI.HtmlControls.HtmlGenericControl))));
            }
            else {
                @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("iframe");
            }
            this.IFrame = @__ctrl;
            @__ctrl.ID = "IFrame";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("width", "99%");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("height", "99%");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("frameborder", "0");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("allowtransparency", "true");
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlDivIFrame() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            
            @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.DivIFrame = @__ctrl;
            @__ctrl.ID = "DivIFrame";
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl1 = this.__BuildControlDivInnerInfo();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl2 = this.__BuildControlIFrame();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControlTree(global::ASP.usercontrols_frame_ascx __ctrl) {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl1 = this.__BuildControlDivIFrame();
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            @__parser.AddParsedSubObject(@__ctrl1);
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            this.SetStringResourcePointer(global::ASP.usercontrols_frame_ascx.__stringResource, 0);
            this.__BuildControlTree(this);
        }
    }
}
