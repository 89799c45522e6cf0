namespace ASP {
    
    
    /// <summary>
    /// panels_computer_assistants_energy_energy_aspx class.
    /// </summary>
    /// <remarks>
    /// Auto-generated class. The page keeps the chosen day in the session, so it asks for it.
    /// </remarks>
    public class panels_computer_assistants_energy_energy_aspx : global::Panels_Computer_Assistants_Energy_Energy, System.Web.IHttpHandler, System.Web.SessionState.IRequiresSessionState {
        
        private static bool @__initialized;
        
        private static object @__stringResource;
        
        private static object @__fileDependencies;
        
        /// <summary>
        /// panels_computer_assistants_energy_energy_aspx constructor.
        /// </summary>
        /// <remarks>
        /// Auto-generated constructor.
        /// </remarks>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public panels_computer_assistants_energy_energy_aspx() {
            string[] dependencies;
            this.AppRelativeVirtualPath = "~/Panels/Computer/Assistants/Energy/Energy.aspx";
            if ((global::ASP.panels_computer_assistants_energy_energy_aspx.@__initialized == false)) {
                global::ASP.panels_computer_assistants_energy_energy_aspx.@__stringResource = this.ReadStringResource();
                dependencies = new string[12];
                dependencies[0] = "~/MasterPages/Bootstrap.master.cs";
                dependencies[1] = "~/UserControls/AnimatedListElements.ascx";
                dependencies[2] = "~/Panels/Computer/Assistants/Energy/Energy.aspx.cs";
                dependencies[3] = "~/Panels/Computer/Assistants/Energy/Energy.aspx";
                dependencies[4] = "~/UserControls/AnimatedListElement.ascx";
                dependencies[5] = "~/MasterPages/Bootstrap.master";
                dependencies[6] = "~/UserControls/AnimatedListElements.ascx.cs";
                dependencies[7] = "~/UserControls/BootstrapButton.ascx";
                dependencies[8] = "~/UserControls/AnimatedListElement.ascx.cs";
                dependencies[9] = "~/UserControls/GraphControl.ascx";
                dependencies[10] = "~/UserControls/GraphControl.ascx.cs";
                dependencies[11] = "~/UserControls/BootstrapButton.ascx.cs";
                global::ASP.panels_computer_assistants_energy_energy_aspx.@__fileDependencies = this.GetWrappedFileDependencies(dependencies);
                global::ASP.panels_computer_assistants_energy_energy_aspx.@__initialized = true;
            }
        }
        
        /// <summary>
        /// @__BuildControlContent1 function.
        /// </summary>
        /// <remarks>
        /// Auto-generated method.
        /// </remarks>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlContent1(System.Web.UI.Control @__ctrl) {
            @__ctrl.SetRenderMethodDelegate(new System.Web.UI.RenderMethod(this.@__RenderContent1));
        }
        
        /// <summary>
        /// @__RenderContent1 function.
        /// </summary>
        /// <remarks>
        /// Auto-generated method.
        /// </remarks>
        private void @__RenderContent1(System.Web.UI.HtmlTextWriter @__w, System.Web.UI.Control parameterContainer) {
            @__w.Write("\r\n    <link rel=\"stylesheet\" type=\"text/css\" href=\"");
            @__w.Write(this.Page.ResolveUrl("~/css/altavio-dashboard.css?rev16382"));
            @__w.Write("\"/>\r\n    <link rel=\"stylesheet\" type=\"text/css\" href=\"");
            @__w.Write(this.Page.ResolveUrl("~/css/altavio-metering.css?rev16382"));
            @__w.Write("\"/>\r\n    <link rel=\"stylesheet\" type=\"text/css\" href=\"");
            @__w.Write(this.Page.ResolveUrl("~/css/altavio-meteo.css?rev16382"));
            @__w.Write("\"/>\r\n");
        }

        /// <summary>
        /// @__BuildControlLabelActValue function.
        /// </summary>
        /// <remarks>
        /// Auto-generated method.
        /// </remarks>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControlLabelActValue() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = (global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label)));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            this.LabelActValue = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.CssClass = "font-22 text-center";
            @__ctrl.ID = "LabelActValue";
            return @__ctrl;
        }
        
        /// <summary>
        /// @__BuildControlLabelCar function.
        /// </summary>
        /// <remarks>
        /// Auto-generated method.
        /// </remarks>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControlLabelCar() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = (global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label)));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            this.LabelCar = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "LabelCar";
            @__ctrl.CssClass = "font-22 text-alien";
            return @__ctrl;
        }

        /// <summary>
        /// @__BuildControlChargingDiv function.
        /// </summary>
        /// <remarks>
        /// Auto-generated method.
        /// </remarks>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlChargingDiv() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.ChargingDiv = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "ChargingDiv";
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                    <div class=\"tmi-car rotateChar font-50 text-alien\" style=\"height: 50px" +
                        "\"></div>\r\n                    <div class=\"tmi-power rotateChar90 font-22 text-alien" +
                        " charging-symbol\" style=\"height: 20px\"></div>\r\n                    "));
            global::System.Web.UI.WebControls.Label @__ctrl1 = this.__BuildControlLabelCar();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(this.CreateResourceBasedLiteralControl(2366, 653, true));
            return @__ctrl;
        }
        
        /// <summary>
        /// @__BuildControlLabelHomeEnergyUse function.
        /// </summary>
        /// <remarks>
        /// Auto-generated method.
        /// </remarks>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControlLabelHomeEnergyUse() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = (global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label)));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            this.LabelHomeEnergyUse = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "LabelHomeEnergyUse";
            @__ctrl.CssClass = "font-22 text-alien";
            return @__ctrl;
        }
        
        /// <summary>
        /// @__BuildControlLabelBatteryPercewntage function.
        /// </summary>
        /// <remarks>
        /// Auto-generated method.
        /// </remarks>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControlLabelBatteryPercewntage() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = (global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label)));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            this.LabelBatteryPercewntage = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "LabelBatteryPercewntage";
            @__ctrl.CssClass = "font-22 text-alien";
            return @__ctrl;
        }
        
        /// <summary>
        /// @__BuildControlLabelBattery function.
        /// </summary>
        /// <remarks>
        /// Auto-generated method.
        /// </remarks>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControlLabelBattery() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = (global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label)));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            this.LabelBattery = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "LabelBattery";
            @__ctrl.CssClass = "font-22 text-alien";
            return @__ctrl;
        }
        
        /// <summary>
        /// @__BuildControlDiv1 function.
        /// </summary>
        /// <remarks>
        /// Auto-generated method.
        /// </remarks>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlDiv1() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.Div1 = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "Div1";
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                    <div class=\"tmi-battery rotateChar font-50 text-alien\" s" +
                        "tyle=\"height: 50px\"></div>\r\n                    "));
            global::System.Web.UI.WebControls.Label @__ctrl1 = this.__BuildControlLabelBatteryPercewntage();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                    <div class=\"clearNoSpace\"></div>\r\n                    "));
            global::System.Web.UI.WebControls.Label @__ctrl2 = this.__BuildControlLabelBattery();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                "));
            return @__ctrl;
        }
        
        /// <summary>
        /// @__BuildControlLabelSolarProduction function.
        /// </summary>
        /// <remarks>
        /// Auto-generated method.
        /// </remarks>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControlLabelSolarProduction() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = (global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label)));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            this.LabelSolarProduction = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "LabelSolarProduction";
            @__ctrl.CssClass = "font-22 text-alien";
            return @__ctrl;
        }
        
        /// <summary>
        /// @__BuildControl__control2 function.
        /// </summary>
        /// <remarks>
        /// Auto-generated method.
        /// </remarks>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControl__control2() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = (global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label)));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.CssClass = "font-20";
            @__ctrl.Text = "Unabhängigkeit ";
            return @__ctrl;
        }
        
        /// <summary>
        /// @__BuildControlLabelStandalone function.
        /// </summary>
        /// <remarks>
        /// Auto-generated method.
        /// </remarks>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControlLabelStandalone() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = (global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label)));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            this.LabelStandalone = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.CssClass = "font-25 text-alien";
            @__ctrl.ID = "LabelStandalone";
            return @__ctrl;
        }
        
        /// <summary>
        /// @__BuildControl__control3 function.
        /// </summary>
        /// <remarks>
        /// Auto-generated method.
        /// </remarks>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControl__control3() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = (global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label)));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.CssClass = "font-20 text-center";
            @__ctrl.Text = "Energie verbraucht ";
            return @__ctrl;
        }
        
        /// <summary>
        /// @__BuildControlLabelEnergyBoughtUsed function.
        /// </summary>
        /// <remarks>
        /// Auto-generated method.
        /// </remarks>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControlLabelEnergyBoughtUsed() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = (global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label)));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            this.LabelEnergyBoughtUsed = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.CssClass = "font-22 text-center";
            @__ctrl.ID = "LabelEnergyBoughtUsed";
            return @__ctrl;
        }
        
        /// <summary>
        /// @__BuildControl__control4 function.
        /// </summary>
        /// <remarks>
        /// Auto-generated method.
        /// </remarks>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControl__control4() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = (global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label)));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.CssClass = "font-20";
            @__ctrl.Text = "Energie verkauft";
            return @__ctrl;
        }
        
        /// <summary>
        /// @__BuildControlLabelEnergySold function.
        /// </summary>
        /// <remarks>
        /// Auto-generated method.
        /// </remarks>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControlLabelEnergySold() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = (global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label)));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            this.LabelEnergySold = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.CssClass = "font-22 text-alien";
            @__ctrl.ID = "LabelEnergySold";
            return @__ctrl;
        }
        
        /// <summary>
        /// @__BuildControl__control5 function.
        /// </summary>
        /// <remarks>
        /// Auto-generated method.
        /// </remarks>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControl__control5() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = (global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label)));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.CssClass = "font-20";
            @__ctrl.Text = "~Kosten";
            return @__ctrl;
        }
        
        /// <summary>
        /// @__BuildControlLabelFinancial function.
        /// </summary>
        /// <remarks>
        /// Auto-generated method.
        /// </remarks>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControlLabelFinancial() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = (global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label)));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            this.LabelFinancial = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.CssClass = "font-22";
            @__ctrl.ID = "LabelFinancial";
            return @__ctrl;
        }
        
        /// <summary>
        /// @__BuildControlDayBack function.
        /// </summary>
        /// <remarks>
        /// Auto-generated method.
        /// </remarks>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Button @__BuildControlDayBack() {
            global::System.Web.UI.WebControls.Button @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = (global::System.Web.UI.WebControls.Button)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Button)));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Button();
            }
            this.DayBack = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.CssClass = "btn btn-default mr-3";
            @__ctrl.ID = "DayBack";
            @__ctrl.Text = "<";
            @__ctrl.Click += new System.EventHandler(this.DayBack_OnClick);
            return @__ctrl;
        }
        
        /// <summary>
        /// @__BuildControlLabelDate function.
        /// </summary>
        /// <remarks>
        /// Auto-generated method.
        /// </remarks>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControlLabelDate() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = (global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label)));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            this.LabelDate = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "LabelDate";
            @__ctrl.ClientIDMode = System.Web.UI.ClientIDMode.Static;
            @__ctrl.CssClass = "text-center font-22";
            return @__ctrl;
        }
        
        /// <summary>
        /// @__BuildControlButtonDayForwoard function.
        /// </summary>
        /// <remarks>
        /// Auto-generated method.
        /// </remarks>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Button @__BuildControlButtonDayForwoard() {
            global::System.Web.UI.WebControls.Button @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = (global::System.Web.UI.WebControls.Button)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Button)));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Button();
            }
            this.ButtonDayForwoard = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.CssClass = "btn btn-default ml-3";
            @__ctrl.ID = "ButtonDayForwoard";
            @__ctrl.Text = ">";
            @__ctrl.Click += new System.EventHandler(this.ButtonDayForwoard_OnClick);
            return @__ctrl;
        }
        
        /// <summary>
        /// @__BuildControlLabelContainer function.
        /// </summary>
        /// <remarks>
        /// Auto-generated method.
        /// </remarks>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlLabelContainer() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.LabelContainer = @__ctrl;
            @__ctrl.TemplateControl = this;
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "centerChildren col-12 ml-5");
            @__ctrl.ID = "LabelContainer";
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\r\n    "));
            return @__ctrl;
        }
        
        /// <summary>
        /// @__BuildControlContent function.
        /// </summary>
        /// <remarks>
        /// Auto-generated method.
        /// </remarks>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlContent(System.Web.UI.Control @__ctrl) {
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(this.CreateResourceBasedLiteralControl(3019, 1026, true));
            global::System.Web.UI.WebControls.Label @__ctrl1 = this.__BuildControlLabelActValue();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            </div>\r\n        </div>\r\n\r\n        \r\n        <div cl" +
                        "ass=\"col-4 align-left h-100\" style=\"border-right: 1px solid gray;min-height: " +
                        "145px\">\r\n            \r\n            <div class=\"col-6 align-left\">\r\n       " +
                        "         "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl2 = this.__BuildControlChargingDiv();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(this.CreateResourceBasedLiteralControl(4045, 294, true));
            global::System.Web.UI.WebControls.Label @__ctrl3 = this.__BuildControlLabelHomeEnergyUse();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                    </div>\r\n                </div>\r\n            </div" +
                        ">\r\n        </div>\r\n\r\n        \r\n        <div class=\"col-4 align-left cent" +
                        "erChildren\">\r\n\r\n            \r\n            <div class=\"col-6 align-left\">\r" +
                        "\n                "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl4 = this.__BuildControlDiv1();
            @__parser.AddParsedSubObject(@__ctrl4);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            </div>\r\n\r\n            \r\n            <div class=\"col-6 alig" +
                        "n-left\">\r\n                <div>\r\n                    <div class=\"tmi-prod" +
                        "uction rotateChar font-50 text-alien\"></div>\r\n                    <div>" +
                        "\r\n                        "));
            global::System.Web.UI.WebControls.Label @__ctrl5 = this.__BuildControlLabelSolarProduction();
            @__parser.AddParsedSubObject(@__ctrl5);
            @__parser.AddParsedSubObject(this.CreateResourceBasedLiteralControl(4339, 627, true));
            global::System.Web.UI.WebControls.Label @__ctrl6 = this.__BuildControl__control2();
            @__parser.AddParsedSubObject(@__ctrl6);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            <div class=\"clearsmallSpace\"></div>\r\n            "));
            global::System.Web.UI.WebControls.Label @__ctrl7 = this.__BuildControlLabelStandalone();
            @__parser.AddParsedSubObject(@__ctrl7);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        </div>\r\n    </div>\r\n    <div class=\"align-left ml-3 pr-3 mt-5\" style=\"bor" +
                        "der-right: 1px solid gray;max-width: 185px\">\r\n        <div class=\"text-center" +
                        "\">\r\n            "));
            global::System.Web.UI.WebControls.Label @__ctrl8 = this.__BuildControl__control3();
            @__parser.AddParsedSubObject(@__ctrl8);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            <div class=\"clearsmallSpace\"></div>\r\n            "));
            global::System.Web.UI.WebControls.Label @__ctrl9 = this.__BuildControlLabelEnergyBoughtUsed();
            @__parser.AddParsedSubObject(@__ctrl9);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        </div>\r\n    </div>\r\n    <div class=\"align-left ml-3 mt-5\" style=\"max" +
                        "-width: 160px;\">\r\n        <div class=\"text-center\">\r\n            "));
            global::System.Web.UI.WebControls.Label @__ctrl10 = this.__BuildControl__control4();
            @__parser.AddParsedSubObject(@__ctrl10);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            "));
            global::System.Web.UI.WebControls.Label @__ctrl11 = this.__BuildControlLabelEnergySold();
            @__parser.AddParsedSubObject(@__ctrl11);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            <div class=\"clearsmallSpace\"></div>\r\n            "));
            global::System.Web.UI.WebControls.Label @__ctrl12 = this.__BuildControl__control5();
            @__parser.AddParsedSubObject(@__ctrl12);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            "));
            global::System.Web.UI.WebControls.Label @__ctrl13 = this.__BuildControlLabelFinancial();
            @__parser.AddParsedSubObject(@__ctrl13);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        </div>\r\n    </div>\r\n\r\n    <div class=\"clearNoSpace\"></div>\r\n</di" +
                        "v>\r\n\r\n<div class=\"clearsmallSpace\"></div>\r\n\r\n\r\n<div class=\"col-12\" style=\"" +
                        "height: 550px\">\r\n    <div class=\"text-center\">\r\n        "));
            global::System.Web.UI.WebControls.Button @__ctrl14 = this.__BuildControlDayBack();
            @__parser.AddParsedSubObject(@__ctrl14);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        "));
            global::System.Web.UI.WebControls.Label @__ctrl15 = this.__BuildControlLabelDate();
            @__parser.AddParsedSubObject(@__ctrl15);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        "));
            global::System.Web.UI.WebControls.Button @__ctrl16 = this.__BuildControlButtonDayForwoard();
            @__parser.AddParsedSubObject(@__ctrl16);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n    </div>\r\n    <div id=\"energyOverview\" style=\"height: 450px; wid" +
                        "th: 100%; display: inline-flex; min-width: 300px; float: left; background-colo" +
                        "r: rgba(100, 100, 100, 1)\"></div>\r\n\r\n    <div class=\"clearMediumSpace\"></di" +
                        "v>\r\n\r\n    "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl17 = this.__BuildControlLabelContainer();
            @__parser.AddParsedSubObject(@__ctrl17);
            @__parser.AddParsedSubObject(this.CreateResourceBasedLiteralControl(4966, 10657, true));
        }
        
        /// <summary>
        /// @__BuildControlTree function.
        /// </summary>
        /// <remarks>
        /// Auto-generated method.
        /// </remarks>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlTree(panels_computer_assistants_energy_energy_aspx @__ctrl) {
            @__ctrl.MasterPageFile = "~/MasterPages/Bootstrap.master";
            this.InitializeCulture();
            this.AddContentTemplate("head", new global::System.Web.UI.CompiledTemplateBuilder(new global::System.Web.UI.BuildTemplateMethod(this.@__BuildControlContent1)));
            this.AddContentTemplate("ContentPlaceHolder", new global::System.Web.UI.CompiledTemplateBuilder(new global::System.Web.UI.BuildTemplateMethod(this.@__BuildControlContent)));
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\r\n"));
        }
        
        /// <summary>
        /// FrameworkInitialize method.
        /// </summary>
        /// <remarks>
        /// Auto-generated method.
        /// </remarks>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            this.SetStringResourcePointer(global::ASP.panels_computer_assistants_energy_energy_aspx.@__stringResource, 0);
            this.@__BuildControlTree(this);
            this.AddWrappedFileDependencies(global::ASP.panels_computer_assistants_energy_energy_aspx.@__fileDependencies);
            this.Request.ValidateInput();
        }
        
        /// <summary>
        /// GetTypeHashCode method.
        /// </summary>
        /// <remarks>
        /// Auto-generated method.
        /// </remarks>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public override int GetTypeHashCode() {
            return 799787918;
        }
        
        /// <summary>
        /// ProcessRequest method.
        /// </summary>
        /// <remarks>
        /// Auto-generated method.
        /// </remarks>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public override void ProcessRequest(System.Web.HttpContext context) {
            base.ProcessRequest(context);
        }
    }
}
