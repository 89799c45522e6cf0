/*
 * Builds the page's control tree and renders its settings table. FrameworkInitialize calls
 * __BuildControlTree, which adds literal markup around a head and a form. The form holds a
 * ScriptManager and an UpdatePanel, whose content template adds the hidden IsPdaMode field, the
 * Titel label and the content div. That div gets twenty table rows and two button user controls as
 * children, but its output comes from __Rendercontent, which writes the table markup itself and
 * renders each child by index. The hidden field's value, read at render time, picks between the
 * default layout and the narrow layout.
 */
namespace ASP {
    
    
    /// <summary>
    /// panels_computer_assistants_paneldata_panelconfig_aspx class.
    /// </summary>
    /// <remarks>
    /// Auto-generated class.
    /// </remarks>
    public partial class panels_computer_assistants_paneldata_panelconfig_aspx : global::Panels_Computer_Assistants_PanelData_PanelConfig, System.Web.IHttpHandler {
        
        /// <summary>
        /// FrameworkInitialize method.
        /// </summary>
        /// <remarks>
        /// Auto-generated method.
        /// </remarks>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            // The base setup runs first. The tree is then built, the file dependencies in
            // __fileDependencies are registered, and request validation is switched on, so any
            // later read of form, query or cookie values from this request is checked.
            base.FrameworkInitialize();
            __BuildControlTree(this);
            this.AddWrappedFileDependencies(__fileDependencies);
            this.Request.ValidateInput();
        }
        
