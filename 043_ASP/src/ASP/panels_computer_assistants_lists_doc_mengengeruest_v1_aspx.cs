namespace ASP {
    #line 1 "C:\Users\user01\Desktop\AMROS Rev090125EditiiX\Panels\Computer\Assistants\Lists\Doc_Mengengerüst V1.aspx"
    using System;
    
    #line default
    #line hidden
    
    #line 2 "C:\Users\user01\Desktop\AMROS Rev090125EditiiX\Panels\Computer\Assistants\Lists\Doc_Mengengerüst V1.aspx"
    
    #line default
    #line hidden
    
    #line 3 "C:\Users\user01\Desktop\AMROS Rev090125EditiiX\Panels\Computer\Assistants\Lists\Doc_Mengengerüst V1.aspx"
    
    #line default
    #line hidden
    
    #line 4 "C:\Users\user01\Desktop\AMROS Rev090125EditiiX\Panels\Computer\Assistants\Lists\Doc_Mengengerüst V1.aspx"
    
    #line default
    #line hidden
    
    #line 5 "C:\Users\user01\Desktop\AMROS Rev090125EditiiX\Panels\Computer\Assistants\Lists\Doc_Mengengerüst V1.aspx"
    
    #line default
    #line hidden
    
    #line 6 "C:\Users\user01\Desktop\AMROS Rev090125EditiiX\Panels\Computer\Assistants\Lists\Doc_Mengengerüst V1.aspx"
    
    #line default
    #line hidden
    
    #line 7 "C:\Users\user01\Desktop\AMROS Rev090125EditiiX\Panels\Computer\Assistants\Lists\Doc_Mengengerüst V1.aspx"
    
    #line default
    #line hidden
    
    #line 8 "C:\Users\user01\Desktop\AMROS Rev090125EditiiX\Panels\Computer\Assistants\Lists\Doc_Mengengerüst V1.aspx"
    using System.Web;
    
    #line default
    #line hidden
    
    #line 9 "C:\Users\user01\Desktop\AMROS Rev090125EditiiX\Panels\Computer\Assistants\Lists\Doc_Mengengerüst V1.aspx"
    using System.Web.Profile;
    
    #line default
    #line hidden
    
    #line 10 "C:\Users\user01\Desktop\AMROS Rev090125EditiiX\Panels\Computer\Assistants\Lists\Doc_Mengengerüst V1.aspx"
    using System.Web.SessionState;
    
    #line default
    #line hidden
    
    #line 11 "C:\Users\user01\Desktop\AMROS Rev090125EditiiX\Panels\Computer\Assistants\Lists\Doc_Mengengerüst V1.aspx"
    using System.Web.Security;
    
    #line default
    #line hidden
    
    #line 12 "C:\Users\user01\Desktop\AMROS Rev090125EditiiX\Panels\Computer\Assistants\Lists\Doc_Mengengerüst V1.aspx"
    using System.Web.UI;
    
    #line default
    #line hidden
    
    #line 13 "C:\Users\user01\Desktop\AMROS Rev090125EditiiX\Panels\Computer\Assistants\Lists\Doc_Mengengerüst V1.aspx"
    using System.Web.UI.HtmlControls;
    
    #line default
    #line hidden
    
    #line 14 "C:\Users\user01\Desktop\AMROS Rev090125EditiiX\Panels\Computer\Assistants\Lists\Doc_Mengengerüst V1.aspx"
    using System.Web.UI.WebControls;
    
    #line default
    #line hidden
    
    #line 15 "C:\Users\user01\Desktop\AMROS Rev090125EditiiX\Panels\Computer\Assistants\Lists\Doc_Mengengerüst V1.aspx"
    using System.Web.UI.WebControls.WebParts;
    
    #line default
    #line hidden
    
    #line 16 "C:\Users\user01\Desktop\AMROS Rev090125EditiiX\Panels\Computer\Assistants\Lists\Doc_Mengengerüst V1.aspx"
    
    #line default
    #line hidden
    
    #line 17 "C:\Users\user01\Desktop\AMROS Rev090125EditiiX\Panels\Computer\Assistants\Lists\Doc_Mengengerüst V1.aspx"
    using InterfacesAndClasses;
    
    #line default
    #line hidden
    
    
    #line 1 "C:\Users\user01\Desktop\AMROS Rev090125EditiiX\Panels\Computer\Assistants\Lists\Doc_Mengengerüst V1.aspx"
    [System.Runtime.CompilerServices.CompilerGlobalScopeAttribute()]
    
    #line default
    #line hidden
    
    #line 17 "C:\Users\user01\Desktop\AMROS Rev090125EditiiX\Panels\Computer\Assistants\Lists\Doc_Mengengerüst V1.aspx"
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    
    #line default
    #line hidden
    
    #line 17 "C:\Users\user01\Desktop\AMROS Rev090125EditiiX\Panels\Computer\Assistants\Lists\Doc_Mengengerüst V1.aspx"
    [System.CodeDom.Compiler.GeneratedCodeAttribute("ASP.NETCompilerWebsite", "1.0.0.0")]
    
    #line default
    #line hidden
    
    #line 17 "C:\Users\user01\Desktop\AMROS Rev090125EditiiX\Panels\Computer\Assistants\Lists\Doc_Mengengerüst V1.aspx"
    [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
    
    #line default
    #line hidden
    
    #line 17 "C:\Users\user01\Desktop\AMROS Rev090125EditiiX\Panels\Computer\Assistants\Lists\Doc_Mengengerüst V1.aspx"
    [System.Diagnostics.DebuggerNonUserCodeAttribute()]
    
    #line default
    #line hidden
    
    #line 17 "C:\Users\user01\Desktop\AMROS Rev090125EditiiX\Panels\Computer\Assistants\Lists\Doc_Mengengerüst V1.aspx"
    public class panels_computer_assistants_lists_doc_mengengerüst_v1_aspx : global::Panels_Computer_Assistants_Lists_Doc_Funktionsbeschrieb_V1, System.Web.IHttpHandler {
        
        private static bool @__initialized;
        
        private static object @__stringResource;
        
        private static object @__fileDependencies;
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public panels_computer_assistants_lists_doc_mengengerüst_v1_aspx() {
            string[] dependencies;
            this.AppRelativeVirtualPath = "~/Panels/Computer/Assistants/Lists/Doc_Mengengerüst V1.aspx";
            if ((global::ASP.panels_computer_assistants_lists_doc_mengengerüst_v1_aspx.@__initialized == false)) {
                global::ASP.panels_computer_assistants_lists_doc_mengengerüst_v1_aspx.@__stringResource = this.ReadStringResource();
                dependencies = new string[2];
                dependencies[0] = "~/Panels/Computer/Assistants/Lists/Doc_Mengengerüst V1.aspx";
                dependencies[1] = "~/Panels/Computer/Assistants/Lists/Doc_Mengengerüst V1.aspx.cs";
                global::ASP.panels_computer_assistants_lists_doc_mengengerüst_v1_aspx.@__fileDependencies = this.GetWrappedFileDependencies(dependencies);
                global::ASP.panels_computer_assistants_lists_doc_mengengerüst_v1_aspx.@__initialized = true;
            }
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlTitle @__BuildControl__control3() {
            System.Web.UI.HtmlControls.HtmlTitle @__ctrl;
            System.IServiceProvider profileService = System.Web.HttpRuntime.WebObjectActivator;
            if ((profileService != null)) {
                @__ctrl = ((System.Web.UI.HtmlControls.HtmlTitle)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(System.Web.UI.HtmlControls.HtmlTitle))));
            }
            else {
                @__ctrl = new System.Web.UI.HtmlControls.HtmlTitle();
            }
            
            @__ctrl.SetRenderMethodDelegate(new System.Web.UI.RenderMethod(this.@__Render__control3));
            return @__ctrl;
        }

        private void @__Render__control3(System.Web.UI.HtmlTextWriter @__w, System.Web.UI.Control parameterContainer) {
            
            #line 3 "C:\Users\user01\Desktop\AMROS Rev090125EditiiX\Panels\Computer\Assistants\Lists\Doc_Mengengerüst V1.aspx"
            @__w.Write("Mengengerüst ");
            
            #line default
            #line hidden
            
            #line 3 "C:\Users\user01\Desktop\AMROS Rev090125EditiiX\Panels\Computer\Assistants\Lists\Doc_Mengengerüst V1.aspx"
            @__w.Write(System.Web.HttpUtility.HtmlEncode(this.Request.QueryString["Object"]));
            
            #line default
            #line hidden
            
            #line 3 "C:\Users\user01\Desktop\AMROS Rev090125EditiiX\Panels\Computer\Assistants\Lists\Doc_Mengengerüst V1.aspx"
            @__w.Write(" ");
            
            #line default
            #line hidden
            
            #line 3 "C:\Users\user01\Desktop\AMROS Rev090125EditiiX\Panels\Computer\Assistants\Lists\Doc_Mengengerüst V1.aspx"
            @__w.Write(System.Web.HttpUtility.HtmlEncode(this.Request.QueryString["PosP"]));
            
            #line default
            #line hidden
            
            #line 3 "C:\Users\user01\Desktop\AMROS Rev090125EditiiX\Panels\Computer\Assistants\Lists\Doc_Mengengerüst V1.aspx"
            @__w.Write(" ");
            
            #line default
            #line hidden
            
            #line 3 "C:\Users\user01\Desktop\AMROS Rev090125EditiiX\Panels\Computer\Assistants\Lists\Doc_Mengengerüst V1.aspx"
            @__w.Write(System.Web.HttpUtility.HtmlEncode(this.Request.QueryString["Version"]));
            
            #line default
            #line hidden
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlHead @__BuildControl__control2() {
            System.Web.UI.HtmlControls.HtmlHead @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlHead("head");

            #line default
            #line hidden
            
            #line 3 "C:\Users\user01\Desktop\AMROS Rev090125EditiiX\Panels\Computer\Assistants\Lists\Doc_Mengengerüst V1.aspx"
            System.Web.UI.HtmlControls.HtmlTitle @__ctrl1 = this.@__BuildControl__control3();

            #line default
            #line hidden
            
            #line 3 "C:\Users\user01\Desktop\AMROS Rev090125EditiiX\Panels\Computer\Assistants\Lists\Doc_Mengengerüst V1.aspx"
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));

            #line default
            #line hidden
            
            #line 3 "C:\Users\user01\Desktop\AMROS Rev090125EditiiX\Panels\Computer\Assistants\Lists\Doc_Mengengerüst V1.aspx"
            @__parser.AddParsedSubObject(@__ctrl1);

            #line default
            #line hidden
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlForm @__BuildControlform1() {
            System.Web.UI.HtmlControls.HtmlForm @__ctrl;
            System.IServiceProvider profileService = System.Web.HttpRuntime.WebObjectActivator;
            if ((profileService != null)) {
                @__ctrl = ((System.Web.UI.HtmlControls.HtmlForm)(System.Web.HttpRuntime.WebObjectActivator.GetService(typeof(System.Web.UI.HtmlControls.HtmlForm))));
            }
            else {
                @__ctrl = new System.Web.UI.HtmlControls.HtmlForm();
            }
            
            this.form1 = @__ctrl;

            #line 4 "C:\Users\user01\Desktop\AMROS Rev090125EditiiX\Panels\Computer\Assistants\Lists\Doc_Mengengerüst V1.aspx"
            @__ctrl.ID = "form1";

            #line default
            #line hidden
            @__ctrl.SetRenderMethodDelegate(new System.Web.UI.RenderMethod(this.@__Renderform1));
            return @__ctrl;
        }
        
        private void @__Renderform1(System.Web.UI.HtmlTextWriter @__w, System.Web.UI.Control parameterContainer) {
            this.WriteUTF8ResourceString(@__w, 2236, 622, false);
            
            #line 26 "C:\Users\user01\Desktop\AMROS Rev090125EditiiX\Panels\Computer\Assistants\Lists\Doc_Mengengerüst V1.aspx"
            @__w.Write(System.Web.HttpUtility.HtmlEncode(this.Request.QueryString["Object"]));
            
            #line default
            #line hidden
            @__w.Write("</td>\r\n          </tr>\r\n          <tr>\r\n            <td colspan=2 style=\" border:1px solid #dddddd; \"><sup>Version:</sup>&nbsp;");
            @__w.Write(System.Web.HttpUtility.HtmlEncode(this.Request.QueryString["Version"]));
            this.WriteUTF8ResourceString(@__w, 2858, 805, true);
            
            #line 29 "C:\Users\user01\Desktop\AMROS Rev090125EditiiX\Panels\Computer\Assistants\Lists\Doc_Mengengerüst V1.aspx"
            Scann("Actors");

            #line default
            #line hidden
            this.WriteUTF8ResourceString(@__w, 3663, 698, true);
            
            #line 48 "C:\Users\user01\Desktop\AMROS Rev090125EditiiX\Panels\Computer\Assistants\Lists\Doc_Mengengerüst V1.aspx"
            Scann("Sensors");

            #line default
            #line hidden
            this.WriteUTF8ResourceString(@__w, 4361, 729, true);
            
            #line 68 "C:\Users\user01\Desktop\AMROS Rev090125EditiiX\Panels\Computer\Assistants\Lists\Doc_Mengengerüst V1.aspx"
            ScannInterface();
            
            #line default
            #line hidden
            this.WriteUTF8ResourceString(@__w, 5090, 717, true);
            
            #line 100 "C:\Users\user01\Desktop\AMROS Rev090125EditiiX\Panels\Computer\Assistants\Lists\Doc_Mengengerüst V1.aspx"
            ScannPanel();
            
            #line default
            #line hidden
            @__w.Write("\r\n\r\n \r\n          </table>\r\n \r\n        </td>\r\n\r\n\r\n      </tr> \r\n\r\n\r\n\r\n\r\n      </table>\r\n\r\n   </div>\r\n    ");
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlTree(global::ASP.panels_computer_assistants_lists_doc_mengengerüst_v1_aspx @__ctrl) {
            this.InitializeCulture();
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));

            #line 1 "C:\Users\user01\Desktop\AMROS Rev090125EditiiX\Panels\Computer\Assistants\Lists\Doc_Mengengerüst V1.aspx"

#line default
#line hidden
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n<!DOCTYPE html PUBLIC \"-//W3C//DTD XHTML 1.0 Transitional//EN\" \"http://ww" +
                        "w.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd\">\r\n\r\n<html xmlns=\"http://www" +
                        ".w3.org/1999/xhtml\">\r\n"));

            #line 1 "C:\Users\user01\Desktop\AMROS Rev090125EditiiX\Panels\Computer\Assistants\Lists\Doc_Mengengerüst V1.aspx"
   
            System.Web.UI.HtmlControls.HtmlHead @__ctrl1 = this.@__BuildControl__control2();

