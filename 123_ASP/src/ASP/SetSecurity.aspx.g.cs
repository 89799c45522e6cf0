#pragma warning disable 1591

namespace ASP {
    
    
    public class panels_computer_assistants_security_setsecurity_aspx : global::Panels_Computer_Assistants_Security_SetSecurity, System.Web.IHttpHandler {
        private static bool @__initialized;
        private static object @__fileDependencies;
        
        public panels_computer_assistants_security_setsecurity_aspx() {
            ((System.Web.UI.TemplateControl)(this)).AppRelativeVirtualPath = "~/Panels/Computer/Assistants/Security/SetSecurity.aspx";
            if ((global::ASP.panels_computer_assistants_security_setsecurity_aspx.@__initialized) != (true)) {
                string[] dependencies = new string[12];
                dependencies[0] = "/SecurityCore/Panels/Computer/Assistants/Security/SetSecurity.aspx";
                dependencies[1] = "/SecurityCore/Panels/Computer/Assistants/Security/../../Panel_Computer.Master";
                dependencies[2] = "/SecurityCore/Panels/Computer/Assistants/Security/../../../Includer/Head.ascx";
                dependencies[3] = "/SecurityCore/Panels/Computer/Assistants/Security/../../../UserControls/Button.ascx";
                dependencies[4] = "/SecurityCore/Panels/Computer/Assistants/Security/../../../UserControls/Button.ascx.cs";
                dependencies[5] = "/SecurityCore/Panels/Computer/Assistants/Security/../../../UserControls/Button.ascx.designer.cs";
                dependencies[6] = "/SecurityCore/Panels/Computer/Assistants/Security/../../../Includer/Beginning.ascx";
                dependencies[7] = "/SecurityCore/Panels/Computer/Assistants/Security/../../../Includer/Beginning.ascx.cs";
                dependencies[8] = "/SecurityCore/Panels/Computer/Assistants/Security/../../../Includer/Beginning.ascx.designer.cs";
                dependencies[9] = "/SecurityCore/Panels/Computer/Assistants/Security/../../../Includer/Ending.ascx";
                dependencies[10] = "/SecurityCore/Panels/Computer/Assistants/Security/../../../Includer/Ending.ascx.cs";
                dependencies[11] = "/SecurityCore/Panels/Computer/Assistants/Security/../../../Includer/Ending.ascx.designer.cs";
                global::ASP.panels_computer_assistants_security_setsecurity_aspx.@__fileDependencies = ((object)(this.@GetWrappedFileDependencies(dependencies)));
                global::ASP.panels_computer_assistants_security_setsecurity_aspx.@__initialized = true;
            }
        }
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControl__control2() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("center");
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            
            #line 36 "Panel_Computer.Master"
            @__ctrl.TemplateControl = this;
            
            #line default
            #line hidden
            
            #line 32 "Panel_Computer.Master"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "width:1150px;margin-left:auto;margin-right:auto");
            
            #line default
            #line hidden
            