        /// <summary>
        /// GetTypeHashCode method.
        /// </summary>
        /// <remarks>
        /// Auto-generated method.
        /// </remarks>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public override int GetTypeHashCode() {
            // Returns the same constant on every call and for every instance, giving this page
            // type one fixed identity value for the page framework's view state handling.
            return -1696740873;
        }
        
        /// <summary>
        /// ProcessRequest method.
        /// </summary>
        /// <remarks>
        /// Auto-generated method.
        /// </remarks>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public override void ProcessRequest(global::System.Web.HttpContext context) {
            // Nothing is added here. The request runs the base page lifecycle, which is what calls
            // FrameworkInitialize and so builds the tree above.
            base.ProcessRequest(context);
        }
        
        /// <summary>
        /// __BuildControlTree method.
        /// </summary>
        /// <remarks>
        /// Auto-generated method.
        /// </remarks>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControlTree(panels_computer_assistants_paneldata_panelconfig_aspx __ctrl) {
            // Culture setup runs before any control is created, so anything culture-dependent in
            // the builders below sees it.
            this.InitializeCulture();
            // Children are added through IParserAccessor in document order, and that order fixes
            // their positions in the page's Controls collection: markup, head, markup, form,
            // markup.
            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\r\n<!DOCTYPE html PUBLIC \"-//W3C//DTD XHTML 1.0 Transitional//EN\" \"http://www.w3.o" +
                    "rg/TR/xhtml1/DTD/xhtml1-transitional.dtd\">\r\n\r\n<html xmlns=\"http://www.w3.org/1999/" +
                    "xhtml\">\r\n"));
            global::System.Web.UI.HtmlControls.HtmlHead @__ctrl2;
            @__ctrl2 = this.__BuildControl__control2();
            __parser.AddParsedSubObject(@__ctrl2);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n<body>\r\n"));
            global::System.Web.UI.HtmlControls.HtmlForm @__ctrl3;
            @__ctrl3 = this.__BuildControlform();
            __parser.AddParsedSubObject(@__ctrl3);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n</body>\r\n</html>"));
        }
        
        /// <summary>
        /// __BuildControlform method.
        /// </summary>
        /// <remarks>
        /// Auto-generated method.
        /// </remarks>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlForm __BuildControlform() {
            global::System.Web.UI.HtmlControls.HtmlForm @__ctrl;
            // When WebObjectActivatorStandIn.WebObjectActivator is set, the form is requested from
            // it as a service, so it can supply the instance; otherwise a new HtmlForm is
            // constructed. The result is cast directly, so the provider must return an HtmlForm.
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.HtmlControls.HtmlForm)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.HtmlControls.HtmlForm))));
            }
            else {
                @__ctrl = new global::System.Web.UI.HtmlControls.HtmlForm();
            }
            // The page's form field is set to this instance before its ID and children are set, so
            // code in the page class reaches the same form that is rendered.
            form = @__ctrl;
            @__ctrl.ID = "form";
            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            // The ScriptManager is added ahead of the UpdatePanel that relies on it, with newline
            // literals between them, giving the form five children.
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n"));
            global::System.Web.UI.ScriptManager @__ctrl4;
            @__ctrl4 = this.__BuildControlMainScriptManager();
            __parser.AddParsedSubObject(@__ctrl4);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n"));
            global::System.Web.UI.UpdatePanel @__ctrl5;
            @__ctrl5 = this.__BuildControlUpdatePanel();
            __parser.AddParsedSubObject(@__ctrl5);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n"));
            return @__ctrl;
        }
        
        /// <summary>
        /// __BuildControlUpdatePanel method.
        /// </summary>
        /// <remarks>
        /// Auto-generated method.
        /// </remarks>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.UpdatePanel __BuildControlUpdatePanel() {
            global::System.Web.UI.UpdatePanel @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.UpdatePanel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.UpdatePanel))));
            }
            else {
                @__ctrl = new global::System.Web.UI.UpdatePanel();
            }
            UpdatePanel = @__ctrl;
            // The panel's content is not built here. The template only stores
            // __BuildControl__control5, which runs when the panel instantiates its content
            // template into a container control.
            @__ctrl.ContentTemplate = new global::System.Web.UI.CompiledTemplateBuilder(new global::System.Web.UI.BuildTemplateMethod(this.__BuildControl__control5));
            @__ctrl.ID = "UpdatePanel";
            return @__ctrl;
        }
        
        /// <summary>
        /// __BuildControl__control5 method.
        /// </summary>
        /// <remarks>
        /// Auto-generated method.
        /// </remarks>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control5(System.Web.UI.Control __ctrl) {
            // Called with the panel's template container as __ctrl. Children go into that
            // container, not the page, in the order literal, IsPdaMode, literal, Titel, literal,
            // content div, literal.
            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\r\n"));
            global::System.Web.UI.WebControls.HiddenField @__ctrl2;
            // IsPdaMode is added ahead of the content div, and __Rendercontent reads its Value
            // when the div renders.
            @__ctrl2 = this.__BuildControlIsPdaMode();
            __parser.AddParsedSubObject(@__ctrl2);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\r\n<div class=\"clearMediumSpace\"></div>\r\n\r\n<div class=\"w-100 inline-cente" +
                    "r\">\r\n    "));
            global::System.Web.UI.WebControls.Label @__ctrl3;
            @__ctrl3 = this.__BuildControlTitel();
            __parser.AddParsedSubObject(@__ctrl3);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n    <div class=\"w-100 m-3 gradientLine-long\"></div>\r\n</div>\r\n<div class=\"clea" +
                    "rMediumSpace\"></div>\r\n\r\n"));
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl4;
            @__ctrl4 = this.__BuildControlcontent();
            __parser.AddParsedSubObject(@__ctrl4);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\r\n"));
        }
        
        /// <summary>
        /// __BuildControlcontent method.
        /// </summary>
        /// <remarks>
        /// Auto-generated method.
        /// </remarks>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlcontent() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            // Unlike the form and the panel, this div is always made with its constructor, never
            // through the activator.
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            content = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "content";
            @__ctrl.Attributes["class"] = "inline-center";
            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            // The twenty rows are added in a fixed order that __Rendercontent depends on:
            // tr_choosepanel is index 0 and tr_advanced_voip is index 19.
            global::System.Web.UI.HtmlControls.HtmlTableRow @__ctrl2;
            @__ctrl2 = this.__BuildControltr_choosepanel();
            __parser.AddParsedSubObject(@__ctrl2);
            global::System.Web.UI.HtmlControls.HtmlTableRow @__ctrl3;
            @__ctrl3 = this.__BuildControltr_description();
            __parser.AddParsedSubObject(@__ctrl3);
            global::System.Web.UI.HtmlControls.HtmlTableRow @__ctrl4;
            @__ctrl4 = this.__BuildControltr_language();
            __parser.AddParsedSubObject(@__ctrl4);
            global::System.Web.UI.HtmlControls.HtmlTableRow @__ctrl5;
            @__ctrl5 = this.__BuildControltr_scrolling();
            __parser.AddParsedSubObject(@__ctrl5);
            global::System.Web.UI.HtmlControls.HtmlTableRow @__ctrl6;
            @__ctrl6 = this.__BuildControltr_panel_grid();
            __parser.AddParsedSubObject(@__ctrl6);
            global::System.Web.UI.HtmlControls.HtmlTableRow @__ctrl7;
            @__ctrl7 = this.__BuildControltr_fixed_view();
            __parser.AddParsedSubObject(@__ctrl7);
            global::System.Web.UI.HtmlControls.HtmlTableRow @__ctrl8;
            @__ctrl8 = this.__BuildControltr_sidepanel();
            __parser.AddParsedSubObject(@__ctrl8);
            global::System.Web.UI.HtmlControls.HtmlTableRow @__ctrl9;
            @__ctrl9 = this.__BuildControltr_touchpanel();
            __parser.AddParsedSubObject(@__ctrl9);
            global::System.Web.UI.HtmlControls.HtmlTableRow @__ctrl10;
            @__ctrl10 = this.__BuildControltr_clock();
            __parser.AddParsedSubObject(@__ctrl10);
            global::System.Web.UI.HtmlControls.HtmlTableRow @__ctrl11;
            @__ctrl11 = this.__BuildControltr_media_entries();
            __parser.AddParsedSubObject(@__ctrl11);
            global::System.Web.UI.HtmlControls.HtmlTableRow @__ctrl12;
            @__ctrl12 = this.__BuildControltr_background();
            __parser.AddParsedSubObject(@__ctrl12);
            global::System.Web.UI.HtmlControls.HtmlTableRow @__ctrl13;
            @__ctrl13 = this.__BuildControltr_map();
            __parser.AddParsedSubObject(@__ctrl13);
            global::System.Web.UI.HtmlControls.HtmlTableRow @__ctrl14;
            @__ctrl14 = this.__BuildControltr_topo_zoom_mode();
            __parser.AddParsedSubObject(@__ctrl14);
            global::System.Web.UI.HtmlControls.HtmlTableRow @__ctrl15;
            @__ctrl15 = this.__BuildControltr_advanced_features();
            __parser.AddParsedSubObject(@__ctrl15);
            global::System.Web.UI.HtmlControls.HtmlTableRow @__ctrl16;
            @__ctrl16 = this.__BuildControltr_advanced_security();
            __parser.AddParsedSubObject(@__ctrl16);
            global::System.Web.UI.HtmlControls.HtmlTableRow @__ctrl17;
            @__ctrl17 = this.__BuildControltr_advanced_header();
            __parser.AddParsedSubObject(@__ctrl17);
            global::System.Web.UI.HtmlControls.HtmlTableRow @__ctrl18;
            @__ctrl18 = this.__BuildControltr_advanced();
            __parser.AddParsedSubObject(@__ctrl18);
            global::System.Web.UI.HtmlControls.HtmlTableRow @__ctrl19;
            @__ctrl19 = this.__BuildControltr_advanced_links();
            __parser.AddParsedSubObject(@__ctrl19);
            global::System.Web.UI.HtmlControls.HtmlTableRow @__ctrl20;
            @__ctrl20 = this.__BuildControltr_advanced_autoboot();
            __parser.AddParsedSubObject(@__ctrl20);
            global::System.Web.UI.HtmlControls.HtmlTableRow @__ctrl21;
            @__ctrl21 = this.__BuildControltr_advanced_voip();
            __parser.AddParsedSubObject(@__ctrl21);
            // The reset and save buttons follow the rows, at indices 20 and 21.
            global::ASP.usercontrols_button_ascx @__ctrl22;
            @__ctrl22 = this.__BuildControlButtonReset();
            __parser.AddParsedSubObject(@__ctrl22);
            global::ASP.usercontrols_button_ascx @__ctrl23;
            @__ctrl23 = this.__BuildControlButtonSave();
            __parser.AddParsedSubObject(@__ctrl23);
            // With this delegate set, the div no longer renders its children itself;
            // __Rendercontent writes them instead. They are still real children, so they take part
            // in the page lifecycle even though the delegate decides where their markup appears.
            @__ctrl.SetRenderMethodDelegate(new System.Web.UI.RenderMethod(this.__Rendercontent));
            return @__ctrl;
        }
        
        /// <summary>
        /// __Rendercontent method.
        /// </summary>
        /// <remarks>
        /// Auto-generated method.
        /// </remarks>
        private void __Rendercontent(global::System.Web.UI.HtmlTextWriter __w, global::System.Web.UI.Control parameterContainer) {
            // Called with the content div as parameterContainer. Output is an outer div holding a
            // table whose rows are the div's children rendered by index. Adding, removing or
            // reordering a child in __BuildControlcontent therefore shifts every index below.
            __w.Write("\r\n<div>\r\n<table class=\"tableproperties\" ");
            
  // Only the exact string "1" selects the narrow layout; an empty value or any other text keeps
  // the table at its default width. The value is read at render time, so a change made during the
  // request's events takes effect.
  if (IsPdaMode.Value == "1")
  {

   
            __w.Write(" style=\"width:100%;max-width:700px;display:block;\" ");
            
  }

            
            // The opening tag's attributes are closed here in both cases, so the style, when
            // written, lands inside the table's opening tag.
            __w.Write(" cellspacing=\"2\" cellpadding=\"10\">\r\n");
            // For example, index 2 is tr_language and index 12 is tr_topo_zoom_mode. Each row
            // writes its own tr markup and is followed by a newline.
            parameterContainer.Controls[0].RenderControl(__w);
            __w.Write("\r\n");
            parameterContainer.Controls[1].RenderControl(__w);
            __w.Write("\r\n");
            parameterContainer.Controls[2].RenderControl(__w);
            __w.Write("\r\n");
            parameterContainer.Controls[3].RenderControl(__w);
            __w.Write("\r\n");
            parameterContainer.Controls[4].RenderControl(__w);
            __w.Write("\r\n");
            parameterContainer.Controls[5].RenderControl(__w);
            __w.Write("\r\n");
            parameterContainer.Controls[6].RenderControl(__w);
            __w.Write("\r\n");
            parameterContainer.Controls[7].RenderControl(__w);
            __w.Write("\r\n");
            parameterContainer.Controls[8].RenderControl(__w);
            __w.Write("\r\n");
            parameterContainer.Controls[9].RenderControl(__w);
            __w.Write("\r\n");
            parameterContainer.Controls[10].RenderControl(__w);
            __w.Write("\r\n");
            parameterContainer.Controls[11].RenderControl(__w);
            __w.Write("\r\n");
            parameterContainer.Controls[12].RenderControl(__w);
            __w.Write("\r\n");
            parameterContainer.Controls[13].RenderControl(__w);
            __w.Write("\r\n");
            parameterContainer.Controls[14].RenderControl(__w);
            __w.Write("\r\n");
            parameterContainer.Controls[15].RenderControl(__w);
            __w.Write("\r\n");
            parameterContainer.Controls[16].RenderControl(__w);
            __w.Write("\r\n");
            parameterContainer.Controls[17].RenderControl(__w);
            __w.Write("\r\n");
            parameterContainer.Controls[18].RenderControl(__w);
            __w.Write("\r\n");
            parameterContainer.Controls[19].RenderControl(__w);
            // After the twenty rows, a last row begins with an empty cell ahead of the buttons.
            __w.Write("\r\n<tr>\r\n    <td></td>\r\n    ");
            
      // With "1", the empty cell closes its own row and the buttons open a new one. Otherwise, the
      // empty cell and the button cell share one row.
      if (IsPdaMode.Value == "1")
      {
        
            __w.Write("\r\n    </tr>\r\n<tr>\r\n    ");
            
      }

      
            __w.Write("\r\n    <td>\r\n        <div style=\"float:right\">\r\n            ");
            // Index 20 is ButtonReset and index 21 is ButtonSave, so reset renders before save
            // inside the right-floated div.
            parameterContainer.Controls[20].RenderControl(__w);
            __w.Write("\r\n            ");
            parameterContainer.Controls[21].RenderControl(__w);
            __w.Write("\r\n        </div>\r\n    </td>\r\n</tr>\r\n</table>\r\n</div>\r\n");
        }
    }
}
