namespace ASP {
    
    
    /// <summary>
    /// usercontrols_config_directorcontrol_ascx
    /// </summary>
    public class usercontrols_config_directorcontrol_ascx : global::UserControls_Config_DirectorControl {
        
        /// <summary>
        /// Static fields for the current instance
        /// </summary>
        private static bool __initialized;
        
        private static object __stringResource;
        
        /// <summary>
        /// Constructor that initializes static fields for the current instance
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCode()]
        public usercontrols_config_directorcontrol_ascx() {
            this.AppRelativeVirtualPath = "~/UserControls/Config/DirectorControl.ascx";
            if ((ASP.usercontrols_config_directorcontrol_ascx.__initialized == false)) {
                ASP.usercontrols_config_directorcontrol_ascx.__stringResource = this.ReadStringResource();
                ASP.usercontrols_config_directorcontrol_ascx.__initialized = true;
            }
        }
        
        /// <summary>
        /// BuildControlActualValue builds the control ActualValue.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.HiddenField __BuildControlActualValue() {
            System.Web.UI.WebControls.HiddenField @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.HiddenField)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.HiddenField))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.HiddenField();
            }
            this.ActualValue = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "ActualValue";
            return @__ctrl;
        }
        
        /// <summary>
        /// BuildControlContentPreset builds the control ContentPreset.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlContentPreset() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.ContentPreset = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "ContentPreset";
            @__ctrl.Attributes["class"] = "popup_label";
            @__ctrl.Attributes["style"] = "position:absolute;top:0px;left:0px;width:130px;height:25px;font-size:medium";
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            return @__ctrl;
        }
        
        /// <summary>
        /// BuildControlLabelValue builds the control LabelValue.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label __BuildControlLabelValue() {
            System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            this.LabelValue = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "LabelValue";
            return @__ctrl;
        }
        
        /// <summary>
        /// BuildControlLabelUnit builds the control LabelUnit.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label __BuildControlLabelUnit() {
            System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            this.LabelUnit = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "LabelUnit";
            return @__ctrl;
        }
        
        /// <summary>
        /// BuildControlButtonUp builds the control ButtonUp.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private global::ASP.usercontrols_button_ascx __BuildControlButtonUp() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            this.ButtonUp = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonUp";
            @__ctrl.Text = "+";
            @__ctrl.TextSize = "24";
            @__ctrl.Tooltip = "";
            return @__ctrl;
        }
        
        /// <summary>
        /// BuildControlButtonUp2 builds the control ButtonUp2.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private global::ASP.usercontrols_button_ascx __BuildControlButtonUp2() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            this.ButtonUp2 = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonUp2";
            @__ctrl.Text = "++";
            @__ctrl.TextSize = "24";
            @__ctrl.Tooltip = "";
            return @__ctrl;
        }
        
        /// <summary>
        /// BuildControlButtonDown builds the control ButtonDown.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private global::ASP.usercontrols_button_ascx __BuildControlButtonDown() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            this.ButtonDown = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonDown";
            @__ctrl.Text = "-";
            @__ctrl.TextSize = "24";
            @__ctrl.Tooltip = "";
            return @__ctrl;
        }
        
        /// <summary>
        /// BuildControlButtonDown2 builds the control ButtonDown2.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private global::ASP.usercontrols_button_ascx __BuildControlButtonDown2() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            this.ButtonDown2 = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonDown2";
            @__ctrl.Text = "--";
            @__ctrl.TextSize = "24";
            @__ctrl.Tooltip = "";
            return @__ctrl;
        }
        
        /// <summary>
        /// BuildControl__control3 builds the control tree.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control3(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n<div style=\"position:relative;width:245px;height:105px\">\r\n    "));
            System.Web.UI.WebControls.HiddenField __ctrl1;
            __ctrl1 = this.__BuildControlActualValue();
            @__parser.AddParsedSubObject(__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            System.Web.UI.HtmlControls.HtmlGenericControl __ctrl2;
            __ctrl2 = this.__BuildControlContentPreset();
            @__parser.AddParsedSubObject(__ctrl2);
            @__parser.AddParsedSubObject(this.CreateResourceBasedLiteralControl(0, 313, true));
            System.Web.UI.WebControls.Label __ctrl3;
            __ctrl3 = this.__BuildControlLabelValue();
            @__parser.AddParsedSubObject(__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        </div>\r\n        <div id=\"Div3\" style=\"position:absolute;top:5px;" +
                    "left:90px;width:40px;height:35px;font-family:Arial;font-size:medium;color:White" +
                    ";\">\r\n            "));
            System.Web.UI.WebControls.Label __ctrl4;
            __ctrl4 = this.__BuildControlLabelUnit();
            @__parser.AddParsedSubObject(__ctrl4);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        </div>\r\n    </div>\r\n    <div style=\"position:absolute;top:0px;r" +
                    "ight:55px\">\r\n        "));
            global::ASP.usercontrols_button_ascx __ctrl5;
            __ctrl5 = this.__BuildControlButtonUp();
            @__parser.AddParsedSubObject(__ctrl5);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    </div>\r\n    <div style=\"position:absolute;top:0px;right:0px\">\r\n       " +
                    " "));
            global::ASP.usercontrols_button_ascx __ctrl6;
            __ctrl6 = this.__BuildControlButtonUp2();
            @__parser.AddParsedSubObject(__ctrl6);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    </div>\r\n    <div style=\"position:absolute;top:55px;right:55p" +
                    "x\">\r\n        "));
            global::ASP.usercontrols_button_ascx __ctrl7;
            __ctrl7 = this.__BuildControlButtonDown();
            @__parser.AddParsedSubObject(__ctrl7);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    </div>\r\n    <div style=\"position:absolute;top:55px;right:0px\">" +
                    "\r\n        "));
            global::ASP.usercontrols_button_ascx __ctrl8;
            __ctrl8 = this.__BuildControlButtonDown2();
            @__parser.AddParsedSubObject(__ctrl8);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    </div>\r\n</div>\r\n"));
        }
        
        /// <summary>
        /// BuildControl__control2 builds the control tree.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.UpdatePanel __BuildControl__control2() {
            System.Web.UI.UpdatePanel @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.UpdatePanel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.UpdatePanel))));
            }
            else {
                @__ctrl = new System.Web.UI.UpdatePanel();
            }
            @__ctrl.ContentTemplate = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control3));
            return @__ctrl;
        }
        
        /// <summary>
        /// Install the ITemplate
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControlTree(global::ASP.usercontrols_config_directorcontrol_ascx @__ctrl) {
            System.Web.UI.UpdatePanel __ctrl1;
            __ctrl1 = this.__BuildControl__control2();
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(__ctrl1);
        }
        
        /// <summary>
        /// FrameworkInitialize method
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCode()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            this.SetStringResourcePointer(ASP.usercontrols_config_directorcontrol_ascx.__stringResource, 0);
            this.__BuildControlTree(this);
        }
    }
}
