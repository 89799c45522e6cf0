using System;
using System.IO;
using System.Drawing;
using System.Web;
using System.Web.Services;
using System.Web.Caching;
using System.Web.SessionState;
using System.Web.Security;
using System.Web.Profile;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.DirectoryServices;
using System.Linq;
using System.DirectoryServices.AccountManagement;
using System.Web.Configuration;
namespace ASP {
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.BuildProviders.PageBuildProvider", "16.0.0.0")]
    [System.Diagnostics.DebuggerNonUserCodeAttribute()]
    [global::System.Runtime.CompilerServices.CompilerGlobalScopeAttribute()]
    public class masterpages_popupmap2_master : global::MasterPages_PopUpMap2 {
        
        private System.Web.UI.ITemplate __Template_head;
        
        private System.Web.UI.ITemplate __Template_ContentPlaceHolder;
        
        private static bool __initialized;

        private static object __stringResource;
        
        [System.Diagnostics.DebuggerNonUserCode()]
        public masterpages_popupmap2_master() {
            this.AppRelativeVirtualPath = "~/MasterPages/PopUpMap2.master";

            if (!__initialized) {
                __stringResource = this.ReadStringResource();
                __initialized = true;
            }

            ContentPlaceHolders.Add(((object)("head")));
            ContentPlaceHolders.Add(((object)("contentplaceholder")));
        }
        
        [global::System.Web.UI.TemplateContainerAttribute(typeof(global::System.Web.UI.MasterPage))]
        [global::System.Web.UI.TemplateInstanceAttribute(global::System.Web.UI.TemplateInstance.Single)]
        public virtual System.Web.UI.ITemplate Template_head {
            get {
                return this.__Template_head;
            }
            set {
                this.__Template_head = value;
            }
        }
        
