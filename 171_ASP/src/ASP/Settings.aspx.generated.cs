/*
 * Builds the control tree of the mobile assistants settings page on top of the
 * Panels_Mobile_Assistants_Settings code-behind. The first constructor run stores a string
 * resource and eight wrapped file dependencies in static fields, and the static __initialized flag
 * keeps later constructors from redoing this. FrameworkInitialize then attaches both to each
 * instance and calls __BuildControlTree, which sets the master page and registers
 * __BuildControlContent as the template for "ContentPlaceHolder". That template builds two divs:
 * one holding LabelMmi, and one holding two resource-text headings, PlaceHolderLanguages and ten
 * Press buttons, ButtonSecLevel0 to ButtonSecLevel9. Named builders put their control into the
 * matching protected field, which Page_Load and the click handlers read later.
 */
namespace ASP {
    using System;
    using System.Web;
    using System.Web.Caching;
    using System.Web.DynamicData;
    using System.Web.Profile;
    using System.Web.Security;
    using System.Web.SessionState;
    using System.Web.UI;
    using System.Web.UI.HtmlControls;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;
    
    
    /// <summary>
    /// mobile_assistants_settings_aspx class.
    /// </summary>
    /// <remarks>
    /// Auto-generated class.
    /// </remarks>
    public class mobile_assistants_settings_aspx : global::Panels_Mobile_Assistants_Settings, System.Web.IHttpHandler {
        
        /// <summary>
        /// Set to true at the end of the first constructor run, so the resource read and the
        /// dependency list are built on that run and then reused by later instances.
        /// </summary>
        private static bool @__initialized;
        
        /// <summary>
        /// Holds the result of ReadStringResource; FrameworkInitialize passes it to
        /// SetStringResourcePointer with offset 0 for every instance.
        /// </summary>
        private static object @__stringResource;
        
        /// <summary>
        /// Wrapped form of the eight dependency paths; FrameworkInitialize adds them to each
        /// instance through AddWrappedFileDependencies.
        /// </summary>
        private static object @__fileDependencies;
        
