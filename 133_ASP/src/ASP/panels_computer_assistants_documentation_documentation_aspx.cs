/*
 * Builds the server control tree for a documentation page and renders it. The head holds a title,
 * seven stylesheet links and a script block. The form holds a ScriptManager and an UpdatePanel.
 * The panel's template adds a hidden field, a heading label, an empty placeholder and a
 * new-directory button. Clicking the button runs the client function newdir, which prompts for a
 * folder name, stores it in the hidden field NewDir and posts back with the button's name, which
 * raises ButtonNewClicked on the server. The file dependency list is built once by the first
 * constructed instance and attached to every page during FrameworkInitialize.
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
    using ASP;
    
    
    /// <summary>
    /// Page handler for Documentation.aspx; builds its markup as controls on top of the
    /// Panels_Computer_Assistants_Documentation_Documentation base class, whose fields (NewDir,
    /// ButtonNew, PlaceHolderContent and others) it fills while building.
    /// </summary>
    public class panels_computer_assistants_documentation_documentation_aspx : Panels_Computer_Assistants_Documentation_Documentation, System.Web.IHttpHandler {
        
        /// <summary>
        /// Static flag shared by all instances, so the dependency list is computed only by the
        /// first instance constructed in the application domain.
        /// </summary>
        private static bool @__initialized;
        
        /// <summary>
        /// Wrapped dependency list from GetWrappedFileDependencies, stored once and reused by every
        /// instance in FrameworkInitialize.
        /// </summary>
        private static object @__fileDependencies;
        
        [System.Diagnostics.DebuggerNonUserCode()]
        public panels_computer_assistants_documentation_documentation_aspx() {
            // Each instance sets its own AppRelativeVirtualPath, but only the first one builds the
            // dependency list. The list names the page markup, its code-behind, Button.ascx and
            // its code-behind, so a change to any of them makes ASP.NET treat the compiled page as
            // out of date.
            string[] dependencies;
            this.AppRelativeVirtualPath = "~/Panels/Computer/Assistants/Documentation/Documentation.aspx";
            if ((global::ASP.panels_computer_assistants_documentation_documentation_aspx.@__initialized == false)) {
                // The array size must match the four indexed assignments below; adding a
                // dependency means raising this count as well.
                dependencies = new string[4];
                dependencies[0] = "~/Panels/Computer/Assistants/Documentation/Documentation.aspx";
                dependencies[1] = "~/Panels/Computer/Assistants/Documentation/Documentation.aspx.cs";
                dependencies[2] = "~/UserControls/Button.ascx";
                dependencies[3] = "~/UserControls/Button.ascx.cs";
                global::ASP.panels_computer_assistants_documentation_documentation_aspx.@__fileDependencies = this.GetWrappedFileDependencies(dependencies);
                global::ASP.panels_computer_assistants_documentation_documentation_aspx.@__initialized = true;
            }
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlTitle @__BuildControl__control3() {
            System.Web.UI.HtmlControls.HtmlTitle @__ctrl;
            // Every builder below that reads WebObjectActivator follows this pattern: if a service
            // provider is registered, the control comes from it; otherwise it is created with new.
            // The cast assumes the provider returns an instance of the requested type.
            System.IServiceProvider isp = WebObjectActivatorStandIn.WebObjectActivator;
            if ((isp != null)) {
                @__ctrl = ((System.Web.UI.HtmlControls.HtmlTitle)(isp.GetService(typeof(System.Web.UI.HtmlControls.HtmlTitle))));
            }
            else {
                @__ctrl = new System.Web.UI.HtmlControls.HtmlTitle();
            }
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(new System.Web.UI.LiteralControl("altaVio Solutions - Dokumentation"));
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlLink __BuildControlAltaVioStyleSheet() {
            System.Web.UI.HtmlControls.HtmlLink @__ctrl;
            System.IServiceProvider isp = WebObjectActivatorStandIn.WebObjectActivator;
            if ((isp != null)) {
                @__ctrl = ((System.Web.UI.HtmlControls.HtmlLink)(isp.GetService(typeof(System.Web.UI.HtmlControls.HtmlLink))));
            }
            else {
                @__ctrl = new System.Web.UI.HtmlControls.HtmlLink();
            }
            this.AltaVioStyleSheet = @__ctrl;
            @__ctrl.ID = "AltaVioStyleSheet";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("rel", "stylesheet");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("type", "text/css");
            // The leading ~ is resolved against the application root when the link renders. The
            // query string part of the URL is written out unchanged.
            @__ctrl.Href = "~/css/altavio.css?rev16382";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlLink @__BuildControl__control4() {
            System.Web.UI.HtmlControls.HtmlLink @__ctrl;
            System.IServiceProvider isp = WebObjectActivatorStandIn.WebObjectActivator;
            if ((isp != null)) {
                @__ctrl = ((System.Web.UI.HtmlControls.HtmlLink)(isp.GetService(typeof(System.Web.UI.HtmlControls.HtmlLink))));
            }
            else {
                @__ctrl = new System.Web.UI.HtmlControls.HtmlLink();
            }
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("rel", "stylesheet");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("type", "text/css");
            @__ctrl.Href = "~/css/altavio-table.css?rev16382";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlLink @__BuildControlboot() {
            System.Web.UI.HtmlControls.HtmlLink @__ctrl;
            System.IServiceProvider isp = WebObjectActivatorStandIn.WebObjectActivator;
            if ((isp != null)) {
                @__ctrl = ((System.Web.UI.HtmlControls.HtmlLink)(isp.GetService(typeof(System.Web.UI.HtmlControls.HtmlLink))));
            }
            else {
                @__ctrl = new System.Web.UI.HtmlControls.HtmlLink();
            }
            this.boot = @__ctrl;
            @__ctrl.ID = "boot";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("rel", "stylesheet");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("type", "text/css");
            @__ctrl.Href = "~/css/bootstrap/bootstrap.css";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlLink @__BuildControlfonts() {
            System.Web.UI.HtmlControls.HtmlLink @__ctrl;
            System.IServiceProvider isp = WebObjectActivatorStandIn.WebObjectActivator;
            if ((isp != null)) {
                @__ctrl = ((System.Web.UI.HtmlControls.HtmlLink)(isp.GetService(typeof(System.Web.UI.HtmlControls.HtmlLink))));
            }
            else {
                @__ctrl = new System.Web.UI.HtmlControls.HtmlLink();
            }
            this.fonts = @__ctrl;
            @__ctrl.ID = "fonts";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("rel", "stylesheet");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("type", "text/css");
            @__ctrl.Href = "~/css/altavio-fonts.css";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlLink @__BuildControlicons() {
            System.Web.UI.HtmlControls.HtmlLink @__ctrl;
            System.IServiceProvider isp = WebObjectActivatorStandIn.WebObjectActivator;
            if ((isp != null)) {
                @__ctrl = ((System.Web.UI.HtmlControls.HtmlLink)(isp.GetService(typeof(System.Web.UI.HtmlControls.HtmlLink))));
            }
            else {
                @__ctrl = new System.Web.UI.HtmlControls.HtmlLink();
            }
            this.icons = @__ctrl;
            @__ctrl.ID = "icons";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("rel", "stylesheet");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("type", "text/css");
            @__ctrl.Href = "~/css/altavio-icons.css";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlLink @__BuildControlaltavioboot() {
            System.Web.UI.HtmlControls.HtmlLink @__ctrl;
            System.IServiceProvider isp = WebObjectActivatorStandIn.WebObjectActivator;
            if ((isp != null)) {
                @__ctrl = ((System.Web.UI.HtmlControls.HtmlLink)(isp.GetService(typeof(System.Web.UI.HtmlControls.HtmlLink))));
            }
            else {
                @__ctrl = new System.Web.UI.HtmlControls.HtmlLink();
            }
            this.altavioboot = @__ctrl;
            @__ctrl.ID = "altavioboot";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("rel", "stylesheet");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("type", "text/css");
            // Loaded after bootstrap.css (head index 3), so rules in this file with equal
            // specificity override the base bootstrap rules.
            @__ctrl.Href = "~/css/altavio-bootstrap.css";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlLink @__BuildControlaltaviobootAdd() {
            System.Web.UI.HtmlControls.HtmlLink @__ctrl;
            System.IServiceProvider isp = WebObjectActivatorStandIn.WebObjectActivator;
            if ((isp != null)) {
                @__ctrl = ((System.Web.UI.HtmlControls.HtmlLink)(isp.GetService(typeof(System.Web.UI.HtmlControls.HtmlLink))));
            }
            else {
                @__ctrl = new System.Web.UI.HtmlControls.HtmlLink();
            }
            this.altaviobootAdd = @__ctrl;
            @__ctrl.ID = "altaviobootAdd";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("rel", "stylesheet");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("type", "text/css");
            // Last stylesheet in the head (index 7), so its rules come after all the others in the
            // cascade.
            @__ctrl.Href = "~/css/bootstrap/bootstrap.addon.css";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlHead @__BuildControl__control2() {
            System.Web.UI.HtmlControls.HtmlHead @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlHead("head");
            System.Web.UI.HtmlControls.HtmlTitle __parser_obj_0 = this.__BuildControl__control3();
            System.Web.UI.IParserAccessor __ctrlAsIParserAccessor = ((System.Web.UI.IParserAccessor)(@__ctrl));
            __ctrlAsIParserAccessor.AddParsedSubObject(__parser_obj_0);
            System.Web.UI.HtmlControls.HtmlLink __parser_obj_1 = this.__BuildControlAltaVioStyleSheet();
            __ctrlAsIParserAccessor.AddParsedSubObject(__parser_obj_1);
            System.Web.UI.HtmlControls.HtmlLink __parser_obj_2 = this.__BuildControl__control4();
            __ctrlAsIParserAccessor.AddParsedSubObject(__parser_obj_2);
            System.Web.UI.HtmlControls.HtmlLink __parser_obj_3 = this.__BuildControlboot();
            __ctrlAsIParserAccessor.AddParsedSubObject(__parser_obj_3);
            System.Web.UI.HtmlControls.HtmlLink __parser_obj_4 = this.__BuildControlfonts();
            __ctrlAsIParserAccessor.AddParsedSubObject(__parser_obj_4);
            System.Web.UI.HtmlControls.HtmlLink __parser_obj_5 = this.__BuildControlicons();
            __ctrlAsIParserAccessor.AddParsedSubObject(__parser_obj_5);
            System.Web.UI.HtmlControls.HtmlLink __parser_obj_6 = this.__BuildControlaltavioboot();
            __ctrlAsIParserAccessor.AddParsedSubObject(__parser_obj_6);
            System.Web.UI.HtmlControls.HtmlLink __parser_obj_7 = this.__BuildControlaltaviobootAdd();
            __ctrlAsIParserAccessor.AddParsedSubObject(__parser_obj_7);
            // Replacing the head's child rendering with this delegate means only what
            // __Render__control2 writes appears between the head tags. A child added later to
            // Controls is not rendered unless the delegate is changed too.
            @__ctrl.SetRenderMethodDelegate(new System.Web.UI.RenderMethod(this.@__Render__control2));
            return @__ctrl;
        }
        
        /// <summary>
        /// Renders the eight head children strictly by index, then writes the script tags. With
        /// fewer than eight children, the indexer throws ArgumentOutOfRangeException. Any children
        /// beyond index 7 are silently skipped.
        /// </summary>
        private void @__Render__control2(System.Web.UI.HtmlTextWriter __w, System.Web.UI.Control parameterContainer) {
            parameterContainer.Controls[0].RenderControl(__w);
            parameterContainer.Controls[1].RenderControl(__w);
            parameterContainer.Controls[2].RenderControl(__w);
            parameterContainer.Controls[3].RenderControl(__w);
            parameterContainer.Controls[4].RenderControl(__w);
            parameterContainer.Controls[5].RenderControl(__w);
            parameterContainer.Controls[6].RenderControl(__w);
            parameterContainer.Controls[7].RenderControl(__w);
            // The inline script below must come after the jQuery and altavio.js tags, which are
            // written first so their functions exist when this block runs; newdir calls
            // top.jPrompt on the top window, so the page is expected to sit inside a frame set
            // whose top document provides jPrompt.
            __w.Write("\r\n    <script id=\"jquery\" type=\"text/javascript\" src=\"");
            // ResolveUrl turns the ~ path into a client URL. For an application at /app, the
            // result is /app/scripts/jquery/jquery-2.1.4.min.js.
            __w.Write(this.Page.ResolveUrl("~/scripts/jquery/jquery-2.1.4.min.js"));
            __w.Write("\" ></script>\r\n    <script id=\"AltaVioJavaScript\" type=\"text/javascript\" src=\"");
            __w.Write(this.Page.ResolveUrl("~/scripts/altavio.js?rev16382"));
            __w.Write("\" ></script>\r\n    <script type=\"text/javascript\">\r\n        function newdir(control) {\r\n            top.jPrompt(\'");
            // Both resource strings are written unescaped inside single-quoted JavaScript
            // literals, so they must contain no single quote, backslash or line break, or the
            // script will not parse.
            __w.Write(global::Resources.Resource.MSG_PLEASE_INSERT_NEW_NAME);
            __w.Write("\', \'\',\'");
            __w.Write(global::Resources.Resource.CONFIG_INSERT_NEW_FOLDER);
            __w.Write("\', function (newDir) {\r\n                if (newDir) {\r\n                    document.getElementById(\'");
            // Uses the hidden field's ClientID rather than its plain ID because NewDir sits inside
            // the UpdatePanel's template. Its rendered id can therefore differ from "NewDir".
            // NewDir is assigned only when that template is instantiated, which happens before
            // rendering.
            __w.Write(this.NewDir.ClientID);
            // The callback posts back only when newDir is truthy. Cancelling or submitting an
            // empty name leaves the field unchanged and sends nothing. The event target is the
            // name of the element passed in by OnClientClick.
            __w.Write("\').value = newDir;\r\n                    __doPostBack(control.name, \'\');\r\n                }\r\n            });\r\n        }\r\n    </script>\r\n");
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.ScriptManager @__BuildControlMainScriptManager() {
            System.Web.UI.ScriptManager @__ctrl;
            System.IServiceProvider isp = WebObjectActivatorStandIn.WebObjectActivator;
            if ((isp != null)) {
                @__ctrl = ((System.Web.UI.ScriptManager)(isp.GetService(typeof(System.Web.UI.ScriptManager))));
            }
            else {
                @__ctrl = new System.Web.UI.ScriptManager();
            }
            this.MainScriptManager = @__ctrl;
            @__ctrl.ID = "MainScriptManager";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.HiddenField @__BuildControlNewDir() {
            System.Web.UI.WebControls.HiddenField @__ctrl;
            System.IServiceProvider isp = WebObjectActivatorStandIn.WebObjectActivator;
            if ((isp != null)) {
                @__ctrl = ((System.Web.UI.WebControls.HiddenField)(isp.GetService(typeof(System.Web.UI.WebControls.HiddenField))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.HiddenField();
            }
            this.NewDir = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "NewDir";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label @__BuildControl__control6() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider isp = WebObjectActivatorStandIn.WebObjectActivator;
            if ((isp != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(isp.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "font-20 mb-3");
            // Resolved with the current culture set by InitializeCulture. If the resource key is
            // missing, Convert.ToString of null yields an empty string, so the label renders
            // empty.
            @__ctrl.Text = Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_DOCUMENTATION"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.PlaceHolder @__BuildControlPlaceHolderContent() {
            System.Web.UI.WebControls.PlaceHolder @__ctrl;
            System.IServiceProvider isp = WebObjectActivatorStandIn.WebObjectActivator;
            if ((isp != null)) {
                @__ctrl = ((System.Web.UI.WebControls.PlaceHolder)(isp.GetService(typeof(System.Web.UI.WebControls.PlaceHolder))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.PlaceHolder();
            }
            this.PlaceHolderContent = @__ctrl;
            @__ctrl.ID = "PlaceHolderContent";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx @__BuildControlButtonNew() {
            usercontrols_button_ascx @__ctrl;
            System.IServiceProvider isp = WebObjectActivatorStandIn.WebObjectActivator;
            if ((isp != null)) {
                @__ctrl = ((usercontrols_button_ascx)(isp.GetService(typeof(usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new usercontrols_button_ascx();
            }
            this.ButtonNew = @__ctrl;
            ((global::System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonNew";
            ((global::UserControls_Button)(@__ctrl)).Width = 150;
            ((global::UserControls_Button)(@__ctrl)).Height = 30;
            ((global::UserControls_Button)(@__ctrl)).OnClientClick = "newdir(this);return false;";
            ((global::UserControls_Button)(@__ctrl)).Text = Convert.ToString(this.GetGlobalResourceObject("Resource", "BUTTON_NEW_DIRECTORY"), System.Globalization.CultureInfo.CurrentCulture);
            ((global::UserControls_Button)(@__ctrl)).Click += new System.EventHandler(this.ButtonNewClicked);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlcontent() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.content = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "content";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "inline-center");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "min-width: 700px;");
            System.Web.UI.IParserAccessor __ctrlAsIParserAccessor = ((System.Web.UI.IParserAccessor)(@__ctrl));
            __ctrlAsIParserAccessor.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            System.Web.UI.WebControls.PlaceHolder __parser_obj_0 = this.__BuildControlPlaceHolderContent();
            __ctrlAsIParserAccessor.AddParsedSubObject(__parser_obj_0);
            __ctrlAsIParserAccessor.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            <div class=\"clearMediumSpace\"></div>\r\n            "));
            usercontrols_button_ascx __parser_obj_1 = this.__BuildControlButtonNew();
            __ctrlAsIParserAccessor.AddParsedSubObject(__parser_obj_1);
            __ctrlAsIParserAccessor.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control5(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n    "));
            System.Web.UI.WebControls.HiddenField __parser_obj_0 = this.__BuildControlNewDir();
            __parser.AddParsedSubObject(__parser_obj_0);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        \r\n        \r\n               \r\n      <div class=\"w-100 inline-center mt-3\" style=\"text-align: center\">\r\n        "));
            System.Web.UI.WebControls.Label __parser_obj_1 = this.__BuildControl__control6();
            __parser.AddParsedSubObject(__parser_obj_1);
            // The divider line uses the -webkit-gradient syntax, so the radial line appears only
            // in browsers that support that prefix.
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        <div class=\"w-100\" style=\'background: -webkit-gradient(radial, 50% 50%, 0, 50% 50%, 550, from(#777), to(transparent)); height: 2px\'></div>\r\n    </div>\r\n     <div class=\"clearMediumSpace\"></div>\r\n\r\n\r\n        "));
            System.Web.UI.HtmlControls.HtmlGenericControl __parser_obj_2 = this.__BuildControlcontent();
            __parser.AddParsedSubObject(__parser_obj_2);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n    "));
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.UpdatePanel @__BuildControlUpdatePanel() {
            System.Web.UI.UpdatePanel @__ctrl;
            System.IServiceProvider isp = WebObjectActivatorStandIn.WebObjectActivator;
            if ((isp != null)) {
                @__ctrl = ((System.Web.UI.UpdatePanel)(isp.GetService(typeof(System.Web.UI.UpdatePanel))));
            }
            else {
                @__ctrl = new System.Web.UI.UpdatePanel();
            }
            this.UpdatePanel = @__ctrl;
            @__ctrl.ContentTemplate = new System.Web.UI.CompiledTemplateBuilder(this.@__BuildControl__control5);
            @__ctrl.ID = "UpdatePanel";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlForm @__BuildControlform() {
            System.Web.UI.HtmlControls.HtmlForm @__ctrl;
            System.IServiceProvider isp = WebObjectActivatorStandIn.WebObjectActivator;
            if ((isp != null)) {
                @__ctrl = ((System.Web.UI.HtmlControls.HtmlForm)(isp.GetService(typeof(System.Web.UI.HtmlControls.HtmlForm))));
            }
            else {
                @__ctrl = new System.Web.UI.HtmlControls.HtmlForm();
            }
            this.form = @__ctrl;
            @__ctrl.ID = "form";
            System.Web.UI.IParserAccessor __ctrlAsIParserAccessor = ((System.Web.UI.IParserAccessor)(@__ctrl));
            __ctrlAsIParserAccessor.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            System.Web.UI.ScriptManager __parser_obj_0 = this.__BuildControlMainScriptManager();
            __ctrlAsIParserAccessor.AddParsedSubObject(__parser_obj_0);
            __ctrlAsIParserAccessor.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            System.Web.UI.UpdatePanel __parser_obj_1 = this.__BuildControlUpdatePanel();
            __ctrlAsIParserAccessor.AddParsedSubObject(__parser_obj_1);
            __ctrlAsIParserAccessor.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControlTree(panels_computer_assistants_documentation_documentation_aspx @__ctrl) {
            this.InitializeCulture();
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n<!DOCTYPE html PUBLIC \"-//W3C//DTD XHTML 1.0 Transitional//EN\" \"http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd\">\r\n\r\n<html xmlns=\"http://www.w3.org/1999/xhtml\">\r\n"));
            System.Web.UI.HtmlControls.HtmlHead __parser_obj_0 = this.__BuildControl__control2();
            __parser.AddParsedSubObject(__parser_obj_0);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n<body style=\"overflow:auto\">\r\n    "));
            System.Web.UI.HtmlControls.HtmlForm __parser_obj_1 = this.__BuildControlform();
            __parser.AddParsedSubObject(__parser_obj_1);
            __parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n</body>\r\n</html>\r\n"));
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            this.@__BuildControlTree(this);
            this.AddWrappedFileDependencies(global::ASP.panels_computer_assistants_documentation_documentation_aspx.@__fileDependencies);
            this.Request.ValidateInput();
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        public override int GetTypeHashCode() {
            return 1255243172;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        public override void ProcessRequest(System.Web.HttpContext context) {
            base.ProcessRequest(context);
        }
    }
}
namespace __ASP {
    /// <summary>
    /// Factory with a private constructor, so it cannot be instantiated. Pages are created only
    /// through its static Create method.
    /// </summary>
    internal class FastObjectFactory_app_web_p0tqk4qp {
        
        private FastObjectFactory_app_web_p0tqk4qp() {
        }
        
        /// <summary>
        /// Returns whatever the registered service provider yields, passing null through unchanged.
        /// Only when no provider is registered does it construct the page with new, which runs the
        /// dependency setup in its constructor.
        /// </summary>
        private static object Create_ASP_panels_computer_assistants_documentation_documentation_aspx() {
            System.IServiceProvider isp = WebObjectActivatorStandIn.WebObjectActivator;
            if ((isp != null)) {
                return isp.GetService(typeof(ASP.panels_computer_assistants_documentation_documentation_aspx));
            }
            return new ASP.panels_computer_assistants_documentation_documentation_aspx();
        }
    }
}
