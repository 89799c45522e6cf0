public partial class MasterPages_PopUpMain
{

    /// <summary>
    /// AltaVioStyleSheet control.
    /// </summary>
    protected global::System.Web.UI.HtmlControls.HtmlLink AltaVioStyleSheet;

    /// <summary>
    /// head control.
    /// </summary>
    protected global::System.Web.UI.WebControls.ContentPlaceHolder head;

    /// <summary>
    /// MainScriptManager control.
    /// </summary>
    protected global::System.Web.UI.ScriptManager MainScriptManager;

    /// <summary>
    /// title control.
    /// </summary>
    protected global::System.Web.UI.WebControls.ContentPlaceHolder title;

    /// <summary>
    /// popup_title control.
    /// </summary>
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl popup_title;

    /// <summary>
    /// content control.
    /// </summary>
    protected global::System.Web.UI.WebControls.ContentPlaceHolder content;

    /// <summary>
    /// popup_frame control.
    /// </summary>
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl popup_frame;

    /// <summary>
    /// MainForm control.
    /// </summary>
    protected global::System.Web.UI.HtmlControls.HtmlForm MainForm;
}

namespace ASP
{
    
    public class masterpages_popupmain_master : global::MasterPages_PopUpMain
    {
        private global::System.Web.UI.ITemplate __Template_head;
        
        private global::System.Web.UI.ITemplate __Template_title;
        
        private global::System.Web.UI.ITemplate __Template_content;
        
        private static bool __initialized;

        private static object __stringResource;
        
#line hidden
        [global::System.Diagnostics.DebuggerNonUserCode()]
        public masterpages_popupmain_master()
        {
            this.AppRelativeVirtualPath = "~/MasterPages/PopUpMain.master";
            if ((global::ASP.masterpages_popupmain_master.__initialized == false))
            {
                global::ASP.masterpages_popupmain_master.__stringResource = this.ReadStringResource();
                global::ASP.masterpages_popupmain_master.__initialized = true;
            }
            this.ContentPlaceHolders.Add("head");
            this.ContentPlaceHolders.Add("title");
            this.ContentPlaceHolders.Add("content");
        }
        
        [global::System.Web.UI.TemplateInstanceAttribute(global::System.Web.UI.TemplateInstance.Single)]
        [global::System.Web.UI.TemplateContainerAttribute(typeof(global::System.Web.UI.MasterPage))]
        public virtual global::System.Web.UI.ITemplate Template_head
        {
            get
            {
                return this.__Template_head;
            }
            set
            {
                this.__Template_head = value;
            }
        }
        
        [global::System.Web.UI.TemplateInstanceAttribute(global::System.Web.UI.TemplateInstance.Single)]
        [global::System.Web.UI.TemplateContainerAttribute(typeof(global::System.Web.UI.MasterPage))]
        public virtual global::System.Web.UI.ITemplate Template_title
        {
            get
            {
                return this.__Template_title;
            }
            set
            {
                this.__Template_title = value;
            }
        }
        
