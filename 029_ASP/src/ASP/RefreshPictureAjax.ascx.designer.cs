using HouseBaseData;
using System;
using System.Threading;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
public partial class UserControls_RefreshPictureAjax {
    
    /// <summary>
    /// TimerUpdate control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.Timer TimerUpdate;
    
    /// <summary>
    /// RefreshPicture control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.WebControls.Image RefreshPicture;
    
    /// <summary>
    /// DivRefreshPicture control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivRefreshPicture;
    
    /// <summary>
    /// UpdatePanel control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.UpdatePanel UpdatePanel;
}

namespace ASP {
    /// <summary>
    /// usercontrols_refreshpictureajax_ascx class.
    /// </summary>
    public class usercontrols_refreshpictureajax_ascx : global::UserControls_RefreshPictureAjax {
        
        private static bool __initialized;
        
        private static object __stringResource;
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public usercontrols_refreshpictureajax_ascx() {
            this.AppRelativeVirtualPath = "~/UserControls/RefreshPictureAjax.ascx";
            if ((global::ASP.usercontrols_refreshpictureajax_ascx.__initialized == false)) {
                global::ASP.usercontrols_refreshpictureajax_ascx.__stringResource = this.ReadStringResource();
                global::ASP.usercontrols_refreshpictureajax_ascx.__initialized = true;
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.Timer __BuildControlTimerUpdate() {
            System.Web.UI.Timer @__ctrl;
            
            System.IServiceProvider __serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.Timer)(__serviceProvider.GetService(typeof(System.Web.UI.Timer))));
            }
            else {
                @__ctrl = new System.Web.UI.Timer();
            }
            this.TimerUpdate = @__ctrl;
            @__ctrl.ID = "TimerUpdate";
            @__ctrl.Interval = 2000;
            @__ctrl.Tick += new System.EventHandler<System.EventArgs>(this.TimerTick);
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Image __BuildControlRefreshPicture() {
            System.Web.UI.WebControls.Image @__ctrl;
            
            System.IServiceProvider __serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Image)(__serviceProvider.GetService(typeof(System.Web.UI.WebControls.Image))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Image();
            }
            this.RefreshPicture = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "RefreshPicture";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(640D, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.Height = new System.Web.UI.WebControls.Unit(460D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlDivRefreshPicture() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            
            @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.DivRefreshPicture = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "DivRefreshPicture";
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            System.Web.UI.WebControls.Image @__ctrl1 = this.__BuildControlRefreshPicture();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control2(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl1 = this.__BuildControlDivRefreshPicture();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.AsyncPostBackTrigger __BuildControl__control4() {
            System.Web.UI.AsyncPostBackTrigger @__ctrl;
            
            @__ctrl = new System.Web.UI.AsyncPostBackTrigger();
            @__ctrl.ControlID = "TimerUpdate";
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control3(System.Web.UI.UpdatePanelTriggerCollection @__ctrl) {
            System.Web.UI.AsyncPostBackTrigger @__ctrl1 = this.__BuildControl__control4();
            @__ctrl.Add(@__ctrl1);
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.UpdatePanel __BuildControlUpdatePanel() {
            System.Web.UI.UpdatePanel @__ctrl;
            
            System.IServiceProvider __serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.UpdatePanel)(__serviceProvider.GetService(typeof(System.Web.UI.UpdatePanel))));
            }
            else {
                @__ctrl = new System.Web.UI.UpdatePanel();
            }
            this.UpdatePanel = @__ctrl;
            @__ctrl.ContentTemplate = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control2));
            @__ctrl.ID = "UpdatePanel";
            @__ctrl.UpdateMode = System.Web.UI.UpdatePanelUpdateMode.Conditional;
            this.__BuildControl__control3(@__ctrl.Triggers);
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControlTree(global::ASP.usercontrols_refreshpictureajax_ascx __ctrl) {
            System.Web.UI.Timer @__ctrl1 = this.__BuildControlTimerUpdate();
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
            System.Web.UI.UpdatePanel @__ctrl2 = this.__BuildControlUpdatePanel();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            this.SetStringResourcePointer(global::ASP.usercontrols_refreshpictureajax_ascx.__stringResource, 0);
            this.__BuildControlTree(this);
        }
    }
}
