namespace ASP {
    
    
    /// <summary>
    /// usercontrols_animatedlistelement_ascx class.
    /// </summary>
    public class usercontrols_animatedlistelement_ascx : global::UserControls_AnimatedListElement {
        
        private static bool __initialized;
        
        private static object __stringResource;
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public usercontrols_animatedlistelement_ascx() {
            this.AppRelativeVirtualPath = "~/UserControls/AnimatedListElement.ascx";
            if ((global::ASP.usercontrols_animatedlistelement_ascx.__initialized == false)) {
                global::ASP.usercontrols_animatedlistelement_ascx.__stringResource = this.ReadStringResource();
                global::ASP.usercontrols_animatedlistelement_ascx.__initialized = true;
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlimageDiv() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            
            @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.imageDiv = @__ctrl;
            @__ctrl.ID = "imageDiv";
            @__ctrl.Visible = false;
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "cursor: pointer; width: 40px; height: 40px; line-height: 40px;margin-left: 40px");
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Image __BuildControlImage() {
            System.Web.UI.WebControls.Image @__ctrl;
            
            System.IServiceProvider __serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Image)(__serviceProvider.GetService(typeof(System.Web.UI.WebControls.Image))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Image();
            }
            this.Image = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "Image";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(40D, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.Height = new System.Web.UI.WebControls.Unit(40D, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.Visible = false;
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "cursor: pointer;");
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label __BuildControlElementLabel() {
            System.Web.UI.WebControls.Label @__ctrl;
            
            System.IServiceProvider __serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(__serviceProvider.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            this.ElementLabel = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "ElementLabel";
            @__ctrl.CssClass = "noselect";
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Panel __BuildControlElementMainPanel() {
            System.Web.UI.WebControls.Panel @__ctrl;
            
            System.IServiceProvider __serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Panel)(__serviceProvider.GetService(typeof(System.Web.UI.WebControls.Panel))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Panel();
            }
            this.ElementMainPanel = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "ElementMainPanel";
            @__ctrl.CssClass = "AnimatedListEntry_Element";
            @__ctrl.ClientIDMode = System.Web.UI.ClientIDMode.AutoID;
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl1 = this.__BuildControlimageDiv();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            System.Web.UI.WebControls.Image @__ctrl2 = this.__BuildControlImage();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    <div style=\"clear: both\"></div>\r\n    "));
            System.Web.UI.WebControls.Label @__ctrl3 = this.__BuildControlElementLabel();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n"));
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControlTree(global::ASP.usercontrols_animatedlistelement_ascx __ctrl) {
            System.Web.UI.WebControls.Panel @__ctrl1 = this.__BuildControlElementMainPanel();
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            @__parser.AddParsedSubObject(@__ctrl1);
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            this.SetStringResourcePointer(global::ASP.usercontrols_animatedlistelement_ascx.__stringResource, 0);
            this.__BuildControlTree(this);
        }
    }
}