        [global::System.Web.UI.TemplateContainerAttribute(typeof(global::System.Web.UI.MasterPage))]
        [global::System.Web.UI.TemplateInstanceAttribute(global::System.Web.UI.TemplateInstance.Single)]
        public virtual System.Web.UI.ITemplate Template_ContentPlaceHolder {
            get {
                return this.__Template_ContentPlaceHolder;
            }
            set {
                this.__Template_ContentPlaceHolder = value;
            }
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlTitle __BuildControl__control3() {
            System.Web.UI.HtmlControls.HtmlTitle @__ctrl;
            System.IServiceProvider s = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (s != null) {
                @__ctrl = ((System.Web.UI.HtmlControls.HtmlTitle)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.HtmlControls.HtmlTitle))));
            }
            else {
                @__ctrl = new System.Web.UI.HtmlControls.HtmlTitle();
            }

            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlLink __BuildControlAltaVioStyleSheet() {
            System.Web.UI.HtmlControls.HtmlLink @__ctrl;
            System.IServiceProvider s = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (s != null) {
                @__ctrl = ((System.Web.UI.HtmlControls.HtmlLink)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.HtmlControls.HtmlLink))));
            }
            else {
                @__ctrl = new System.Web.UI.HtmlControls.HtmlLink();
            }

            this.AltaVioStyleSheet = @__ctrl;
            @__ctrl.ID = "AltaVioStyleSheet";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("rel", "stylesheet");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("type", "text/css");
            @__ctrl.Href = "~/css/altavio.css?rev16382";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlLink __BuildControl__control4() {
            System.Web.UI.HtmlControls.HtmlLink @__ctrl;
            System.IServiceProvider s = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (s != null) {
                @__ctrl = ((System.Web.UI.HtmlControls.HtmlLink)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.HtmlControls.HtmlLink))));
            }
            else {
                @__ctrl = new System.Web.UI.HtmlControls.HtmlLink();
            }

            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("rel", "stylesheet");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("type", "text/css");
            @__ctrl.Href = "~/mobile/css/jquery.mCustomScrollbar.min.css?rev16382";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlLink __BuildControl__control5() {
            System.Web.UI.HtmlControls.HtmlLink @__ctrl;
            System.IServiceProvider s = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (s != null) {
                @__ctrl = ((System.Web.UI.HtmlControls.HtmlLink)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.HtmlControls.HtmlLink))));
            }
            else {
                @__ctrl = new System.Web.UI.HtmlControls.HtmlLink();
            }

            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("rel", "stylesheet");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("type", "text/css");
            @__ctrl.Href = "~/mobile/css/font-awesome.min.css?rev16382";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlLink __BuildControl__control6() {
            System.Web.UI.HtmlControls.HtmlLink @__ctrl;
            System.IServiceProvider s = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (s != null) {
                @__ctrl = ((System.Web.UI.HtmlControls.HtmlLink)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.HtmlControls.HtmlLink))));
            }
            else {
                @__ctrl = new System.Web.UI.HtmlControls.HtmlLink();
            }

            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("rel", "stylesheet");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("type", "text/css");
            @__ctrl.Href = "~/mobile/css/mobile-style.css?rev16382";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlLink __BuildControl__control7() {
            System.Web.UI.HtmlControls.HtmlLink @__ctrl;
            System.IServiceProvider s = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (s != null) {
                @__ctrl = ((System.Web.UI.HtmlControls.HtmlLink)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.HtmlControls.HtmlLink))));
            }
            else {
                @__ctrl = new System.Web.UI.HtmlControls.HtmlLink();
            }

            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("rel", "stylesheet");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("type", "text/css");
            @__ctrl.Href = "~/mobile/css/mobile-maps.css?rev16382";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlLink __BuildControl__control8() {
            System.Web.UI.HtmlControls.HtmlLink @__ctrl;
            System.IServiceProvider s = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (s != null) {
                @__ctrl = ((System.Web.UI.HtmlControls.HtmlLink)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.HtmlControls.HtmlLink))));
            }
            else {
                @__ctrl = new System.Web.UI.HtmlControls.HtmlLink();
            }

            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("rel", "stylesheet");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("type", "text/css");
            @__ctrl.Href = "~/mobile/css/Mobile_Adjustment.css?rev16382";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlLink __BuildControl__control9() {
            System.Web.UI.HtmlControls.HtmlLink @__ctrl;
            System.IServiceProvider s = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (s != null) {
                @__ctrl = ((System.Web.UI.HtmlControls.HtmlLink)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.HtmlControls.HtmlLink))));
            }
            else {
                @__ctrl = new System.Web.UI.HtmlControls.HtmlLink();
            }

            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("rel", "stylesheet");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("type", "text/css");
            @__ctrl.Href = "~/css/altavio-newbutton.css?rev16382";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlLink __BuildControl__control10() {
            System.Web.UI.HtmlControls.HtmlLink @__ctrl;
            System.IServiceProvider s = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (s != null) {
                @__ctrl = ((System.Web.UI.HtmlControls.HtmlLink)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.HtmlControls.HtmlLink))));
            }
            else {
                @__ctrl = new System.Web.UI.HtmlControls.HtmlLink();
            }

            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("rel", "stylesheet");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("type", "text/css");
            @__ctrl.Href = "~/css/altavio-fonts.css?rev16382";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlLink __BuildControl__control11() {
            System.Web.UI.HtmlControls.HtmlLink @__ctrl;
            System.IServiceProvider s = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (s != null) {
                @__ctrl = ((System.Web.UI.HtmlControls.HtmlLink)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.HtmlControls.HtmlLink))));
            }
            else {
                @__ctrl = new System.Web.UI.HtmlControls.HtmlLink();
            }

            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("rel", "stylesheet");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("type", "text/css");
            @__ctrl.Href = "~/css/altavio-icons.css?rev16382";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlLink __BuildControl__control12() {
            System.Web.UI.HtmlControls.HtmlLink @__ctrl;
            System.IServiceProvider s = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (s != null) {
                @__ctrl = ((System.Web.UI.HtmlControls.HtmlLink)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.HtmlControls.HtmlLink))));
            }
            else {
                @__ctrl = new System.Web.UI.HtmlControls.HtmlLink();
            }

            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("rel", "stylesheet");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("type", "text/css");
            @__ctrl.Href = "~/css/weather-icons.min.css?rev16382";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlLink __BuildControl__control13() {
            System.Web.UI.HtmlControls.HtmlLink @__ctrl;
            System.IServiceProvider s = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (s != null) {
                @__ctrl = ((System.Web.UI.HtmlControls.HtmlLink)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.HtmlControls.HtmlLink))));
            }
            else {
                @__ctrl = new System.Web.UI.HtmlControls.HtmlLink();
            }

            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("rel", "stylesheet");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("type", "text/css");
            @__ctrl.Href = "~/css/altavio-bootstrap.css?rev16382";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlLink __BuildControl__control14() {
            System.Web.UI.HtmlControls.HtmlLink @__ctrl;
            System.IServiceProvider s = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (s != null) {
                @__ctrl = ((System.Web.UI.HtmlControls.HtmlLink)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.HtmlControls.HtmlLink))));
            }
            else {
                @__ctrl = new System.Web.UI.HtmlControls.HtmlLink();
            }

            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("rel", "stylesheet");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("type", "text/css");
            @__ctrl.Href = "~/css/bootstrap/bootstrap.addon.css?rev16382";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ContentPlaceHolder __BuildControlhead() {
            System.Web.UI.WebControls.ContentPlaceHolder @__ctrl;
            System.IServiceProvider s = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (s != null) {
                @__ctrl = ((System.Web.UI.WebControls.ContentPlaceHolder)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.ContentPlaceHolder))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.ContentPlaceHolder();
            }

            this.head = @__ctrl;
            @__ctrl.ID = "head";
            if ((this.ContentTemplates != null)) {
                this.__Template_head = ((System.Web.UI.ITemplate)(this.ContentTemplates["head"]));
            }

            if ((this.__Template_head != null)) {
                this.InstantiateInContentPlaceHolder(@__ctrl, this.__Template_head);
            }
            else {
                System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
                @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            }

            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlHead __BuildControl__control2() {
            System.Web.UI.HtmlControls.HtmlHead @__ctrl = new System.Web.UI.HtmlControls.HtmlHead("head");
            System.Web.UI.HtmlControls.HtmlTitle @__ctrl1 = this.__BuildControl__control3();
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(@__ctrl1);
            System.Web.UI.HtmlControls.HtmlLink @__ctrl2 = this.__BuildControlAltaVioStyleSheet();
            @__parser.AddParsedSubObject(@__ctrl2);
            System.Web.UI.HtmlControls.HtmlLink @__ctrl3 = this.__BuildControl__control4();
            @__parser.AddParsedSubObject(@__ctrl3);
            System.Web.UI.HtmlControls.HtmlLink @__ctrl4 = this.__BuildControl__control5();
            @__parser.AddParsedSubObject(@__ctrl4);
            System.Web.UI.HtmlControls.HtmlLink @__ctrl5 = this.__BuildControl__control6();
            @__parser.AddParsedSubObject(@__ctrl5);
            System.Web.UI.HtmlControls.HtmlLink @__ctrl6 = this.__BuildControl__control7();
            @__parser.AddParsedSubObject(@__ctrl6);
            System.Web.UI.HtmlControls.HtmlLink @__ctrl7 = this.__BuildControl__control8();
            @__parser.AddParsedSubObject(@__ctrl7);
            System.Web.UI.HtmlControls.HtmlLink @__ctrl8 = this.__BuildControl__control9();
            @__parser.AddParsedSubObject(@__ctrl8);
            System.Web.UI.HtmlControls.HtmlLink @__ctrl9 = this.__BuildControl__control10();
            @__parser.AddParsedSubObject(@__ctrl9);
            System.Web.UI.HtmlControls.HtmlLink @__ctrl10 = this.__BuildControl__control11();
            @__parser.AddParsedSubObject(@__ctrl10);
            System.Web.UI.HtmlControls.HtmlLink @__ctrl11 = this.__BuildControl__control12();
            @__parser.AddParsedSubObject(@__ctrl11);
            System.Web.UI.HtmlControls.HtmlLink @__ctrl12 = this.__BuildControl__control13();
            @__parser.AddParsedSubObject(@__ctrl12);
            System.Web.UI.HtmlControls.HtmlLink @__ctrl13 = this.__BuildControl__control14();
            @__parser.AddParsedSubObject(@__ctrl13);
            System.Web.UI.WebControls.ContentPlaceHolder @__ctrl14 = this.__BuildControlhead();
            @__parser.AddParsedSubObject(@__ctrl14);
            @__ctrl.SetRenderMethodDelegate(new System.Web.UI.RenderMethod(this.__Render__control2));
            return @__ctrl;
        }
        
        private void __Render__control2(System.Web.UI.HtmlTextWriter __w, System.Web.UI.Control parameterContainer) {
            parameterContainer.Controls[0].RenderControl(__w);
            parameterContainer.Controls[1].RenderControl(__w);
            __w.Write("\r\n    <link rel=\"stylesheet\" type=\"text/css\" href=\"");
                                            __w.Write(this.Page.ResolveUrl("~/css/jquery.tooltipster/tooltipster.css?rev16382"));
                                    __w.Write("\"/>\r\n    <link rel=\"stylesheet\" type=\"text/css\" href=\"");
                                            __w.Write(this.Page.ResolveUrl("~/css/altavio-icons.css?rev16382"));
                                    __w.Write("\"/>\r\n    <link rel=\"stylesheet\" type=\"text/css\" href=\"");
                                            __w.Write(this.Page.ResolveUrl("~/css/altavio-disable-selection.css?rev16382"));
                                    __w.Write("\"/>\r\n    \r\n   \r\n    <link rel=\"stylesheet\" type=\"text/css\" href=\"");
                                            __w.Write(this.Page.ResolveUrl("~/css/jquery/jquery-ui.min-1.11.4.css"));
                                    __w.Write("\"/>\r\n    <link rel=\"stylesheet\" type=\"text/css\" href=\"");
                                            __w.Write(this.Page.ResolveUrl("~/css/bootstrap/bootstrap.min.css?rev16382"));
                                    __w.Write("\"/>\r\n    <link rel=\"stylesheet\" type=\"text/css\" href=\"");
                                            __w.Write(this.Page.ResolveUrl("~/css/altavio-bootstrap.css?rev16382"));
                                    __w.Write("\"/>\r\n    <link rel=\"stylesheet\" type=\"text/css\" href=\"");
                                            __w.Write(this.Page.ResolveUrl("~/css/bootstrap/bootstrap.addon.css?rev16382"));
                                    __w.Write("\"/>\r\n    \r\n\r\n    <link rel=\"stylesheet\" type=\"text/css\" href=\"");
                                            __w.Write(this.Page.ResolveUrl("~/mobile/css/roundslider.min.css?rev16382"));
                                    __w.Write("\"/>\r\n    <link rel=\"stylesheet\" type=\"text/css\" href=\"");
                                            __w.Write(this.Page.ResolveUrl("~/mobile/css/mobile-roundslider.css?rev16382"));
                                    __w.Write("\"/>\r\n    <link rel=\"stylesheet\" type=\"text/css\" href=\"");
                                            __w.Write(this.Page.ResolveUrl("~/css/altavio-newslider.css?rev16382"));
                                    __w.Write("\"/>\r\n    \r\n    \r\n    \r\n    <!-- STYLE-SHEET IMPORTS -->\r\n    ");
                                        parameterContainer.Controls[2].RenderControl(__w);
                                        parameterContainer.Controls[3].RenderControl(__w);
                                        parameterContainer.Controls[4].RenderControl(__w);
                                        parameterContainer.Controls[5].RenderControl(__w);
                                        parameterContainer.Controls[6].RenderControl(__w);
                                        parameterContainer.Controls[7].RenderControl(__w);
                                        parameterContainer.Controls[8].RenderControl(__w);
                                        parameterContainer.Controls[9].RenderControl(__w);
                                        parameterContainer.Controls[10].RenderControl(__w);
                                        parameterContainer.Controls[11].RenderControl(__w);
                                        parameterContainer.Controls[12].RenderControl(__w);
                                        this.WriteUTF8ResourceString(__w, 4369, 1389, true);
                                        parameterContainer.Controls[13].RenderControl(__w);
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.ScriptReference __BuildControl__control16() {
            System.Web.UI.ScriptReference @__ctrl = new System.Web.UI.ScriptReference();
            @__ctrl.Path = "~/scripts/jquery/jquery-2.1.4.min.js";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.ScriptReference __BuildControl__control17() {
            System.Web.UI.ScriptReference @__ctrl = new System.Web.UI.ScriptReference();
            @__ctrl.Path = "~/scripts/altavio-ignore-multiple-postbacks.js?rev16382";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.ScriptReference __BuildControl__control18() {
            System.Web.UI.ScriptReference @__ctrl = new System.Web.UI.ScriptReference();
            @__ctrl.Path = "~/scripts/altavio.js?rev16382";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.ScriptReference __BuildControl__control19() {
            System.Web.UI.ScriptReference @__ctrl = new System.Web.UI.ScriptReference();
            @__ctrl.Path = "~/scripts/jquery.ui/jquery-ui.min-1.11.4.js";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.ScriptReference __BuildControl__control20() {
            System.Web.UI.ScriptReference @__ctrl = new System.Web.UI.ScriptReference();
            @__ctrl.Path = "~/scripts/jquery.ui/jquery.ui.touch-punch.min.js?rev16382";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.ScriptReference __BuildControl__control21() {
            System.Web.UI.ScriptReference @__ctrl = new System.Web.UI.ScriptReference();
            @__ctrl.Path = "~/scripts/jquery.tooltipster/jquery.tooltipster.min.js?rev16382";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.ScriptReference __BuildControl__control22() {
            System.Web.UI.ScriptReference @__ctrl = new System.Web.UI.ScriptReference();
            @__ctrl.Path = "~/scripts/bootstrap/bootstrap.min.js?rev16382";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.ScriptReference __BuildControl__control23() {
            System.Web.UI.ScriptReference @__ctrl = new System.Web.UI.ScriptReference();
            @__ctrl.Path = "~/scripts/date.format.js?rev16382";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.ScriptReference __BuildControl__control24() {
            System.Web.UI.ScriptReference @__ctrl = new System.Web.UI.ScriptReference();
            @__ctrl.Path = "~/scripts/altavio-javaResourceGenerator.js?rev16382";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.ScriptReference __BuildControl__control25() {
            System.Web.UI.ScriptReference @__ctrl = new System.Web.UI.ScriptReference();
            @__ctrl.Path = "~/mobile/scripts/jquery.colourbrightness.min.js?rev16382";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.ScriptReference __BuildControl__control26() {
            System.Web.UI.ScriptReference @__ctrl = new System.Web.UI.ScriptReference();
            @__ctrl.Path = "~/mobile/scripts/jquery.mCustomScrollbar.concat.min.js?rev16382";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.ScriptReference __BuildControl__control27() {
            System.Web.UI.ScriptReference @__ctrl = new System.Web.UI.ScriptReference();
            @__ctrl.Path = "~/mobile/scripts/jquery.animate-shadow-min.js?rev16382";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.ScriptReference __BuildControl__control28() {
            System.Web.UI.ScriptReference @__ctrl = new System.Web.UI.ScriptReference();
            @__ctrl.Path = "~/mobile/scripts/jquery.touchSwipe.min.js?rev16382";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.ScriptReference __BuildControl__control29() {
            System.Web.UI.ScriptReference @__ctrl = new System.Web.UI.ScriptReference();
            @__ctrl.Path = "~/mobile/scripts/draggable_background.js?rev16382";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.ScriptReference __BuildControl__control30() {
            System.Web.UI.ScriptReference @__ctrl = new System.Web.UI.ScriptReference();
            @__ctrl.Path = "~/mobile/scripts/jquery.marquee.js?rev16382";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.ScriptReference __BuildControl__control31() {
            System.Web.UI.ScriptReference @__ctrl = new System.Web.UI.ScriptReference();
            @__ctrl.Path = "~/mobile/scripts/mobile-ajax.js?rev16382";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.ScriptReference __BuildControl__control32() {
            System.Web.UI.ScriptReference @__ctrl = new System.Web.UI.ScriptReference();
            @__ctrl.Path = "~/mobile/scripts/mobile-global.js?rev16382";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.ScriptReference __BuildControl__control33() {
            System.Web.UI.ScriptReference @__ctrl = new System.Web.UI.ScriptReference();
            @__ctrl.Path = "~/mobile/scripts/mobile-map-popups.js?rev16382";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.ScriptReference __BuildControl__control34() {
            System.Web.UI.ScriptReference @__ctrl = new System.Web.UI.ScriptReference();
            @__ctrl.Path = "~/scripts/altavio-icons.js?rev16382";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.ScriptReference __BuildControl__control35() {
            System.Web.UI.ScriptReference @__ctrl = new System.Web.UI.ScriptReference();
            @__ctrl.Path = "~/scripts/positioning/positions.js?rev16382";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.ScriptReference __BuildControl__control36() {
            System.Web.UI.ScriptReference @__ctrl = new System.Web.UI.ScriptReference();
            @__ctrl.Path = "~/scripts/jquery.mousewheel/jquery.mousewheel.min.js?rev16382";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.ScriptReference __BuildControl__control37() {
            System.Web.UI.ScriptReference @__ctrl = new System.Web.UI.ScriptReference();
            @__ctrl.Path = "~/scripts/animation/animated.list.js?rev16382";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.ScriptReference __BuildControl__control38() {
            System.Web.UI.ScriptReference @__ctrl = new System.Web.UI.ScriptReference();
            @__ctrl.Path = "~/scripts/altavio-newmedia.js?rev16382";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.ScriptReference __BuildControl__control39() {
            System.Web.UI.ScriptReference @__ctrl = new System.Web.UI.ScriptReference();
            @__ctrl.Path = "~/scripts/altavio-newslider.js?rev16382";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.ScriptReference __BuildControl__control40() {
            System.Web.UI.ScriptReference @__ctrl = new System.Web.UI.ScriptReference();
            @__ctrl.Path = "~/mobile/scripts/roundslider.min.js?rev16382";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control15(System.Web.UI.ScriptReferenceCollection @__ctrl) {
            System.Web.UI.ScriptReference @__ctrl1 = this.__BuildControl__control16();
            @__ctrl.Add(@__ctrl1);
            System.Web.UI.ScriptReference @__ctrl2 = this.__BuildControl__control17();
            @__ctrl.Add(@__ctrl2);
            System.Web.UI.ScriptReference @__ctrl3 = this.__BuildControl__control18();
            @__ctrl.Add(@__ctrl3);
            System.Web.UI.ScriptReference @__ctrl4 = this.__BuildControl__control19();
            @__ctrl.Add(@__ctrl4);
            System.Web.UI.ScriptReference @__ctrl5 = this.__BuildControl__control20();
            @__ctrl.Add(@__ctrl5);
            System.Web.UI.ScriptReference @__ctrl6 = this.__BuildControl__control21();
            @__ctrl.Add(@__ctrl6);
            System.Web.UI.ScriptReference @__ctrl7 = this.__BuildControl__control22();
            @__ctrl.Add(@__ctrl7);
            System.Web.UI.ScriptReference @__ctrl8 = this.__BuildControl__control23();
            @__ctrl.Add(@__ctrl8);
            System.Web.UI.ScriptReference @__ctrl9 = this.__BuildControl__control24();
            @__ctrl.Add(@__ctrl9);
            System.Web.UI.ScriptReference @__ctrl10 = this.__BuildControl__control25();
            @__ctrl.Add(@__ctrl10);
            System.Web.UI.ScriptReference @__ctrl11 = this.__BuildControl__control26();
            @__ctrl.Add(@__ctrl11);
            System.Web.UI.ScriptReference @__ctrl12 = this.__BuildControl__control27();
            @__ctrl.Add(@__ctrl12);
            System.Web.UI.ScriptReference @__ctrl13 = this.__BuildControl__control28();
            @__ctrl.Add(@__ctrl13);
            System.Web.UI.ScriptReference @__ctrl14 = this.__BuildControl__control29();
            @__ctrl.Add(@__ctrl14);
            System.Web.UI.ScriptReference @__ctrl15 = this.__BuildControl__control30();
            @__ctrl.Add(@__ctrl15);
            System.Web.UI.ScriptReference @__ctrl16 = this.__BuildControl__control31();
            @__ctrl.Add(@__ctrl16);
            System.Web.UI.ScriptReference @__ctrl17 = this.__BuildControl__control32();
            @__ctrl.Add(@__ctrl17);
            System.Web.UI.ScriptReference @__ctrl18 = this.__BuildControl__control33();
            @__ctrl.Add(@__ctrl18);
            System.Web.UI.ScriptReference @__ctrl19 = this.__BuildControl__control34();
            @__ctrl.Add(@__ctrl19);
            System.Web.UI.ScriptReference @__ctrl20 = this.__BuildControl__control35();
            @__ctrl.Add(@__ctrl20);
            System.Web.UI.ScriptReference @__ctrl21 = this.__BuildControl__control36();
            @__ctrl.Add(@__ctrl21);
            System.Web.UI.ScriptReference @__ctrl22 = this.__BuildControl__control37();
            @__ctrl.Add(@__ctrl22);
            System.Web.UI.ScriptReference @__ctrl23 = this.__BuildControl__control38();
            @__ctrl.Add(@__ctrl23);
            System.Web.UI.ScriptReference @__ctrl24 = this.__BuildControl__control39();
            @__ctrl.Add(@__ctrl24);
            System.Web.UI.ScriptReference @__ctrl25 = this.__BuildControl__control40();
            @__ctrl.Add(@__ctrl25);
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.ScriptManager __BuildControlMainScriptManager() {
            System.Web.UI.ScriptManager @__ctrl;
            System.IServiceProvider s = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (s != null) {
                @__ctrl = ((System.Web.UI.ScriptManager)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.ScriptManager))));
            }
            else {
                @__ctrl = new System.Web.UI.ScriptManager();
            }

            this.MainScriptManager = @__ctrl;
            @__ctrl.ID = "MainScriptManager";
            this.__BuildControl__control15(@__ctrl.Scripts);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlpopup_title() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.popup_title = @__ctrl;
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "popup_title");
            @__ctrl.ID = "popup_title";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ContentPlaceHolder __BuildControlContentPlaceHolder() {
            System.Web.UI.WebControls.ContentPlaceHolder @__ctrl;
            System.IServiceProvider s = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (s != null) {
                @__ctrl = ((System.Web.UI.WebControls.ContentPlaceHolder)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.ContentPlaceHolder))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.ContentPlaceHolder();
            }

            this.ContentPlaceHolder = @__ctrl;
            @__ctrl.ID = "ContentPlaceHolder";
            if ((this.ContentTemplates != null)) {
                this.__Template_ContentPlaceHolder = ((System.Web.UI.ITemplate)(this.ContentTemplates["ContentPlaceHolder"]));
            }

            if ((this.__Template_ContentPlaceHolder != null)) {
                this.InstantiateInContentPlaceHolder(@__ctrl, this.__Template_ContentPlaceHolder);
            }
            else {
                System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
                @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            }

            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_bootstrapbutton_ascx __BuildControlButtonClose() {
            global::ASP.usercontrols_bootstrapbutton_ascx @__ctrl;
            System.IServiceProvider s = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (s != null) {
                @__ctrl = ((global::ASP.usercontrols_bootstrapbutton_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_bootstrapbutton_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_bootstrapbutton_ascx();
            }

            this.ButtonClose = @__ctrl;
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonClose";
            ((global::UserControls_BootstrapButton)(@__ctrl)).Width = "50";
            ((global::UserControls_BootstrapButton)(@__ctrl)).Height = "50";
            ((global::UserControls_BootstrapButton)(@__ctrl)).Icon = "tmi-cancel";
            ((global::UserControls_BootstrapButton)(@__ctrl)).IconSize = "16";
            ((global::UserControls_BootstrapButton)(@__ctrl)).IconColor = "Red";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("Tooltip", System.Convert.ToString(this.GetGlobalResourceObject("Resource", "BUTTON_CLOSE"), System.Globalization.CultureInfo.CurrentCulture));
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlDivButtonClose() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.DivButtonClose = @__ctrl;
            @__ctrl.ID = "DivButtonClose";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "position:absolute;bottom:0px;right:0px");
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            global::ASP.usercontrols_bootstrapbutton_ascx @__ctrl1 = this.__BuildControlButtonClose();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl __BuildControl__control41() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "popup_body");
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            System.Web.UI.WebControls.ContentPlaceHolder @__ctrl1 = this.__BuildControlContentPlaceHolder();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl2 = this.__BuildControlDivButtonClose();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlpopup_frame() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.popup_frame = @__ctrl;
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "popup_frame");
            @__ctrl.ID = "popup_frame";
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl1 = this.__BuildControlpopup_title();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl2 = this.__BuildControl__control41();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlForm __BuildControlMainForm() {
            System.Web.UI.HtmlControls.HtmlForm @__ctrl;
            System.IServiceProvider s = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (s != null) {
                @__ctrl = ((System.Web.UI.HtmlControls.HtmlForm)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.HtmlControls.HtmlForm))));
            }
            else {
                @__ctrl = new System.Web.UI.HtmlControls.HtmlForm();
            }

            this.MainForm = @__ctrl;
            @__ctrl.ID = "MainForm";
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            System.Web.UI.ScriptManager @__ctrl1 = this.__BuildControlMainScriptManager();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl2 = this.__BuildControlpopup_frame();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControlTree(global::ASP.masterpages_popupmap2_master @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n<!DOCTYPE html PUBLIC \"-//W3C//DTD XHTML 1.0 Transitional//EN\" \"http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd\">\r\n\r\n<html xmlns=\"http://www.w3.org/1999/xhtml\">\r\n"));
            System.Web.UI.HtmlControls.HtmlHead @__ctrl1 = this.__BuildControl__control2();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n<body oncontextmenu=\"return false;\" onselectstart=\"return false;\">\r\n    "));
            System.Web.UI.HtmlControls.HtmlForm @__ctrl2 = this.__BuildControlMainForm();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(this.CreateResourceBasedLiteralControl(5758, 412, true));
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            this.SetStringResourcePointer(__stringResource, 0);
            this.__BuildControlTree(this);
        }
    }
}