        [global::System.Diagnostics.DebuggerNonUserCode()]
        public mobile_assistants_settings_aspx() {
            // Used only on the first construction, when the dependency array is filled.
            string[] dependencies;
            // Set on every instance, before the static check, so each page object knows its own
            // virtual path.
            this.AppRelativeVirtualPath = "~/mobile/Assistants/Settings.aspx";
            if ((global::ASP.mobile_assistants_settings_aspx.@__initialized == false)) {
                // Read before the flag is set, so the static resource exists by the time
                // FrameworkInitialize uses it.
                global::ASP.mobile_assistants_settings_aspx.@__stringResource = this.ReadStringResource();
                // Eight entries: the page and its code file, the master page and its code file,
                // and the Button and Label user controls with their code files.
                dependencies = new string[8];
                dependencies[0] = "~/mobile/Assistants/Settings.aspx";
                dependencies[1] = "~/mobile/Assistants/Settings.aspx.cs";
                dependencies[2] = "~/MasterPages/Bootstrap.master";
                dependencies[3] = "~/MasterPages/Bootstrap.master.cs";
                dependencies[4] = "~/UserControls/Button.ascx";
                dependencies[5] = "~/UserControls/Button.ascx.cs";
                dependencies[6] = "~/UserControls/Label.ascx";
                dependencies[7] = "~/UserControls/Label.ascx.cs";
                // The paths are wrapped once here and kept in the static field, so later instances
                // skip this step.
                global::ASP.mobile_assistants_settings_aspx.@__fileDependencies = this.GetWrappedFileDependencies(dependencies);
                // Set last, after both static values are assigned.
                global::ASP.mobile_assistants_settings_aspx.@__initialized = true;
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.Label @__BuildControlLabelMmi() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            // When WebObjectActivator is set, the control comes from its GetService; otherwise it
            // is created with new. Every builder here that takes this path casts the result to the
            // requested type.
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            // Stored in the LabelMmi field before its properties are set, so the code-behind
            // reaches this same instance.
            this.LabelMmi = @__ctrl;
            // The skin is applied before the ID and the inline values, so the values set below are
            // the ones left on the control.
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "LabelMmi";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("TextColor", "EEEEEE");
            // Fixed size of 280 by 20 pixels; 280 matches the width of the settings container div
            // built in __BuildControl__control3.
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(280D, global::System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.Height = new System.Web.UI.WebControls.Unit(20D, global::System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControl__control2() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            // Ties the div to this page as its template control, since it is created with new
            // rather than through the activator.
            @__ctrl.TemplateControl = this;
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "text-align: center; font-family: robotoregular; font-size: 20px; margin-top: 20px;");
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // The literal strings are the whitespace around the label; each AddParsedSubObject
            // call appends a child, so the call order is the render order.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            global::System.Web.UI.WebControls.Label @__ctrl1;
            @__ctrl1 = this.@__BuildControlLabelMmi();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.Label @__BuildControl__control4() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this);
            // Text comes from the global resource class "Resource", key CONFIG_LANGUAGE, turned
            // into a string with the current culture.
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_LANGUAGE"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.PlaceHolder @__BuildControlPlaceHolderLanguages() {
            global::System.Web.UI.WebControls.PlaceHolder @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.PlaceHolder)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.PlaceHolder))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.PlaceHolder();
            }
            // The field is assigned here, so the code-behind adds its language buttons to this
            // instance.
            this.PlaceHolderLanguages = @__ctrl;
            @__ctrl.ID = "PlaceHolderLanguages";
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.Label @__BuildControl__control5() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_SECURITY_SET_SECURITY_LEVEL"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private global::ASP.usercontrols_button_ascx @__BuildControlButtonSecLevel0() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            // Stored in the field that Page_Load passes to InitButton with level 0.
            this.ButtonSecLevel0 = @__ctrl;
            // Initializes the user control against this page, because it is created in code rather
            // than loaded with LoadControl.
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.Type = "Press";
            // ButtonSecLevelClicked reads the single digit right after "ButtonSecLevel" in the
            // ClientID, so this ID suffix is what decides the level; here it gives 0.
            @__ctrl.ID = "ButtonSecLevel0";
            @__ctrl.Width = 53;
            @__ctrl.Height = 53;
            @__ctrl.Symbol = "tmi-lock-0";
            @__ctrl.SymbolColor = "CCCCCC";
            @__ctrl.SymbolSize = 35;
            @__ctrl.PressColor = "999999";
            // All ten level buttons share this handler, which tells them apart only by their ID.
            @__ctrl.Click += new System.EventHandler(this.ButtonSecLevelClicked);
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private global::ASP.usercontrols_button_ascx @__BuildControlButtonSecLevel1() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            this.ButtonSecLevel1 = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.Type = "Press";
            @__ctrl.ID = "ButtonSecLevel1";
            @__ctrl.Width = 53;
            @__ctrl.Height = 53;
            @__ctrl.Symbol = "tmi-lock-1";
            @__ctrl.SymbolColor = "8080FF";
            @__ctrl.SymbolSize = 35;
            @__ctrl.PressColor = "999999";
            @__ctrl.Click += new System.EventHandler(this.ButtonSecLevelClicked);
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private global::ASP.usercontrols_button_ascx @__BuildControlButtonSecLevel2() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            this.ButtonSecLevel2 = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.Type = "Press";
            @__ctrl.ID = "ButtonSecLevel2";
            @__ctrl.Width = 53;
            @__ctrl.Height = 53;
            @__ctrl.Symbol = "tmi-lock-2";
            @__ctrl.SymbolColor = "0080FF";
            @__ctrl.SymbolSize = 35;
            @__ctrl.PressColor = "999999";
            @__ctrl.Click += new System.EventHandler(this.ButtonSecLevelClicked);
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private global::ASP.usercontrols_button_ascx @__BuildControlButtonSecLevel3() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            this.ButtonSecLevel3 = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.Type = "Press";
            @__ctrl.ID = "ButtonSecLevel3";
            @__ctrl.Width = 53;
            @__ctrl.Height = 53;
            @__ctrl.Symbol = "tmi-lock-3";
            @__ctrl.SymbolColor = "00C8C8";
            @__ctrl.SymbolSize = 35;
            @__ctrl.PressColor = "999999";
            @__ctrl.Click += new System.EventHandler(this.ButtonSecLevelClicked);
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private global::ASP.usercontrols_button_ascx @__BuildControlButtonSecLevel4() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            this.ButtonSecLevel4 = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.Type = "Press";
            @__ctrl.ID = "ButtonSecLevel4";
            @__ctrl.Width = 53;
            @__ctrl.Height = 53;
            @__ctrl.Symbol = "tmi-lock-4";
            @__ctrl.SymbolColor = "00FF80";
            @__ctrl.SymbolSize = 35;
            @__ctrl.PressColor = "999999";
            @__ctrl.Click += new System.EventHandler(this.ButtonSecLevelClicked);
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private global::ASP.usercontrols_button_ascx @__BuildControlButtonSecLevel5() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            this.ButtonSecLevel5 = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.Type = "Press";
            @__ctrl.ID = "ButtonSecLevel5";
            @__ctrl.Width = 53;
            @__ctrl.Height = 53;
            @__ctrl.Symbol = "tmi-lock-5";
            @__ctrl.SymbolColor = "00FF00";
            @__ctrl.SymbolSize = 35;
            @__ctrl.PressColor = "999999";
            @__ctrl.Click += new System.EventHandler(this.ButtonSecLevelClicked);
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private global::ASP.usercontrols_button_ascx @__BuildControlButtonSecLevel6() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            this.ButtonSecLevel6 = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.Type = "Press";
            @__ctrl.ID = "ButtonSecLevel6";
            @__ctrl.Width = 53;
            @__ctrl.Height = 53;
            @__ctrl.Symbol = "tmi-lock-6";
            @__ctrl.SymbolColor = "80FF00";
            @__ctrl.SymbolSize = 35;
            @__ctrl.PressColor = "999999";
            @__ctrl.Click += new System.EventHandler(this.ButtonSecLevelClicked);
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private global::ASP.usercontrols_button_ascx @__BuildControlButtonSecLevel7() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            this.ButtonSecLevel7 = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.Type = "Press";
            @__ctrl.ID = "ButtonSecLevel7";
            @__ctrl.Width = 53;
            @__ctrl.Height = 53;
            @__ctrl.Symbol = "tmi-lock-7";
            @__ctrl.SymbolColor = "FFFF00";
            @__ctrl.SymbolSize = 35;
            @__ctrl.PressColor = "999999";
            @__ctrl.Click += new System.EventHandler(this.ButtonSecLevelClicked);
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private global::ASP.usercontrols_button_ascx @__BuildControlButtonSecLevel8() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            this.ButtonSecLevel8 = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.Type = "Press";
            @__ctrl.ID = "ButtonSecLevel8";
            @__ctrl.Width = 53;
            @__ctrl.Height = 53;
            @__ctrl.Symbol = "tmi-lock-8";
            @__ctrl.SymbolColor = "FF8000";
            @__ctrl.SymbolSize = 35;
            @__ctrl.PressColor = "999999";
            @__ctrl.Click += new System.EventHandler(this.ButtonSecLevelClicked);
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private global::ASP.usercontrols_button_ascx @__BuildControlButtonSecLevel9() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            this.ButtonSecLevel9 = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.Type = "Press";
            @__ctrl.ID = "ButtonSecLevel9";
            @__ctrl.Width = 53;
            @__ctrl.Height = 53;
            @__ctrl.Symbol = "tmi-lock-9";
            @__ctrl.SymbolColor = "FF0000";
            @__ctrl.SymbolSize = 35;
            @__ctrl.PressColor = "999999";
            @__ctrl.Click += new System.EventHandler(this.ButtonSecLevelClicked);
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControl__control3() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            @__ctrl.TemplateControl = this;
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "width:280px;margin-left:auto;margin-right:auto;margin-top:20px");
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // The literal text opens the inner divs that the headings and the placeholder sit in;
            // the next literals close one div and open the next, so literals and controls have to
            // stay in this order for the HTML to nest correctly.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    \r\n    <div style=\"margin-top:30px;text-align:center\">\r\n        "));
            global::System.Web.UI.WebControls.Label @__ctrl1;
            @__ctrl1 = this.@__BuildControl__control4();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    </div>\r\n    <div style=\"margin-top:20px;text-align:center\">\r\n        "));
            global::System.Web.UI.WebControls.PlaceHolder @__ctrl2;
            @__ctrl2 = this.@__BuildControlPlaceHolderLanguages();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    </div>\r\n    <div style=\"margin-top:30px;text-align:center\">\r\n        "));
            global::System.Web.UI.WebControls.Label @__ctrl3;
            @__ctrl3 = this.@__BuildControl__control5();
            @__parser.AddParsedSubObject(@__ctrl3);
            // Opens the div that holds the ten level buttons, which are added with whitespace
            // literals between them.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    </div>\r\n    <div style=\"margin-top:20px\">\r\n        "));
            global::ASP.usercontrols_button_ascx @__ctrl4;
            @__ctrl4 = this.@__BuildControlButtonSecLevel0();
            @__parser.AddParsedSubObject(@__ctrl4);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            global::ASP.usercontrols_button_ascx @__ctrl5;
            @__ctrl5 = this.@__BuildControlButtonSecLevel1();
            @__parser.AddParsedSubObject(@__ctrl5);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            global::ASP.usercontrols_button_ascx @__ctrl6;
            @__ctrl6 = this.@__BuildControlButtonSecLevel2();
            @__parser.AddParsedSubObject(@__ctrl6);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            global::ASP.usercontrols_button_ascx @__ctrl7;
            @__ctrl7 = this.@__BuildControlButtonSecLevel3();
            @__parser.AddParsedSubObject(@__ctrl7);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            global::ASP.usercontrols_button_ascx @__ctrl8;
            @__ctrl8 = this.@__BuildControlButtonSecLevel4();
            @__parser.AddParsedSubObject(@__ctrl8);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            global::ASP.usercontrols_button_ascx @__ctrl9;
            @__ctrl9 = this.@__BuildControlButtonSecLevel5();
            @__parser.AddParsedSubObject(@__ctrl9);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            global::ASP.usercontrols_button_ascx @__ctrl10;
            @__ctrl10 = this.@__BuildControlButtonSecLevel6();
            @__parser.AddParsedSubObject(@__ctrl10);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            global::ASP.usercontrols_button_ascx @__ctrl11;
            @__ctrl11 = this.@__BuildControlButtonSecLevel7();
            @__parser.AddParsedSubObject(@__ctrl11);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            global::ASP.usercontrols_button_ascx @__ctrl12;
            @__ctrl12 = this.@__BuildControlButtonSecLevel8();
            @__parser.AddParsedSubObject(@__ctrl12);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            global::ASP.usercontrols_button_ascx @__ctrl13;
            @__ctrl13 = this.@__BuildControlButtonSecLevel9();
            @__parser.AddParsedSubObject(@__ctrl13);
            // Closes the button div; the outer div's own closing tag comes from the
            // HtmlGenericControl when it renders.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    </div>\r\n"));
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControlContent(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n    "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl1;
            // The LabelMmi div is added first, so it renders above the settings block.
            @__ctrl1 = this.@__BuildControl__control2();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n"));
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl2;
            // The settings div from __BuildControl__control3 comes second.
            @__ctrl2 = this.@__BuildControl__control3();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n"));
        }
        
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControlTree(global::ASP.mobile_assistants_settings_aspx @__ctrl) {
            // Assigned while the control tree is being built, ahead of the page's PreInit stage,
            // where the master page file can still be changed.
            @__ctrl.MasterPageFile = "~/MasterPages/Bootstrap.master";
            // Culture is set before any resource-backed label is built, so GetGlobalResourceObject
            // in the heading builders reads the request's culture.
            this.InitializeCulture();
            // The content is not built here; a CompiledTemplateBuilder wraps
            // __BuildControlContent, and the master page builds it when it instantiates the
            // "ContentPlaceHolder" region.
            this.AddContentTemplate("ContentPlaceHolder", new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControlContent)));
        }
        
        [global::System.Diagnostics.DebuggerNonUserCode()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            // Uses the static resource loaded by the constructor; offset 0 points at its start.
            this.SetStringResourcePointer(global::ASP.mobile_assistants_settings_aspx.@__stringResource, 0);
            this.@__BuildControlTree(this);
            this.AddWrappedFileDependencies(global::ASP.mobile_assistants_settings_aspx.@__fileDependencies);
            // Turns on request validation, so form, query string and cookie values are checked
            // when they are read later in the request.
            this.Request.ValidateInput();
        }
        
        [global::System.Diagnostics.DebuggerNonUserCode()]
        public override int GetTypeHashCode() {
            return -495671730;
        }
        [global::System.Diagnostics.DebuggerNonUserCode()]
        public override void ProcessRequest(System.Web.HttpContext context) {
            base.ProcessRequest(context);
        }
    }
}