            #line 36 "Panel_Computer.Master"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n          "));
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        private global::UserControls_Button @__BuildControlButtonSecLevel0() {
            global::UserControls_Button @__ctrl;
            @__ctrl = new usercontrols_button_ascx();
            
            #line 216 "Panel_Computer.Master"
            this.ButtonSecLevel0 = @__ctrl;
            
            #line default
            #line hidden
            ((global::System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            
            #line 216 "Panel_Computer.Master"
            @__ctrl.Type = "ImageAndText";
            
            #line default
            #line hidden
            
            #line 216 "Panel_Computer.Master"
            @__ctrl.ID = "ButtonSecLevel0";
            
            #line default
            #line hidden
            
            #line 216 "Panel_Computer.Master"
            @__ctrl.Width = 90;
            
            #line default
            #line hidden
            
            #line 216 "Panel_Computer.Master"
            @__ctrl.Height = 90;
            
            #line default
            #line hidden
            
            #line 216 "Panel_Computer.Master"
            @__ctrl.Symbol = "users";
            
            #line default
            #line hidden
            
            #line 216 "Panel_Computer.Master"
            @__ctrl.Click += new System.EventHandler(this.ButtonSecLevelClicked);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        private global::UserControls_Button @__BuildControlButtonSecLevel1() {
            global::UserControls_Button @__ctrl;
            @__ctrl = new usercontrols_button_ascx();
            
            #line 217 "Panel_Computer.Master"
            this.ButtonSecLevel1 = @__ctrl;
            
            #line default
            #line hidden
            ((global::System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            
            #line 217 "Panel_Computer.Master"
            @__ctrl.Type = "ImageAndText";
            
            #line default
            #line hidden
            
            #line 217 "Panel_Computer.Master"
            @__ctrl.ID = "ButtonSecLevel1";
            
            #line default
            #line hidden
            
            #line 217 "Panel_Computer.Master"
            @__ctrl.Width = 90;
            
            #line default
            #line hidden
            
            #line 217 "Panel_Computer.Master"
            @__ctrl.Height = 90;
            
            #line default
            #line hidden
            
            #line 217 "Panel_Computer.Master"
            @__ctrl.Symbol = "users";
            
            #line default
            #line hidden
            
            #line 217 "Panel_Computer.Master"
            @__ctrl.Click += new System.EventHandler(this.ButtonSecLevelClicked);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        private global::UserControls_Button @__BuildControlButtonSecLevel2() {
            global::UserControls_Button @__ctrl;
            @__ctrl = new usercontrols_button_ascx();
            
            #line 218 "Panel_Computer.Master"
            this.ButtonSecLevel2 = @__ctrl;
            
            #line default
            #line hidden
            ((global::System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            
            #line 218 "Panel_Computer.Master"
            @__ctrl.Type = "ImageAndText";
            
            #line default
            #line hidden
            
            #line 218 "Panel_Computer.Master"
            @__ctrl.ID = "ButtonSecLevel2";
            
            #line default
            #line hidden
            
            #line 218 "Panel_Computer.Master"
            @__ctrl.Width = 90;
            
            #line default
            #line hidden
            
            #line 218 "Panel_Computer.Master"
            @__ctrl.Height = 90;
            
            #line default
            #line hidden
            
            #line 218 "Panel_Computer.Master"
            @__ctrl.Symbol = "users";
            
            #line default
            #line hidden
            
            #line 218 "Panel_Computer.Master"
            @__ctrl.Click += new System.EventHandler(this.ButtonSecLevelClicked);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        private global::UserControls_Button @__BuildControlButtonSecLevel3() {
            global::UserControls_Button @__ctrl;
            @__ctrl = new usercontrols_button_ascx();
            
            #line 219 "Panel_Computer.Master"
            this.ButtonSecLevel3 = @__ctrl;
            
            #line default
            #line hidden
            ((global::System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            
            #line 219 "Panel_Computer.Master"
            @__ctrl.Type = "ImageAndText";
            
            #line default
            #line hidden
            
            #line 219 "Panel_Computer.Master"
            @__ctrl.ID = "ButtonSecLevel3";
            
            #line default
            #line hidden
            
            #line 219 "Panel_Computer.Master"
            @__ctrl.Width = 90;
            
            #line default
            #line hidden
            
            #line 219 "Panel_Computer.Master"
            @__ctrl.Height = 90;
            
            #line default
            #line hidden
            
            #line 219 "Panel_Computer.Master"
            @__ctrl.Symbol = "users";
            
            #line default
            #line hidden
            
            #line 219 "Panel_Computer.Master"
            @__ctrl.Click += new System.EventHandler(this.ButtonSecLevelClicked);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        private global::UserControls_Button @__BuildControlButtonSecLevel4() {
            global::UserControls_Button @__ctrl;
            @__ctrl = new usercontrols_button_ascx();
            
            #line 220 "Panel_Computer.Master"
            this.ButtonSecLevel4 = @__ctrl;
            
            #line default
            #line hidden
            ((global::System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            
            #line 220 "Panel_Computer.Master"
            @__ctrl.Type = "ImageAndText";
            
            #line default
            #line hidden
            
            #line 220 "Panel_Computer.Master"
            @__ctrl.ID = "ButtonSecLevel4";
            
            #line default
            #line hidden
            
            #line 220 "Panel_Computer.Master"
            @__ctrl.Width = 90;
            
            #line default
            #line hidden
            
            #line 220 "Panel_Computer.Master"
            @__ctrl.Height = 90;
            
            #line default
            #line hidden
            
            #line 220 "Panel_Computer.Master"
            @__ctrl.Symbol = "users";
            
            #line default
            #line hidden
            
            #line 220 "Panel_Computer.Master"
            @__ctrl.Click += new System.EventHandler(this.ButtonSecLevelClicked);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        private global::UserControls_Button @__BuildControlButtonSecLevel5() {
            global::UserControls_Button @__ctrl;
            @__ctrl = new usercontrols_button_ascx();
            
            #line 221 "Panel_Computer.Master"
            this.ButtonSecLevel5 = @__ctrl;
            
            #line default
            #line hidden
            ((global::System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            
            #line 221 "Panel_Computer.Master"
            @__ctrl.Type = "ImageAndText";
            
            #line default
            #line hidden
            
            #line 221 "Panel_Computer.Master"
            @__ctrl.ID = "ButtonSecLevel5";
            
            #line default
            #line hidden
            
            #line 221 "Panel_Computer.Master"
            @__ctrl.Width = 90;
            
            #line default
            #line hidden
            
            #line 221 "Panel_Computer.Master"
            @__ctrl.Height = 90;
            
            #line default
            #line hidden
            
            #line 221 "Panel_Computer.Master"
            @__ctrl.Symbol = "users";
            
            #line default
            #line hidden
            
            #line 221 "Panel_Computer.Master"
            @__ctrl.Click += new System.EventHandler(this.ButtonSecLevelClicked);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        private global::UserControls_Button @__BuildControlButtonSecLevel6() {
            global::UserControls_Button @__ctrl;
            @__ctrl = new usercontrols_button_ascx();
            
            #line 222 "Panel_Computer.Master"
            this.ButtonSecLevel6 = @__ctrl;
            
            #line default
            #line hidden
            ((global::System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            
            #line 222 "Panel_Computer.Master"
            @__ctrl.Type = "ImageAndText";
            
            #line default
            #line hidden
            
            #line 222 "Panel_Computer.Master"
            @__ctrl.ID = "ButtonSecLevel6";
            
            #line default
            #line hidden
            
            #line 222 "Panel_Computer.Master"
            @__ctrl.Width = 90;
            
            #line default
            #line hidden
            
            #line 222 "Panel_Computer.Master"
            @__ctrl.Height = 90;
            
            #line default
            #line hidden
            
            #line 222 "Panel_Computer.Master"
            @__ctrl.Symbol = "users";
            
            #line default
            #line hidden
            
            #line 222 "Panel_Computer.Master"
            @__ctrl.Click += new System.EventHandler(this.ButtonSecLevelClicked);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        private global::UserControls_Button @__BuildControlButtonSecLevel7() {
            global::UserControls_Button @__ctrl;
            @__ctrl = new usercontrols_button_ascx();
            
            #line 223 "Panel_Computer.Master"
            this.ButtonSecLevel7 = @__ctrl;
            
            #line default
            #line hidden
            ((global::System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            
            #line 223 "Panel_Computer.Master"
            @__ctrl.Type = "ImageAndText";
            
            #line default
            #line hidden
            
            #line 223 "Panel_Computer.Master"
            @__ctrl.ID = "ButtonSecLevel7";
            
            #line default
            #line hidden
            
            #line 223 "Panel_Computer.Master"
            @__ctrl.Width = 90;
            
            #line default
            #line hidden
            
            #line 223 "Panel_Computer.Master"
            @__ctrl.Height = 90;
            
            #line default
            #line hidden
            
            #line 223 "Panel_Computer.Master"
            @__ctrl.Symbol = "users";
            
            #line default
            #line hidden
            
            #line 223 "Panel_Computer.Master"
            @__ctrl.Click += new System.EventHandler(this.ButtonSecLevelClicked);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        private global::UserControls_Button @__BuildControlButtonSecLevel8() {
            global::UserControls_Button @__ctrl;
            @__ctrl = new usercontrols_button_ascx();
            
            #line 224 "Panel_Computer.Master"
            this.ButtonSecLevel8 = @__ctrl;
            
            #line default
            #line hidden
            ((global::System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            
            #line 224 "Panel_Computer.Master"
            @__ctrl.Type = "ImageAndText";
            
            #line default
            #line hidden
            
            #line 224 "Panel_Computer.Master"
            @__ctrl.ID = "ButtonSecLevel8";
            
            #line default
            #line hidden
            
            #line 224 "Panel_Computer.Master"
            @__ctrl.Width = 90;
            
            #line default
            #line hidden
            
            #line 224 "Panel_Computer.Master"
            @__ctrl.Height = 90;
            
            #line default
            #line hidden
            
            #line 224 "Panel_Computer.Master"
            @__ctrl.Symbol = "users";
            
            #line default
            #line hidden
            
            #line 224 "Panel_Computer.Master"
            @__ctrl.Click += new System.EventHandler(this.ButtonSecLevelClicked);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        private global::UserControls_Button @__BuildControlButtonSecLevel9() {
            global::UserControls_Button @__ctrl;
            @__ctrl = new usercontrols_button_ascx();
            
            #line 225 "Panel_Computer.Master"
            this.ButtonSecLevel9 = @__ctrl;
            
            #line default
            #line hidden
            ((global::System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            
            #line 225 "Panel_Computer.Master"
            @__ctrl.Type = "ImageAndText";
            
            #line default
            #line hidden
            
            #line 225 "Panel_Computer.Master"
            @__ctrl.ID = "ButtonSecLevel9";
            
            #line default
            #line hidden
            
            #line 225 "Panel_Computer.Master"
            @__ctrl.Width = 90;
            
            #line default
            #line hidden
            
            #line 225 "Panel_Computer.Master"
            @__ctrl.Height = 90;
            
            #line default
            #line hidden
            
            #line 225 "Panel_Computer.Master"
            @__ctrl.Symbol = "users";
            
            #line default
            #line hidden
            
            #line 225 "Panel_Computer.Master"
            @__ctrl.Click += new System.EventHandler(this.ButtonSecLevelClicked);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        private global::UserControls_Button @__BuildControlButtonLockScreen() {
            global::UserControls_Button @__ctrl;
            @__ctrl = new usercontrols_button_ascx();
            
            #line 227 "Panel_Computer.Master"
            this.ButtonLockScreen = @__ctrl;
            
            #line default
            #line hidden
            ((global::System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            
            #line 227 "Panel_Computer.Master"
            @__ctrl.Type = "ImageAndText";
            
            #line default
            #line hidden
            
            #line 227 "Panel_Computer.Master"
            @__ctrl.ID = "ButtonLockScreen";
            
            #line default
            #line hidden
            
            #line 227 "Panel_Computer.Master"
            @__ctrl.Width = 90;
            
            #line default
            #line hidden
            
            #line 227 "Panel_Computer.Master"
            @__ctrl.Height = 90;
            
            #line default
            #line hidden
            
            #line 227 "Panel_Computer.Master"
            @__ctrl.Symbol = "lock";
            
            #line default
            #line hidden
            
            #line 227 "Panel_Computer.Master"
            @__ctrl.Tooltip = "Click to lock your screen";
            
            #line default
            #line hidden
            
            #line 227 "Panel_Computer.Master"
            @__ctrl.Click += new System.EventHandler(this.ButtonLockScreenClicked);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlDivLockScreen() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            
            #line 227 "Panel_Computer.Master"
            this.DivLockScreen = @__ctrl;
            
            #line default
            #line hidden
            
            #line 227 "Panel_Computer.Master"
            @__ctrl.ID = "DivLockScreen";
            
            #line default
            #line hidden
            
            #line 227 "Panel_Computer.Master"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            
            #line default
            #line hidden
            
            #line 228 "Panel_Computer.Master"
            global::UserControls_Button @__ctrl1;

            #line default
            #line hidden
            #line 228 "Panel_Computer.Master"
            @__ctrl1 = this.@__BuildControlButtonLockScreen();

            #line default
            #line hidden
            
            #line 228 "Panel_Computer.Master"
            @__parser.AddParsedSubObject(@__ctrl1);
            
            #line default
            #line hidden
            
            #line 228 "Panel_Computer.Master"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(" \r\n          "));
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        private global::UserControls_Button @__BuildControlButtonConfigUserLevels() {
            global::UserControls_Button @__ctrl;
            @__ctrl = new usercontrols_button_ascx();
            
            #line 232 "Panel_Computer.Master"
            this.ButtonConfigUserLevels = @__ctrl;
            
            #line default
            #line hidden
            ((global::System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            
            #line 232 "Panel_Computer.Master"
            @__ctrl.Type = "Text";
            
            #line default
            #line hidden
            
            #line 232 "Panel_Computer.Master"
            @__ctrl.ID = "ButtonConfigUserLevels";
            
            #line default
            #line hidden
            
            #line 232 "Panel_Computer.Master"
            @__ctrl.Width = 150;
            
            #line default
            #line hidden
            
            #line 232 "Panel_Computer.Master"
            @__ctrl.Height = 50;
            
            #line default
            #line hidden
            
            #line 232 "Panel_Computer.Master"
            @__ctrl.Text = "Configure user levels";
            
            #line default
            #line hidden
            
            #line 232 "Panel_Computer.Master"
            @__ctrl.Click += new System.EventHandler(this.ButtonConfigUserLevelsClicked);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        private global::UserControls_Button @__BuildControlButtonPasswords() {
            global::UserControls_Button @__ctrl;
            @__ctrl = new usercontrols_button_ascx();
            
            #line 234 "Panel_Computer.Master"
            this.ButtonPasswords = @__ctrl;
            
            #line default
            #line hidden
            ((global::System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            
            #line 234 "Panel_Computer.Master"
            @__ctrl.Type = "Text";
            
            #line default
            #line hidden
            
            #line 234 "Panel_Computer.Master"
            @__ctrl.ID = "ButtonPasswords";
            
            #line default
            #line hidden
            
            #line 234 "Panel_Computer.Master"
            @__ctrl.Width = 150;
            
            #line default
            #line hidden
            
            #line 234 "Panel_Computer.Master"
            @__ctrl.Height = 50;
            
            #line default
            #line hidden
            
            #line 234 "Panel_Computer.Master"
            @__ctrl.Text = "Change passwords";
            
            #line default
            #line hidden
            
            #line 234 "Panel_Computer.Master"
            @__ctrl.Click += new System.EventHandler(this.ButtonPasswordsClicked);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlDivConfig() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            
            #line 232 "Panel_Computer.Master"
            this.DivConfig = @__ctrl;
            
            #line default
            #line hidden
            
            #line 232 "Panel_Computer.Master"
            @__ctrl.ID = "DivConfig";
            
            #line default
            #line hidden
            
            #line 232 "Panel_Computer.Master"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            
            #line default
            #line hidden
            
            #line 233 "Panel_Computer.Master"
            global::UserControls_Button @__ctrl1;

            #line default
            #line hidden
            #line 233 "Panel_Computer.Master"
            @__ctrl1 = this.@__BuildControlButtonConfigUserLevels();

            #line default
            #line hidden
            
            #line 233 "Panel_Computer.Master"
            @__parser.AddParsedSubObject(@__ctrl1);
            
            #line default
            #line hidden
            
            #line 233 "Panel_Computer.Master"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(" \r\n            \r\n            "));
            
            #line default
            #line hidden
            
            #line 235 "Panel_Computer.Master"
            global::UserControls_Button @__ctrl2;

            #line default
            #line hidden
            #line 235 "Panel_Computer.Master"
            @__ctrl2 = this.@__BuildControlButtonPasswords();

            #line default
            #line hidden
            
            #line 235 "Panel_Computer.Master"
            @__parser.AddParsedSubObject(@__ctrl2);
            
            #line default
            #line hidden
            
            #line 235 "Panel_Computer.Master"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(" \r\n            "));
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControl__control9() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            
            #line 36 "Panel_Computer.Master"
            @__ctrl.TemplateControl = this;
            
            #line default
            #line hidden
            
            #line 36 "Panel_Computer.Master"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("align", "center");
            
            #line default
            #line hidden
            
            #line 36 "Panel_Computer.Master"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "margin-left: auto; margin-right: auto;");
            
            #line default
            #line hidden
            
            #line 36 "Panel_Computer.Master"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            
            #line default
            #line hidden
            
            #line 217 "Panel_Computer.Master"
            global::UserControls_Button @__ctrl1;

            #line default
            #line hidden
            #line 217 "Panel_Computer.Master"
            @__ctrl1 = this.@__BuildControlButtonSecLevel0();

            #line default
            #line hidden
            
            #line 217 "Panel_Computer.Master"
            @__parser.AddParsedSubObject(@__ctrl1);
            
            #line default
            #line hidden
            
            #line 217 "Panel_Computer.Master"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(" \r\n            "));
            
            #line default
            #line hidden
            
            #line 218 "Panel_Computer.Master"
            global::UserControls_Button @__ctrl2;

            #line default
            #line hidden
            #line 218 "Panel_Computer.Master"
            @__ctrl2 = this.@__BuildControlButtonSecLevel1();

            #line default
            #line hidden
            
            #line 218 "Panel_Computer.Master"
            @__parser.AddParsedSubObject(@__ctrl2);
            
            #line default
            #line hidden
            
            #line 218 "Panel_Computer.Master"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(" \r\n            "));
            
            #line default
            #line hidden
            
            #line 219 "Panel_Computer.Master"
            global::UserControls_Button @__ctrl3;

            #line default
            #line hidden
            #line 219 "Panel_Computer.Master"
            @__ctrl3 = this.@__BuildControlButtonSecLevel2();

            #line default
            #line hidden
            
            #line 219 "Panel_Computer.Master"
            @__parser.AddParsedSubObject(@__ctrl3);
            
            #line default
            #line hidden
            
            #line 219 "Panel_Computer.Master"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(" \r\n            "));
            
            #line default
            #line hidden
            
            #line 220 "Panel_Computer.Master"
            global::UserControls_Button @__ctrl4;

            #line default
            #line hidden
            #line 220 "Panel_Computer.Master"
            @__ctrl4 = this.@__BuildControlButtonSecLevel3();

            #line default
            #line hidden
            
            #line 220 "Panel_Computer.Master"
            @__parser.AddParsedSubObject(@__ctrl4);
            
            #line default
            #line hidden
            
            #line 220 "Panel_Computer.Master"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(" \r\n            "));
            
            #line default
            #line hidden
            
            #line 221 "Panel_Computer.Master"
            global::UserControls_Button @__ctrl5;

            #line default
            #line hidden
            #line 221 "Panel_Computer.Master"
            @__ctrl5 = this.@__BuildControlButtonSecLevel4();

            #line default
            #line hidden
            
            #line 221 "Panel_Computer.Master"
            @__parser.AddParsedSubObject(@__ctrl5);
            
            #line default
            #line hidden
            
            #line 221 "Panel_Computer.Master"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(" \r\n            "));
            
            #line default
            #line hidden
            
            #line 222 "Panel_Computer.Master"
            global::UserControls_Button @__ctrl6;

            #line default
            #line hidden
            #line 222 "Panel_Computer.Master"
            @__ctrl6 = this.@__BuildControlButtonSecLevel5();

            #line default
            #line hidden
            
            #line 222 "Panel_Computer.Master"
            @__parser.AddParsedSubObject(@__ctrl6);
            
            #line default
            #line hidden
            
            #line 222 "Panel_Computer.Master"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(" \r\n            "));
            
            #line default
            #line hidden
            
            #line 223 "Panel_Computer.Master"
            global::UserControls_Button @__ctrl7;

            #line default
            #line hidden
            #line 223 "Panel_Computer.Master"
            @__ctrl7 = this.@__BuildControlButtonSecLevel6();

            #line default
            #line hidden
            
            #line 223 "Panel_Computer.Master"
            @__parser.AddParsedSubObject(@__ctrl7);
            
            #line default
            #line hidden
            
            #line 223 "Panel_Computer.Master"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(" \r\n            "));
            
            #line default
            #line hidden
            
            #line 224 "Panel_Computer.Master"
            global::UserControls_Button @__ctrl8;

            #line default
            #line hidden
            #line 224 "Panel_Computer.Master"
            @__ctrl8 = this.@__BuildControlButtonSecLevel7();

            #line default
            #line hidden
            
            #line 224 "Panel_Computer.Master"
            @__parser.AddParsedSubObject(@__ctrl8);
            
            #line default
            #line hidden
            
            #line 224 "Panel_Computer.Master"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(" \r\n            "));
            
            #line default
            #line hidden
            
            #line 225 "Panel_Computer.Master"
            global::UserControls_Button @__ctrl9;

            #line default
            #line hidden
            #line 225 "Panel_Computer.Master"
            @__ctrl9 = this.@__BuildControlButtonSecLevel8();

            #line default
            #line hidden
            
            #line 225 "Panel_Computer.Master"
            @__parser.AddParsedSubObject(@__ctrl9);
            
            #line default
            #line hidden
            
            #line 225 "Panel_Computer.Master"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(" \r\n            "));
            
            #line default
            #line hidden
            
            #line 226 "Panel_Computer.Master"
            global::UserControls_Button @__ctrl10;

            #line default
            #line hidden
            #line 226 "Panel_Computer.Master"
            @__ctrl10 = this.@__BuildControlButtonSecLevel9();

            #line default
            #line hidden
            
            #line 226 "Panel_Computer.Master"
            @__parser.AddParsedSubObject(@__ctrl10);
            
            #line default
            #line hidden
            
            #line 226 "Panel_Computer.Master"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(" \r\n            \r\n            "));
            
            #line default
            #line hidden
            
            #line 227 "Panel_Computer.Master"
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl11;

            #line default
            #line hidden
            #line 227 "Panel_Computer.Master"
            @__ctrl11 = this.@__BuildControlDivLockScreen();

            #line default
            #line hidden
            
            #line 227 "Panel_Computer.Master"
            @__parser.AddParsedSubObject(@__ctrl11);
            
            #line default
            #line hidden
            
            #line 227 "Panel_Computer.Master"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            
            #line default
            #line hidden
            
            #line 232 "Panel_Computer.Master"
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl12;

            #line default
            #line hidden
            #line 232 "Panel_Computer.Master"
            @__ctrl12 = this.@__BuildControlDivConfig();

            #line default
            #line hidden
            
            #line 232 "Panel_Computer.Master"
            @__parser.AddParsedSubObject(@__ctrl12);
            
            #line default
            #line hidden
            
            #line 232 "Panel_Computer.Master"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n          "));
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        private void @__BuildControl__control4(System.Web.UI.Control @__ctrl) {

#line default
#line hidden
System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            #line 33 "Panel_Computer.Master"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            
            #line default
            #line hidden
            
            #line 34 "Panel_Computer.Master"
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl1;

            #line default
            #line hidden
            #line 34 "Panel_Computer.Master"
            @__ctrl1 = this.@__BuildControl__control2();

            #line default
            #line hidden
            
            #line 34 "Panel_Computer.Master"
            @__parser.AddParsedSubObject(@__ctrl1);
            
            #line default
            #line hidden
            
            #line 36 "Panel_Computer.Master"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            
            #line default
            #line hidden
            
            #line 37 "Panel_Computer.Master"
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl2;

            #line default
            #line hidden
            #line 37 "Panel_Computer.Master"
            @__ctrl2 = this.@__BuildControl__control9();

            #line default
            #line hidden
            
            #line 37 "Panel_Computer.Master"
            @__parser.AddParsedSubObject(@__ctrl2);
            
            #line default
            #line hidden
            
            #line 37 "Panel_Computer.Master"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            
            #line default
            #line hidden
        }

        private void @__BuildControlTree(panels_computer_assistants_security_setsecurity_aspx @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));

            
            #line 1 "Panel_Computer.Master"
            @__ctrl.MasterPageFile = "Panel_Computer.Master";
            
            #line default
            #line hidden
            this.InitializeCulture();

            
            #line 36 "Panel_Computer.Master"
            @__ctrl.AddContentTemplate("quickMenu", new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control4)));
            
            #line default
            #line hidden
            
            #line 1 "/SecurityCore/Panels/Computer/Assistants/Security/SetSecurity.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n") );
            
            #line default
            #line hidden
        }
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            this.@__BuildControlTree(this);
            this.@__AddWrappedFileDependencies(global::ASP.panels_computer_assistants_security_setsecurity_aspx.@__fileDependencies);
            this.Request.ValidateInput();
        }
        
        public override int GetTypeHashCode() {
            return 1389424100;
        }
        
        public override void ProcessRequest(System.Web.HttpContext context) {
            base.ProcessRequest(context);
        }
    }
}

#pragma warning restore 1591