        [global::System.Web.UI.TemplateInstanceAttribute(global::System.Web.UI.TemplateInstance.Single)]
        [global::System.Web.UI.TemplateContainerAttribute(typeof(global::System.Web.UI.MasterPage))]
        public virtual global::System.Web.UI.ITemplate Template_content
        {
            get
            {
                return this.__Template_content;
            }
            set
            {
                this.__Template_content = value;
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.HtmlControls.HtmlTitle __BuildControl__control3()
        {
            global::System.Web.UI.HtmlControls.HtmlTitle @__ctrl;
            global::System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (@__serviceProvider != null)
            {
                @__ctrl = ((global::System.Web.UI.HtmlControls.HtmlTitle)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.HtmlControls.HtmlTitle))));
            }
            else
            {
                @__ctrl = new global::System.Web.UI.HtmlControls.HtmlTitle();
            }
            return @__ctrl;
        }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.HtmlControls.HtmlLink __BuildControlAltaVioStyleSheet()
        {
            global::System.Web.UI.HtmlControls.HtmlLink @__ctrl;
            global::System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (@__serviceProvider != null)
            {
                @__ctrl = ((global::System.Web.UI.HtmlControls.HtmlLink)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.HtmlControls.HtmlLink))));
            }
            else
            {
                @__ctrl = new global::System.Web.UI.HtmlControls.HtmlLink();
            }
            this.AltaVioStyleSheet = @__ctrl;
            @__ctrl.ID = "AltaVioStyleSheet";
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("rel", "stylesheet");
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("type", "text/css");
            @__ctrl.Href = "~/css/altavio.css?rev16382";
            return @__ctrl;
		}

		[global::System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.ContentPlaceHolder __BuildControlhead()
        {
            global::System.Web.UI.WebControls.ContentPlaceHolder @__ctrl;
            global::System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (@__serviceProvider != null)
            {
                @__ctrl = ((global::System.Web.UI.WebControls.ContentPlaceHolder)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.ContentPlaceHolder))));
            }
            else
            {
                @__ctrl = new global::System.Web.UI.WebControls.ContentPlaceHolder();
            }
            this.head = @__ctrl;
            @__ctrl.ID = "head";
            if ((this.ContentTemplates != null))
            {
                this.__Template_head = ((global::System.Web.UI.ITemplate)(this.ContentTemplates["head"]));
            }
            if ((this.__Template_head != null))
            {
                this.InstantiateInContentPlaceHolder(@__ctrl, this.__Template_head);
            }
            return @__ctrl;
        }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.HtmlControls.HtmlHead __BuildControl__control2()
        {
            global::System.Web.UI.HtmlControls.HtmlHead @__ctrl = new global::System.Web.UI.HtmlControls.HtmlHead("head");
            global::System.Web.UI.HtmlControls.HtmlTitle __ctrl1 = this.__BuildControl__control3();
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(__ctrl1);
            global::System.Web.UI.HtmlControls.HtmlLink __ctrl4 = this.__BuildControlAltaVioStyleSheet();
            @__parser.AddParsedSubObject(__ctrl4);
            global::System.Web.UI.WebControls.ContentPlaceHolder __ctrl5 = this.__BuildControlhead();
            @__parser.AddParsedSubObject(__ctrl5);
            @__ctrl.SetRenderMethodDelegate(new global::System.Web.UI.RenderMethod(this.@__Render__control2));
            return @__ctrl;
        }
        
        private void @__Render__control2(global::System.Web.UI.HtmlTextWriter __w, global::System.Web.UI.Control parameterContainer)
        {
            parameterContainer.Controls[0].RenderControl(__w);
            parameterContainer.Controls[1].RenderControl(__w);
            __w.Write("\r\n    <link rel=\"stylesheet\" type=\"text/css\" href=\"");
            __w.Write(this.Page.ResolveUrl("~/css/jquery.tooltipster/tooltipster.css?rev16382"));
            __w.Write("\"/>\r\n    <link rel=\"stylesheet\" type=\"text/css\" href=\"");
            __w.Write(this.Page.ResolveUrl("~/css/altavio-icons.css?rev16382"));
            __w.Write("\"/>\r\n    <link rel=\"stylesheet\" type=\"text/css\" href=\"");
            __w.Write(this.Page.ResolveUrl("~/css/altavio-disable-selection.css?rev16382"));
            this.WriteUTF8ResourceString(__w, 3981, 388, true);
            parameterContainer.Controls[2].RenderControl(__w);
		}

		[global::System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.ScriptReference __BuildControl__control5()
        {
            global::System.Web.UI.ScriptReference @__ctrl = new global::System.Web.UI.ScriptReference();
            @__ctrl.Path = "~/scripts/jquery/jquery-2.1.4.min.js";
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.ScriptReference __BuildControl__control6()
        {
            global::System.Web.UI.ScriptReference @__ctrl = new global::System.Web.UI.ScriptReference();
            @__ctrl.Path = "~/scripts/altavio-ignore-multiple-postbacks.js?rev16382";
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.ScriptReference __BuildControl__control7()
        {
            global::System.Web.UI.ScriptReference @__ctrl = new global::System.Web.UI.ScriptReference();
            @__ctrl.Path = "~/scripts/altavio.js?rev16382";
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.ScriptReference __BuildControl__control8()
        {
            global::System.Web.UI.ScriptReference @__ctrl = new global::System.Web.UI.ScriptReference();
            @__ctrl.Path = "~/scripts/jquery.ui/jquery-ui.min-1.11.4.js";
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.ScriptReference __BuildControl__control9()
        {
            global::System.Web.UI.ScriptReference @__ctrl = new global::System.Web.UI.ScriptReference();
            @__ctrl.Path = "~/scripts/jquery.ui/jquery.ui.touch-punch.min.js?rev16382";
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.ScriptReference __BuildControl__control10()
        {
            global::System.Web.UI.ScriptReference @__ctrl = new global::System.Web.UI.ScriptReference();
            @__ctrl.Path = "~/scripts/jquery.tooltipster/jquery.tooltipster.min.js?rev16382"
                ;
            return @__ctrl;
		}

		[global::System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control4(global::System.Web.UI.ScriptReferenceCollection @__ctrl)
        {
            global::System.Web.UI.ScriptReference __ctrl6 = this.__BuildControl__control5();
            @__ctrl.Add(__ctrl6);
            global::System.Web.UI.ScriptReference __ctrl7 = this.__BuildControl__control6();
            @__ctrl.Add(__ctrl7);
            global::System.Web.UI.ScriptReference __ctrl8 = this.__BuildControl__control7();
            @__ctrl.Add(__ctrl8);
            global::System.Web.UI.ScriptReference __ctrl9 = this.__BuildControl__control8();
            @__ctrl.Add(__ctrl9);
            global::System.Web.UI.ScriptReference __ctrl10 = this.__BuildControl__control9();
            @__ctrl.Add(__ctrl10);
            global::System.Web.UI.ScriptReference __ctrl12 = this.__BuildControl__control10();
            @__ctrl.Add(__ctrl12);
        }
        
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.ScriptManager __BuildControlMainScriptManager()
        {
            global::System.Web.UI.ScriptManager @__ctrl;
            global::System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (@__serviceProvider != null)
            {
                @__ctrl = ((global::System.Web.UI.ScriptManager)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.ScriptManager))));
            }
            else
            {
                @__ctrl = new global::System.Web.UI.ScriptManager();
            }
            this.MainScriptManager = @__ctrl;
            @__ctrl.ID = "MainScriptManager";
            this.__BuildControl__control4(@__ctrl.Scripts);
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.ContentPlaceHolder __BuildControltitle()
        {
            global::System.Web.UI.WebControls.ContentPlaceHolder @__ctrl;
            global::System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (@__serviceProvider != null)
            {
                @__ctrl = ((global::System.Web.UI.WebControls.ContentPlaceHolder)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.ContentPlaceHolder))));
            }
            else
            {
                @__ctrl = new global::System.Web.UI.WebControls.ContentPlaceHolder();
            }
            this.title = @__ctrl;
            @__ctrl.ID = "title";
            if ((this.ContentTemplates != null))
            {
                this.__Template_title = ((global::System.Web.UI.ITemplate)(this.ContentTemplates["title"]));
            }
            if ((this.__Template_title != null))
            {
                this.InstantiateInContentPlaceHolder(@__ctrl, this.__Template_title);
            }
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlpopup_title()
        {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.popup_title = @__ctrl;
            @__ctrl.Attributes["class"] = "popup_title";
            @__ctrl.ID = "popup_title";
            global::System.Web.UI.WebControls.ContentPlaceHolder __ctrl11 = this.__BuildControltitle();
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(__ctrl11);
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.ContentPlaceHolder __BuildControlcontent()
        {
            global::System.Web.UI.WebControls.ContentPlaceHolder @__ctrl;
            global::System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (@__serviceProvider != null)
            {
                @__ctrl = ((global::System.Web.UI.WebControls.ContentPlaceHolder)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.ContentPlaceHolder))));
            }
            else
            {
                @__ctrl = new global::System.Web.UI.WebControls.ContentPlaceHolder();
            }
            this.content = @__ctrl;
            @__ctrl.ID = "content";
            if ((this.ContentTemplates != null))
            {
                this.__Template_content = ((global::System.Web.UI.ITemplate)(this.ContentTemplates["content"]));
            }
            if ((this.__Template_content != null))
            {
                this.InstantiateInContentPlaceHolder(@__ctrl, this.__Template_content);
            }
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl __BuildControl__control11()
        {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            @__ctrl.Attributes["class"] = "popup_body";
            global::System.Web.UI.WebControls.ContentPlaceHolder __ctrl13 = this.__BuildControlcontent();
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(__ctrl13);
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlpopup_frame()
        {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.popup_frame = @__ctrl;
            @__ctrl.Attributes["class"] = "popup_frame";
            @__ctrl.ID = "popup_frame";
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl __ctrl11 = this.__BuildControlpopup_title();
            @__parser.AddParsedSubObject(__ctrl11);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl __ctrl12 = this.__BuildControl__control11();
            @__parser.AddParsedSubObject(__ctrl12);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n    "));
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.HtmlControls.HtmlForm __BuildControlMainForm()
        {
            global::System.Web.UI.HtmlControls.HtmlForm @__ctrl;
            global::System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (@__serviceProvider != null)
            {
                @__ctrl = ((global::System.Web.UI.HtmlControls.HtmlForm)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.HtmlControls.HtmlForm))));
            }
            else
            {
                @__ctrl = new global::System.Web.UI.HtmlControls.HtmlForm();
            }
            this.MainForm = @__ctrl;
            @__ctrl.ID = "MainForm";
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n    "));
            global::System.Web.UI.ScriptManager __ctrl11 = this.__BuildControlMainScriptManager();
            @__parser.AddParsedSubObject(__ctrl11);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n    "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl __ctrl12 = this.__BuildControlpopup_frame();
            @__parser.AddParsedSubObject(__ctrl12);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n    "));
            return @__ctrl;
        }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControlTree(global::ASP.masterpages_popupmain_master __ctrl)
        {
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\r\n<!DOCTYPE html PUBLIC \"-//W3C//DTD XHTML 1.0 Transitional//EN\" \"http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd\">\r\n\r\n<html xmlns=\"http://www.w3.org/1999/xhtml\">\r\n"));
            global::System.Web.UI.HtmlControls.HtmlHead __ctrl1 = this.__BuildControl__control2();
            @__parser.AddParsedSubObject(__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n<body>\r\n    "));
            global::System.Web.UI.HtmlControls.HtmlForm __ctrl2 = this.__BuildControlMainForm();
            @__parser.AddParsedSubObject(__ctrl2);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n</body>\r\n</html>"));
        }
        
        [global::System.Diagnostics.DebuggerNonUserCode()]
        protected override void FrameworkInitialize()
        {
            base.FrameworkInitialize();
            this.SetStringResourcePointer(global::ASP.masterpages_popupmain_master.__stringResource, 0);
            this.__BuildControlTree(this);
        }
    }
}