#line default
#line hidden
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n<body>\r\n    "));

#line 12 "C:\Users\user01\Desktop\AMROS Rev090125EditiiX\Panels\Computer\Assistants\Lists\Doc_Mengengerüst V1.aspx"
   
            System.Web.UI.HtmlControls.HtmlForm @__ctrl2 = this.@__BuildControlform1();

#line default
#line hidden
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n</body>\r\n</html>\r\n"));
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            this.SetStringResourcePointer(global::ASP.panels_computer_assistants_lists_doc_mengengerüst_v1_aspx.@__stringResource, 0);
            this.@__BuildControlTree(this);
            this.AddWrappedFileDependencies(global::ASP.panels_computer_assistants_lists_doc_mengengerüst_v1_aspx.@__fileDependencies);
            this.Request.ValidateInput();
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public override int GetTypeHashCode() {
            return -317985449;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public override void ProcessRequest(System.Web.HttpContext context) {
            base.ProcessRequest(context);
        }
    }
}
namespace __ASP {
    using System;
    
    
    #line 17 "C:\Users\user01\Desktop\AMROS Rev090125EditiiX\Panels\Computer\Assistants\Lists\Doc_Mengengerüst V1.aspx"
    [System.Diagnostics.DebuggerNonUserCodeAttribute()]
    
