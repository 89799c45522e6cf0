namespace ASP {
    
    
    /// <summary>
    /// usercontrols_config_colorcontrol_ascx
    /// </summary>
    public class usercontrols_config_colorcontrol_ascx : global::UserControls_Config_ColorControl {
        
        /// <summary>
        /// Static fields for the current instance
        /// </summary>
        private static bool __initialized;
        
        private static object __stringResource;
        
        /// <summary>
        /// Constructor that initializes static fields for the current instance
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCode()]
        public usercontrols_config_colorcontrol_ascx() {
            this.AppRelativeVirtualPath = "~/UserControls/Config/ColorControl.ascx";
            if ((ASP.usercontrols_config_colorcontrol_ascx.__initialized == false)) {
                ASP.usercontrols_config_colorcontrol_ascx.__stringResource = this.ReadStringResource();
                ASP.usercontrols_config_colorcontrol_ascx.__initialized = true;
            }
        }
        
        /// <summary>
        /// BuildControlTextBoxColor builds the control TextBoxColor.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox __BuildControlTextBoxColor() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxColor = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBoxColor";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(80D, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.Attributes["class"] = "color";
            @__ctrl.ToolTip = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "COLOR_PICKER"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Install the ITemplate
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControlTree(global::ASP.usercontrols_config_colorcontrol_ascx @__ctrl) {
            System.Web.UI.WebControls.TextBox __ctrl1;
            __ctrl1 = this.__BuildControlTextBoxColor();
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(__ctrl1);
            @__ctrl.SetRenderMethodDelegate(new System.Web.UI.RenderMethod(this.__Render__control1));
        }
        
        private void __Render__control1(System.Web.UI.HtmlTextWriter __w, System.Web.UI.Control parameterContainer) {
            __w.Write("\r\n\r\n<script type=\"text/javascript\" src=\"");
            __w.Write(this.Page.ResolveUrl("~/scripts/jscolor/jscolor.js?rev16382"));
            __w.Write("\" ></script>\r\n");
            parameterContainer.Controls[0].RenderControl(__w);
        }
        
        /// <summary>
        /// FrameworkInitialize method
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCode()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            this.SetStringResourcePointer(ASP.usercontrols_config_colorcontrol_ascx.__stringResource, 0);
            this.__BuildControlTree(this);
        }
    }
}
