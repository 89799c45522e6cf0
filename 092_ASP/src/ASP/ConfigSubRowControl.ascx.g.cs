namespace ASP {
    
    
    /// <summary>
    /// usercontrols_config_configsubrowcontrol_ascx
    /// </summary>
    public class usercontrols_config_configsubrowcontrol_ascx : global::UserControls_Config_ConfigSubRowControl {
        
        /// <summary>
        /// Static fields for the current instance
        /// </summary>
        private static bool __initialized;
        
        private static object __stringResource;
        
        /// <summary>
        /// Constructor that initializes static fields for the current instance
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCode()]
        public usercontrols_config_configsubrowcontrol_ascx() {
            this.AppRelativeVirtualPath = "~/UserControls/Config/ConfigSubRowControl.ascx";
            if ((ASP.usercontrols_config_configsubrowcontrol_ascx.__initialized == false)) {
                ASP.usercontrols_config_configsubrowcontrol_ascx.__stringResource = this.ReadStringResource();
                ASP.usercontrols_config_configsubrowcontrol_ascx.__initialized = true;
            }
        }
        
        /// <summary>
        /// BuildControlLiteralTitle builds the control LiteralTitle.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Literal __BuildControlLiteralTitle() {
            System.Web.UI.WebControls.Literal @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Literal)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Literal))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Literal();
            }
            this.LiteralTitle = @__ctrl;
            @__ctrl.ID = "LiteralTitle";
            return @__ctrl;
        }
        
        /// <summary>
        /// BuildControlLiteralSubtitle builds the control LiteralSubtitle.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Literal __BuildControlLiteralSubtitle() {
            System.Web.UI.WebControls.Literal @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Literal)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Literal))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Literal();
            }
            this.LiteralSubtitle = @__ctrl;
            @__ctrl.ID = "LiteralSubtitle";
            return @__ctrl;
        }
        
        /// <summary>
        /// BuildControlDivKey builds the control DivKey.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlDivKey() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.DivKey = @__ctrl;
            @__ctrl.ID = "DivKey";
            @__ctrl.Attributes["class"] = "divkey";
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            System.Web.UI.WebControls.Literal __ctrl1;
            __ctrl1 = this.__BuildControlLiteralTitle();
            @__parser.AddParsedSubObject(__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    <br/>\r\n    <span style=\"font-size:x-small\">"));
            System.Web.UI.WebControls.Literal __ctrl2;
            __ctrl2 = this.__BuildControlLiteralSubtitle();
            @__parser.AddParsedSubObject(__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("</span>\r\n"));
            return @__ctrl;
        }
        
        /// <summary>
        /// BuildControlplaceHolderContent builds the control placeHolderContent.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.PlaceHolder __BuildControlplaceHolderContent() {
            System.Web.UI.WebControls.PlaceHolder @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.PlaceHolder)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.PlaceHolder))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.PlaceHolder();
            }
            this.placeHolderContent = @__ctrl;
            @__ctrl.ID = "placeHolderContent";
            return @__ctrl;
        }
        
        /// <summary>
        /// BuildControlDivValue builds the control DivValue.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlDivValue() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.DivValue = @__ctrl;
            @__ctrl.ID = "DivValue";
            @__ctrl.Attributes["class"] = "divvalue";
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            System.Web.UI.WebControls.PlaceHolder __ctrl1;
            __ctrl1 = this.__BuildControlplaceHolderContent();
            @__parser.AddParsedSubObject(__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
            return @__ctrl;
        }
        
        /// <summary>
        /// BuildControlDivLine builds the control DivLine.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlDivLine() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.DivLine = @__ctrl;
            @__ctrl.ID = "DivLine";
            @__ctrl.Attributes["class"] = "divline";
            return @__ctrl;
        }
        
        /// <summary>
        /// Install the ITemplate
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControlTree(global::ASP.usercontrols_config_configsubrowcontrol_ascx @__ctrl) {
            System.Web.UI.HtmlControls.HtmlGenericControl __ctrl1;
            __ctrl1 = this.__BuildControlDivKey();
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
            System.Web.UI.HtmlControls.HtmlGenericControl __ctrl2;
            __ctrl2 = this.__BuildControlDivValue();
            @__parser.AddParsedSubObject(__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
            System.Web.UI.HtmlControls.HtmlGenericControl __ctrl3;
            __ctrl3 = this.__BuildControlDivLine();
            @__parser.AddParsedSubObject(__ctrl3);
        }
        
        /// <summary>
        /// FrameworkInitialize method
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCode()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            this.SetStringResourcePointer(ASP.usercontrols_config_configsubrowcontrol_ascx.__stringResource, 0);
            this.__BuildControlTree(this);
        }
    }
}