    #line default
    #line hidden
    
    #line 17 "C:\Users\user01\Desktop\AMROS Rev090125EditiiX\Panels\Computer\Assistants\Lists\Doc_Mengengerüst V1.aspx"
    [System.CodeDom.Compiler.GeneratedCodeAttribute("ASP.NETCompilerWebsite", "1.0.0.0")]
    
    #line default
    #line hidden
    
    #line 17 "C:\Users\user01\Desktop\AMROS Rev090125EditiiX\Panels\Computer\Assistants\Lists\Doc_Mengengerüst V1.aspx"
    [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
    
    #line default
    #line hidden
    
    #line 17 "C:\Users\user01\Desktop\AMROS Rev090125EditiiX\Panels\Computer\Assistants\Lists\Doc_Mengengerüst V1.aspx"
    internal class FastObjectFactory_app_web_af5hwthu {
        
        private FastObjectFactory_app_web_af5hwthu() {
        }
        
        private static object Create_ASP_panels_computer_assistants_lists_doc_tasterbeschriftung___feller_edizio___symbol_a_aspx() {
            System.IServiceProvider profileService = System.Web.HttpRuntime.WebObjectActivator;
            if ((profileService != null)) {
                return profileService.GetService(typeof(ASP.panels_computer_assistants_lists_doc_tasterbeschriftung___feller_edizio___symbol_a_aspx));
            }
            return new ASP.panels_computer_assistants_lists_doc_tasterbeschriftung___feller_edizio___symbol_a_aspx();
        }
        
        private static object Create_ASP_panels_computer_assistants_lists_doc_mengengerüst_v1_aspx() {
            System.IServiceProvider profileService = System.Web.HttpRuntime.WebObjectActivator;
            if ((profileService != null)) {
                return profileService.GetService(typeof(ASP.panels_computer_assistants_lists_doc_mengengerüst_v1_aspx));
            }
            return new ASP.panels_computer_assistants_lists_doc_mengengerüst_v1_aspx();
        }
    }
}
