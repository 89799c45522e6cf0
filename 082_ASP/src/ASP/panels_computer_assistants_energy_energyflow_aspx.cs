/*
 * Builds and renders an energy-flow page on the Bootstrap master page. The page shows a title, a
 * hidden edit button inside an update panel, and a large SVG diagram. Construction runs once per
 * instance. The first instance also loads the shared string resource and the file-dependency list
 * into static fields. FrameworkInitialize then points the page at that resource and builds the
 * control tree, which registers two content templates for the master's placeholders. When the
 * master instantiates those templates, the builder methods create the title div, the config div,
 * the update panel, the panel and the button. __RenderContent then writes the diagram, filling in
 * class names, values and 12-entry graph arrays taken from the base class.
 */
namespace ASP {
    
    
    /// <summary>
    /// Page class that derives from the code-behind type
    /// Panels_Computer_Assistants_Energy_EnergyFlow, so every member the markup reads is inherited
    /// from that base and not declared here. These members include ClassIconSolar, ValueSol,
    /// GraphSol, ConfigureEnergyFlow_OnClick, DivShowTitle and EditPanel. It also implements
    /// IHttpHandler, so the runtime can hand it a request directly through ProcessRequest.
    /// </summary>
    [global::System.Runtime.CompilerServices.CompilerGlobalScopeAttribute()]
    public class panels_computer_assistants_energy_energyflow_aspx : global::Panels_Computer_Assistants_Energy_EnergyFlow, System.Web.IHttpHandler {
        
        /// <summary>
        /// Set to true by the first constructor run; afterwards the static resource and dependency
        /// fields are reused by every later instance instead of being rebuilt.
        /// </summary>
        private static bool @__initialized;
        
        /// <summary>
        /// Holds the result of ReadStringResource. FrameworkInitialize installs it as the page's
        /// string resource, and CreateResourceBasedLiteralControl and WriteUTF8ResourceString read
        /// slices of it by offset and length. It is null until the first constructor run has
        /// completed.
        /// </summary>
        private static object @__stringResource;
        
        /// <summary>
        /// Wrapped form of the twelve virtual paths listed in the constructor. FrameworkInitialize
        /// attaches it to every page instance through AddWrappedFileDependencies.
        /// </summary>
        private static object @__fileDependencies;
        
        /// <summary>
        /// Sets the page's app-relative path on every instance. Only the first instance, while
        /// __initialized is still false, fills the two static fields; instances after that skip the
        /// block entirely.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public panels_computer_assistants_energy_energyflow_aspx() {
            string[] dependencies;
            // The virtual path is assigned per instance and before any static work, so even
            // instances that skip the initialization block know which .aspx they represent.
            this.AppRelativeVirtualPath = "~/Panels/Computer/Assistants/Energy/EnergyFlow.aspx";
            // The guard keeps ReadStringResource and GetWrappedFileDependencies from running again
            // for every request. The flag is only set after both static fields have been assigned,
            // so a throw in either call leaves it false and the next instance retries.
            if ((panels_computer_assistants_energy_energyflow_aspx.@__initialized == false)) {
                // Must be read before FrameworkInitialize runs, because SetStringResourcePointer
                // there hands this object to the page. Every resource-based literal and every
                // WriteUTF8ResourceString call depends on it.
                panels_computer_assistants_energy_energyflow_aspx.@__stringResource = this.ReadStringResource();
                // The array length has to match the number of assignments that follow. Adding a
                // dependency means growing this size, otherwise the extra index throws
                // IndexOutOfRangeException.
                dependencies = new string[12];
                dependencies[0] = "~/MasterPages/Bootstrap.master.cs";
                dependencies[1] = "~/UserControls/AnimatedListElements.ascx";
                dependencies[2] = "~/Panels/Computer/Assistants/Energy/EnergyFlow.aspx.cs";
                dependencies[3] = "~/UserControls/GraphControl.ascx.cs";
                dependencies[4] = "~/UserControls/AnimatedListElement.ascx";
                dependencies[5] = "~/UserControls/AnimatedListElements.ascx.cs";
                dependencies[6] = "~/UserControls/BootstrapButton.ascx";
                dependencies[7] = "~/UserControls/AnimatedListElement.ascx.cs";
                dependencies[8] = "~/UserControls/GraphControl.ascx";
                dependencies[9] = "~/MasterPages/Bootstrap.master";
                dependencies[10] = "~/UserControls/BootstrapButton.ascx.cs";
                dependencies[11] = "~/Panels/Computer/Assistants/Energy/EnergyFlow.aspx";
                // Converts the raw path list into the wrapped form the page base class expects.
                // Only that wrapped object is kept; the local array is not stored.
                panels_computer_assistants_energy_energyflow_aspx.@__fileDependencies = this.GetWrappedFileDependencies(dependencies);
                // Flips the flag last, so later constructors see both static fields already
                // filled.
                panels_computer_assistants_energy_energyflow_aspx.@__initialized = true;
            }
        }
        
        /// <summary>
        /// Build method for the "head" content template registered in __BuildControlTree. It adds a
        /// single literal control whose text comes from the shared string resource.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlContent1(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            
            #line 3 "Bootstrap.master"
            // The literal takes its text from the resource at the given offset and length, with
            // the ASCII-only flag set. The resource must already be installed by
            // SetStringResourcePointer, which FrameworkInitialize does before the tree is built.
            @__parser.AddParsedSubObject(this.CreateResourceBasedLiteralControl(15623, 1597, true));
            
            #line default
            #line hidden
        }
        
        /// <summary>
        /// Creates the title label placed inside DivShowTitle. The label gets no ID and is not
        /// stored in a field, so code-behind can only reach it through the div's Controls
        /// collection.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label @__BuildControl__control2() {
            System.Web.UI.WebControls.Label @__ctrl;
            // When the WebObjectActivator is set, the control comes from its GetService and is
            // cast straight to Label, so that service must return a Label. Otherwise the
            // constructor is called directly. The same pattern appears in the Button, Panel and
            // UpdatePanel builders.
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            
            #line 26 "EnergyFlow.aspx"
            // The theme's stylesheet skin is applied before the class attribute and Text are set.
            // Those later assignments therefore win over any skin values for the same properties.
            @__ctrl.ApplyStyleSheetSkin(this);
            
            #line default
            #line hidden
            
            #line 26 "EnergyFlow.aspx"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "font-20 mb-3");
            
            #line default
            #line hidden
            
            #line 26 "EnergyFlow.aspx"
            // The caption text is fixed here. It is not read from a resource or from the base
            // class, so changing it means changing this assignment.
            @__ctrl.Text = "Energie Übersicht";
            
            #line default
            #line hidden
            // The caller adds the returned label to DivShowTitle between two literal fragments, so
            // it renders between them.
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the title div as a plain HtmlGenericControl, always with new and never through
        /// the activator. The div is assigned to the inherited DivShowTitle field and filled with
        /// literal markup around the label.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlDivShowTitle() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            
            #line 24 "EnergyFlow.aspx"
            // Stored before the children are added, so the base class's DivShowTitle refers to
            // this div once the content template has been instantiated. Before that point the
            // field is not set by this code.
            this.DivShowTitle = @__ctrl;
            
            #line default
            #line hidden
            
            #line 24 "EnergyFlow.aspx"
            @__ctrl.TemplateControl = this;
            
            #line default
            #line hidden
            
            #line 24 "EnergyFlow.aspx"
            @__ctrl.ID = "DivShowTitle";
            
            #line default
            #line hidden
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            
            #line 24 "EnergyFlow.aspx"
            // The div has no render delegate, so its parsed children render in the order they are
            // added: this opening fragment first, then the label, then the closing markup.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\t    <div class=\"w-100 inline-center\">\r\n\t        "));
            
            #line default
            #line hidden
            
            #line 25 "EnergyFlow.aspx"
            // The label is built and then added in a separate step; its position in the child list
            // decides where it appears in the output.
            System.Web.UI.WebControls.Label @__ctrl2 = this.@__BuildControl__control2();
            
            #line default
            #line hidden
            
            #line 25 "EnergyFlow.aspx"
            @__parser.AddParsedSubObject(@__ctrl2);
            
            #line default
            #line hidden
            
            #line 27 "EnergyFlow.aspx"
            // Closes the inner wrapper and adds a thin line drawn by a radial gradient plus a
            // spacer. The inner div opened in the first literal is only closed here, so these two
            // literals must stay paired.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\t        <div class=\"w-100 mt-3\" style=\'background: -webkit-gradient(radial, 50" +
                        "% 50%, 0, 50% 50%, 550, from(#777), to(transparent)); height: 2px\'></div>\r\n\t " +
                        "   </div>\r\n\t\t<div class=\"clearMediumSpace\"></div>\r\n\t"));
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the button that triggers ConfigureEnergyFlow_OnClick. It is hidden with an
        /// inline display:none and is clicked from script emitted in __RenderEditPanel.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Button @__BuildControlConfigureEnergyFlowButtonClick() {
            System.Web.UI.WebControls.Button @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Button)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Button))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Button();
            }
            
            #line 36 "EnergyFlow.aspx"
            // Assigned to the inherited field before anything else is configured.
            // __RenderEditPanel reads ConfigureEnergyFlowButtonClick.ClientID, so the field must
            // be set by the time the edit panel renders.
            this.ConfigureEnergyFlowButtonClick = @__ctrl;
            
            #line default
            #line hidden
            
            #line 36 "EnergyFlow.aspx"
            @__ctrl.ApplyStyleSheetSkin(this);
            
            #line default
            #line hidden
            
            #line 36 "EnergyFlow.aspx"
            // The ID feeds ClientID, which __RenderEditPanel writes into the getElementById call.
            // Renaming the ID still works because the script uses whatever ClientID results from
            // it.
            @__ctrl.ID = "ConfigureEnergyFlowButtonClick";
            
            #line default
            #line hidden
            
            #line 36 "EnergyFlow.aspx"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "display: none");
            
            #line default
            #line hidden
            
            #line 36 "EnergyFlow.aspx"
            // The handler is wired when the control is created. A postback raised by this button
            // therefore reaches ConfigureEnergyFlow_OnClick once the control tree has been rebuilt
            // on that request.
            @__ctrl.Click += new System.EventHandler(this.ConfigureEnergyFlow_OnClick);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the edit panel, stores it in EditPanel, and adds the hidden button as its only
        /// child. It then replaces the panel's normal child rendering with __RenderEditPanel.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Panel @__BuildControlEditPanel() {
            System.Web.UI.WebControls.Panel @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Panel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Panel))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Panel();
            }
            
            #line 34 "EnergyFlow.aspx"
            // Stored in the inherited EditPanel field, so the base class can toggle or inspect the
            // panel once the update panel's template has been instantiated.
            this.EditPanel = @__ctrl;
            
            #line default
            #line hidden
            
            #line 34 "EnergyFlow.aspx"
            @__ctrl.TemplateControl = this;
            
            #line default
            #line hidden
            
            #line 34 "EnergyFlow.aspx"
            @__ctrl.ApplyStyleSheetSkin(this);
            
            #line default
            #line hidden
            
            #line 34 "EnergyFlow.aspx"
            @__ctrl.ID = "EditPanel";
            
            #line default
            #line hidden
            
            #line 36 "EnergyFlow.aspx"
            // The button is built before the parser accessor is obtained. Only its position as the
            // first and only child matters to the render delegate.
            System.Web.UI.WebControls.Button @__ctrl2 = this.@__BuildControlConfigureEnergyFlowButtonClick();
            
            #line default
            #line hidden
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            
            #line 36 "EnergyFlow.aspx"
            // This is the only child added to the panel. __RenderEditPanel relies on it being at
            // Controls[0].
            @__parser.AddParsedSubObject(@__ctrl2);
            
            #line default
            #line hidden
            
            #line 34 "EnergyFlow.aspx"
            // With this delegate set, the panel's contents come from __RenderEditPanel instead of
            // a plain walk over Controls. Any child added here without a matching write in that
            // method would not appear.
            @__ctrl.SetRenderMethodDelegate(new System.Web.UI.RenderMethod(this.@__RenderEditPanel));
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Writes the edit panel's inner markup. It renders the hidden button, then a div with
        /// class NewEditButton whose onclick finds that button by its client ID and clicks it,
        /// which raises the server-side click.
        /// </summary>
        private void @__RenderEditPanel(System.Web.UI.HtmlTextWriter @__w, System.Web.UI.Control parameterContainer) {
            @__w.Write("\r\n\t\t\t\t\t");
            
            #line 37 "EnergyFlow.aspx"
		// Controls[0] is the button added in __BuildControlEditPanel. If another child were added
		// before it, this line would render the wrong control.
		parameterContainer.Controls[0].RenderControl(@__w);
            
            #line default
            #line hidden
            // Opens the clickable div and the start of the script string. The following write
            // supplies the element ID, and the final write closes the quote and the call.
            @__w.Write("\r\n\t\t\t\t\t<div class=\"NewEditButton\" onclick=\"document.getElementById(\'");
            
            #line 39 "EnergyFlow.aspx"
 // ClientID is computed at render time, so it reflects the naming containers the button ends up
 // in, such as the update panel's content container.
 @__w.Write(ConfigureEnergyFlowButtonClick.ClientID); 
            
            #line default
            #line hidden
            // Closes the string argument and calls click() on the element found, then closes the
            // div. The hidden button is what actually posts back.
            @__w.Write("\').click()\"></div>\r\n\t\t\t\t");
        }
        
        /// <summary>
        /// Build method for the update panel's content template. It adds leading whitespace, the
        /// edit panel, and trailing whitespace to the template container it receives.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control3(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            
            #line 33 "EnergyFlow.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\t\t\t\t"));
            
            #line default
            #line hidden
            
            #line 34 "EnergyFlow.aspx"
            // The edit panel and, through it, the hidden button are created only when this
            // template is instantiated. EditPanel and ConfigureEnergyFlowButtonClick stay unset by
            // this code until then.
            System.Web.UI.WebControls.Panel @__ctrl2 = this.@__BuildControlEditPanel();
            
            #line default
            #line hidden
            
            #line 34 "EnergyFlow.aspx"
            // Placed between two whitespace literals, which keeps the rendered layout the same as
            // the markup's indentation.
            @__parser.AddParsedSubObject(@__ctrl2);
            
            #line default
            #line hidden
            
            #line 41 "EnergyFlow.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\t\t\t"));
            
            #line default
            #line hidden
        }
        
        /// <summary>
        /// Creates UpdatePanelMain and gives it a compiled content template built by
        /// __BuildControl__control3. Its update mode is set to Conditional.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.UpdatePanel @__BuildControlUpdatePanelMain() {
            System.Web.UI.UpdatePanel @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.UpdatePanel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.UpdatePanel))));
            }
            else {
                @__ctrl = new System.Web.UI.UpdatePanel();
            }
            
            #line 31 "EnergyFlow.aspx"
            // Stored in the inherited field, so code-behind can call Update on it to refresh the
            // panel during an asynchronous postback.
            this.UpdatePanelMain = @__ctrl;
            
            #line default
            #line hidden
            
            #line 31 "EnergyFlow.aspx"
            // The template wraps the build method. The panel decides when to call it, so the edit
            // panel is not created here but when the template is instantiated into the panel's
            // content container.
            System.Web.UI.ITemplate @__template = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control3));
            
            #line default
            #line hidden
            
            #line 31 "EnergyFlow.aspx"
            // The template must be assigned before the panel instantiates its content. Setting it
            // later would leave the panel empty.
            @__ctrl.ContentTemplate = @__template;
            
            #line default
            #line hidden
            
            #line 31 "EnergyFlow.aspx"
            @__ctrl.ID = "UpdatePanelMain";
            
            #line default
            #line hidden
            
            #line 31 "EnergyFlow.aspx"
            // In Conditional mode the panel is re-rendered in a partial update only when one of
            // its triggers fires or Update is called. Because ChildrenAsTriggers defaults to true,
            // the hidden button inside the template counts as a trigger.
            @__ctrl.UpdateMode = System.Web.UI.UpdatePanelUpdateMode.Conditional;
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the config div, stored in DivShowConfig, which wraps the update panel with
        /// whitespace literals. Like the title div, it is always constructed directly.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlDivShowConfig() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            
            #line 29 "EnergyFlow.aspx"
            // Assigned before the update panel is built, so the field is already set when the
            // nested builders run.
            this.DivShowConfig = @__ctrl;
            
            #line default
            #line hidden
            
            #line 29 "EnergyFlow.aspx"
            @__ctrl.TemplateControl = this;
            
            #line default
            #line hidden
            
            #line 29 "EnergyFlow.aspx"
            @__ctrl.ID = "DivShowConfig";
            
            #line default
            #line hidden
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            
            #line 29 "EnergyFlow.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\t\t"));
            
            #line default
            #line hidden
            
            #line 31 "EnergyFlow.aspx"
            // Building the update panel here cascades into the template setup. The panel's
            // contents are only built later, when its template is instantiated.
            System.Web.UI.UpdatePanel @__ctrl2 = this.@__BuildControlUpdatePanelMain();
            
            #line default
            #line hidden
            
            #line 31 "EnergyFlow.aspx"
            @__parser.AddParsedSubObject(@__ctrl2);
            
            #line default
            #line hidden
            
            #line 42 "EnergyFlow.aspx"
            // Trailing whitespace after the update panel. The div renders its children in order
            // because it has no render delegate.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\t"));
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Build method for the "ContentPlaceHolder" template. It adds exactly two controls, the
        /// title div and the config div, and then hands rendering to __RenderContent, which writes
        /// them at fixed indexes around the SVG.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlContent(System.Web.UI.Control @__ctrl) {
            // The title div is built first and added first, so it lands at Controls[0], which is
            // where __RenderContent expects it.
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl2 = this.@__BuildControlDivShowTitle();
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            
            #line 24 "EnergyFlow.aspx"
            @__parser.AddParsedSubObject(@__ctrl2);
            
            #line default
            #line hidden
            
            #line 29 "EnergyFlow.aspx"
            // The config div is the second child, at Controls[1]. Adding any other control before
            // it would shift this index and make __RenderContent render the wrong control.
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl3 = this.@__BuildControlDivShowConfig();
            
            #line default
            #line hidden
            
            #line 29 "EnergyFlow.aspx"
            @__parser.AddParsedSubObject(@__ctrl3);
            
            #line default
            #line hidden
            
            #line 47 "EnergyFlow.aspx"
// From here on, the content container renders through __RenderContent instead of its children
// list. The two divs appear only where that method explicitly calls RenderControl on them.
@__ctrl.SetRenderMethodDelegate(new System.Web.UI.RenderMethod(this.@__RenderContent));
            
            #line default
            #line hidden
        }
        
        /// <summary>
        /// Writes the whole content area. It renders the two divs, then streams the SVG diagram:
        /// fixed markup comes from string literals and resource slices, and each class name, value
        /// and graph entry is read from inherited members and written in as text. Every graph array
        /// is indexed 0 to 11, so each must hold at least 12 elements, otherwise rendering throws
        /// IndexOutOfRangeException.
        /// </summary>
        private void @__RenderContent(System.Web.UI.HtmlTextWriter @__w, System.Web.UI.Control parameterContainer) {
            @__w.Write("\r\n\r\n    <div class=\"clearMediumSpace\"></div>\r\n    \r\n\t");
            
            #line 24 "EnergyFlow.aspx"
// Controls[0] is DivShowTitle, as added first in __BuildControlContent.
parameterContainer.Controls[0].RenderControl(@__w);

            
            #line default
            #line hidden
            @__w.Write("\r\n\r\n\t");
            
            #line 29 "EnergyFlow.aspx"
// Controls[1] is DivShowConfig, which contains the update panel and the edit button.
parameterContainer.Controls[1].RenderControl(@__w);

            
            #line default
            #line hidden
            // Writes a fixed slice of the string resource. The next write after ClassIconSolar
            // begins by closing the attribute with a quote and bracket, so the slice must end
            // inside an open class attribute.
            this.WriteUTF8ResourceString(@__w, 17220, 510, true);
            
            #line 47 "EnergyFlow.aspx"
// Each Class* member is written straight into a class attribute. Its text becomes the CSS class
// list of that SVG element, and an empty value leaves the element unstyled.
@__w.Write(ClassIconSolar); 
            
            #line default
            #line hidden
            // Closes the solar icon's text and group, then opens the grid icon's group. Each icon
            // follows the same pattern: the literal ends at class=", the class member is written,
            // and the next literal starts by closing the attribute.
            @__w.Write("\">\uE0E2</text></g>\r\n    \t\t\t<g id=\"Icon_Net\" transform=\"translate(0,-136.871)\"><text x=\"24.52\" y=\"336.02\" class=\"");
            @__w.Write(ClassIconNet);
            @__w.Write("\">\uE0E5</text></g>\r\n    \t\t\t<g id=\"Icon_Home\" transform=\"translate(137.257,0)\"><text x=\"24.52\" y=\"336.02\" class=\"");
            @__w.Write(ClassIconHome);
            @__w.Write("\">:</text></g>\r\n    \t\t\t<g id=\"Icon_Bat\" transform=\"translate(294.84,-161.621)\" class=\"");
            @__w.Write(ClassIconBat);
            // Another resource slice, which must end just before an open class attribute, because
            // ClassValueSol is written next and the following write closes it with a quote and
            // bracket.
            this.WriteUTF8ResourceString(@__w, 17730, 661, true);
            @__w.Write(ClassValueSol);
            @__w.Write("\">");
            
            #line 47 "EnergyFlow.aspx"
// The value text is written between the text element's opening and closing tags. Whatever the
// member yields appears exactly as given, with no formatting added here.
@__w.Write(ValueSol); 
            
            #line default
            #line hidden
            // Closes the value group and opens the solar graph group, translated by (90,-35).
            // Every graph group uses the same structure: a desc element followed by twelve bar
            // groups.
            @__w.Write("</text></g>\r\n                <g id=\"Graph_Sol\" transform=\"translate(90,-35)\" cl" +
                    "ass=\"");
            
            #line 53 "EnergyFlow.aspx"
@__w.Write(ClassGraphSol); 
            
            #line default
            #line hidden
            // Each bar is a horizontal path from (0,357.92) to (v,357.92), rotated by -90 and
            // translated by (-355+5k,343) for index k. Rotation maps (x,y) to (y,-x), so the bar
            // becomes vertical at x = 2.92+5k and runs from y=343 to y=343-v. For example, k=0 and
            // v=10 gives a line at x=2.92 from 343 up to 333. A negative v draws downward.
            @__w.Write("\">\r\n                \t<desc>Parameter Lxx.x durch Wert +15...-15 ersetzen</desc>\r\n" +
                    "                \t<g id=\"Graph_Sol_01h\" transform=\"translate(-355,343) rotate(-9" +
                    "0)\"><path d=\"M0 357.92 L");
            
            #line 56 "EnergyFlow.aspx"
// The element's text goes into the path data as the L command's x coordinate, so it must be a
// plain number that uses a dot as the decimal separator for the path to parse. No clamping is
// applied here, whatever range the desc text mentions.
@__w.Write(GraphSol[0]); 
            
            #line default
            #line hidden
            @__w.Write(" 357.92\" /></g>\r\n                \t<g id=\"Graph_Sol_02h\" transform=\"translate(" +
                    "-350,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 57 "EnergyFlow.aspx"
@__w.Write(GraphSol[1]); 
            
            #line default
            #line hidden
            @__w.Write(" 357.92\" /></g>\r\n                \t<g id=\"Graph_Sol_03h\" transform=\"translate(" +
                    "-345,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 58 "EnergyFlow.aspx"
@__w.Write(GraphSol[2]); 
            
            #line default
            #line hidden
            @__w.Write(" 357.92\" /></g>\r\n                \t<g id=\"Graph_Sol_04h\" transform=\"translate(" +
                    "-340,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 59 "EnergyFlow.aspx"
@__w.Write(GraphSol[3]); 
            
            #line default
            #line hidden
            @__w.Write(" 357.92\" /></g>\r\n                \t<g id=\"Graph_Sol_05h\" transform=\"translate(" +
                    "-335,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 60 "EnergyFlow.aspx"
@__w.Write(GraphSol[4]); 
            
            #line default
            #line hidden
            @__w.Write(" 357.92\" /></g>\r\n                \t<g id=\"Graph_Sol_06h\" transform=\"translate(" +
                    "-330,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 61 "EnergyFlow.aspx"
@__w.Write(GraphSol[5]); 
            
            #line default
            #line hidden
            @__w.Write(" 357.92\" /></g>\r\n                \t<g id=\"Graph_Sol_07h\" transform=\"translate(" +
                    "-325,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 62 "EnergyFlow.aspx"
@__w.Write(GraphSol[6]); 
            
            #line default
            #line hidden
            @__w.Write(" 357.92\" /></g>\r\n                \t<g id=\"Graph_Sol_08h\" transform=\"translate(" +
                    "-320,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 63 "EnergyFlow.aspx"
@__w.Write(GraphSol[7]); 
            
            #line default
            #line hidden
            @__w.Write(" 357.92\" /></g>\r\n                \t<g id=\"Graph_Sol_09h\" transform=\"translate(" +
                    "-315,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 64 "EnergyFlow.aspx"
@__w.Write(GraphSol[8]); 
            
            #line default
            #line hidden
            @__w.Write(" 357.92\" /></g>\r\n                \t<g id=\"Graph_Sol_10h\" transform=\"translate(" +
                    "-310,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 65 "EnergyFlow.aspx"
@__w.Write(GraphSol[9]); 
            
            #line default
            #line hidden
            @__w.Write(" 357.92\" /></g>\r\n                \t<g id=\"Graph_Sol_11h\" transform=\"translate(" +
                    "-305,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 66 "EnergyFlow.aspx"
@__w.Write(GraphSol[10]); 
            
            #line default
            #line hidden
            @__w.Write(" 357.92\" /></g>\r\n                \t<g id=\"Graph_Sol_12h\" transform=\"translate(" +
                    "-300,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 67 "EnergyFlow.aspx"
// Index 11 is the last bar, at translate(-300,343), which is 55 units right of index 0. Extra
// elements beyond 11 are never written.
@__w.Write(GraphSol[11]); 
            
            #line default
            #line hidden
            // Closes the solar group and opens the home group at (105,70). Its value and graph
            // subgroups reuse the same offsets as the solar group: (10,-65) for the value and
            // (90,-35) for the graph.
            @__w.Write(" 357.92\" /></g>\r\n                </g>\r\n            </g>\r\n\t        \r\n    " +
                    "        <g id=\"Group_Home\" transform=\"translate(105,70)\">\r\n                <g id=" +
                    "\"Value_Home\" transform=\"translate(10,-65)\"><text x=\"80\" y=\"349\" class=\"");
            
            #line 71 "EnergyFlow.aspx"
// ClassValueHome and ValueHome fill the class and text of the home value label in the same way as
// the solar pair.
@__w.Write(ClassValueHome); 
            
            #line default
            #line hidden
            @__w.Write("\">");
            
            #line 71 "EnergyFlow.aspx"
@__w.Write(ValueHome); 
            
            #line default
            #line hidden
            @__w.Write("</text></g>\r\n                <g id=\"Graph_Home\" transform=\"translate(90,-35)" +
                    "\" class=\"");
            
            #line 75 "EnergyFlow.aspx"
@__w.Write(ClassGraphHome); 
            
            #line default
            #line hidden
            // The home graph repeats the twelve-bar layout. Bar k reads GraphHome[k] and sits 5
            // units right of bar k-1.
            @__w.Write("\">\r\n                    <desc>Parameter Lxx.x durch Wert +15...-15 ersetzen</d" +
                    "esc>\r\n                    <g id=\"Graph_Home_01h\" transform=\"translate(-355,34" +
                    "3) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 78 "EnergyFlow.aspx"
@__w.Write(GraphHome[0]); 
            
            #line default
            #line hidden
            @__w.Write(" 357.92\" /></g>\r\n                    <g id=\"Graph_Home_02h\" transform=\"transl" +
                    "ate(-350,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 79 "EnergyFlow.aspx"
@__w.Write(GraphHome[1]); 
            
            #line default
            #line hidden
            @__w.Write(" 357.92\" /></g>\r\n                    <g id=\"Graph_Home_03h\" transform=\"transl" +
                    "ate(-345,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 80 "EnergyFlow.aspx"
@__w.Write(GraphHome[2]); 
            
            #line default
            #line hidden
            @__w.Write(" 357.92\" /></g>\r\n                    <g id=\"Graph_Home_04h\" transform=\"transl" +
                    "ate(-340,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 81 "EnergyFlow.aspx"
@__w.Write(GraphHome[3]); 
            
            #line default
            #line hidden
            @__w.Write(" 357.92\" /></g>\r\n                    <g id=\"Graph_Home_05h\" transform=\"transl" +
                    "ate(-335,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 82 "EnergyFlow.aspx"
@__w.Write(GraphHome[4]); 
            
            #line default
            #line hidden
            @__w.Write(" 357.92\" /></g>\r\n                    <g id=\"Graph_Home_06h\" transform=\"transl" +
                    "ate(-330,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 83 "EnergyFlow.aspx"
@__w.Write(GraphHome[5]); 
            
            #line default
            #line hidden
            @__w.Write(" 357.92\" /></g>\r\n                    <g id=\"Graph_Home_07h\" transform=\"transl" +
                    "ate(-325,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 84 "EnergyFlow.aspx"
@__w.Write(GraphHome[6]); 
            
            #line default
            #line hidden
            @__w.Write(" 357.92\" /></g>\r\n                    <g id=\"Graph_Home_08h\" transform=\"transl" +
                    "ate(-320,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 85 "EnergyFlow.aspx"
@__w.Write(GraphHome[7]); 
            
            #line default
            #line hidden
            @__w.Write(" 357.92\" /></g>\r\n                    <g id=\"Graph_Home_09h\" transform=\"transl" +
                    "ate(-315,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 86 "EnergyFlow.aspx"
@__w.Write(GraphHome[8]); 
            
            #line default
            #line hidden
            @__w.Write(" 357.92\" /></g>\r\n                    <g id=\"Graph_Home_10h\" transform=\"transl" +
                    "ate(-310,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 87 "EnergyFlow.aspx"
@__w.Write(GraphHome[9]); 
            
            #line default
            #line hidden
            @__w.Write(" 357.92\" /></g>\r\n                    <g id=\"Graph_Home_11h\" transform=\"transl" +
                    "ate(-305,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 88 "EnergyFlow.aspx"
@__w.Write(GraphHome[10]); 
            
            #line default
            #line hidden
            @__w.Write(" 357.92\" /></g>\r\n                    <g id=\"Graph_Home_12h\" transform=\"transl" +
                    "ate(-300,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 89 "EnergyFlow.aspx"
@__w.Write(GraphHome[11]); 
            
            #line default
            #line hidden
            // Closes the home group and opens the grid group at (-100,-120). Its value, graph and
            // bar layout mirror the solar group, with the members ending in Net.
            @__w.Write(" 357.92\" /></g>\r\n                </g>\r\n            </g>\r\n\t        \r\n       " +
                    "     <g id=\"Group_Net\" transform=\"translate(-100,-120)\">\r\n                <g id" +
                    "=\"Value_Net\" transform=\"translate(10,-65)\"><text x=\"80\" y=\"349\" class=\"");
            
            #line 93 "EnergyFlow.aspx"
@__w.Write(ClassValueNet); 
            
            #line default
            #line hidden
            @__w.Write("\">");
            
            #line 93 "EnergyFlow.aspx"
@__w.Write(ValueNet); 
            
            #line default
            #line hidden
            @__w.Write("</text></g>\r\n                <g id=\"Graph_Net\" transform=\"translate(90,-35)\"" +
                    " class=\"");
            
            #line 97 "EnergyFlow.aspx"
@__w.Write(ClassGraphNet); 
            
            #line default
            #line hidden
            @__w.Write("\">\r\n                    <desc>Parameter Lxx.x durch Wert +15...-15 ersetzen</d" +
                    "esc>\r\n                    <g id=\"Graph_Net_01h\" transform=\"translate(-355,343" +
                    ") rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 100 "EnergyFlow.aspx"
@__w.Write(GraphNet[0]); 
            
            #line default
            #line hidden
            @__w.Write(" 357.92\" /></g>\r\n                    <g id=\"Graph_Net_02h\" transform=\"transla" +
                    "te(-350,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 101 "EnergyFlow.aspx"
@__w.Write(GraphNet[1]); 
            
            #line default
            #line hidden
            @__w.Write(" 357.92\" /></g>\r\n                    <g id=\"Graph_Net_03h\" transform=\"transla" +
                    "te(-345,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 102 "EnergyFlow.aspx"
@__w.Write(GraphNet[2]); 
            
            #line default
            #line hidden
            @__w.Write(" 357.92\" /></g>\r\n                    <g id=\"Graph_Net_04h\" transform=\"transla" +
                    "te(-340,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 103 "EnergyFlow.aspx"
@__w.Write(GraphNet[3]); 
            
            #line default
            #line hidden
            @__w.Write(" 357.92\" /></g>\r\n                    <g id=\"Graph_Net_05h\" transform=\"transla" +
                    "te(-335,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 104 "EnergyFlow.aspx"
@__w.Write(GraphNet[4]); 
            
            #line default
            #line hidden
            @__w.Write(" 357.92\" /></g>\r\n                    <g id=\"Graph_Net_06h\" transform=\"transla" +
                    "te(-330,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 105 "EnergyFlow.aspx"
@__w.Write(GraphNet[5]); 
            
            #line default
            #line hidden
            @__w.Write(" 357.92\" /></g>\r\n                    <g id=\"Graph_Net_07h\" transform=\"transla" +
                    "te(-325,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 106 "EnergyFlow.aspx"
@__w.Write(GraphNet[6]); 
            
            #line default
            #line hidden
            @__w.Write(" 357.92\" /></g>\r\n                    <g id=\"Graph_Net_08h\" transform=\"transla" +
                    "te(-320,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 107 "EnergyFlow.aspx"
@__w.Write(GraphNet[7]); 
            
            #line default
            #line hidden
            @__w.Write(" 357.92\" /></g>\r\n                    <g id=\"Graph_Net_09h\" transform=\"transla" +
                    "te(-315,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 108 "EnergyFlow.aspx"
@__w.Write(GraphNet[8]); 
            
            #line default
            #line hidden
            @__w.Write(" 357.92\" /></g>\r\n                    <g id=\"Graph_Net_10h\" transform=\"transla" +
                    "te(-310,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 109 "EnergyFlow.aspx"
@__w.Write(GraphNet[9]); 
            
            #line default
            #line hidden
            @__w.Write(" 357.92\" /></g>\r\n                    <g id=\"Graph_Net_11h\" transform=\"transla" +
                    "te(-305,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 110 "EnergyFlow.aspx"
@__w.Write(GraphNet[10]); 
            
            #line default
            #line hidden
            @__w.Write(" 357.92\" /></g>\r\n                    <g id=\"Graph_Net_12h\" transform=\"transla" +
                    "te(-300,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 111 "EnergyFlow.aspx"
@__w.Write(GraphNet[11]); 
            
            #line default
            #line hidden
            // Opens the battery group at (320,-160). ClassValueBat, ValueBat, ClassGraphBat and
            // GraphBat[0..11] fill it with the same layout as the other node groups.
            @__w.Write(" 357.92\" /></g>\r\n                </g>\r\n            </g>\r\n        \r\n      " +
                    "      <g id=\"Group_Bat\" transform=\"translate(320,-160)\">\r\n                <g i" +
                    "d=\"Value_Bat\" transform=\"translate(10,-65)\"><text x=\"80\" y=\"349\" class=\"");
            
            #line 115 "EnergyFlow.aspx"
@__w.Write(ClassValueBat); 
            
            #line default
            #line hidden
            @__w.Write("\">");
            
            #line 115 "EnergyFlow.aspx"
@__w.Write(ValueBat); 
            
            #line default
            #line hidden
            @__w.Write("</text></g>\r\n                <g id=\"Graph_Bat\" transform=\"translate(90,-35" +
                    ")\" class=\"");
            
            #line 119 "EnergyFlow.aspx"
@__w.Write(ClassGraphBat); 
            
            #line default
            #line hidden
            @__w.Write("\">\r\n                    <desc>Parameter Lxx.x durch Wert +15...-15 ersetzen</" +
                    "desc>\r\n                    <g id=\"Graph_Bat_01h\" transform=\"translate(-355,34" +
                    "3) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 122 "EnergyFlow.aspx"
@__w.Write(GraphBat[0]); 
            
            #line default
            #line hidden
            @__w.Write(" 357.92\" /></g>\r\n                    <g id=\"Graph_Bat_02h\" transform=\"translat" +
                    "e(-350,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 123 "EnergyFlow.aspx"
@__w.Write(GraphBat[1]); 
            
            #line default
            #line hidden
            @__w.Write(" 357.92\" /></g>\r\n                    <g id=\"Graph_Bat_03h\" transform=\"translat" +
                    "e(-345,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 124 "EnergyFlow.aspx"
@__w.Write(GraphBat[2]); 
            
            #line default
            #line hidden
            @__w.Write(" 357.92\" /></g>\r\n                    <g id=\"Graph_Bat_04h\" transform=\"translat" +
                    "e(-340,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 125 "EnergyFlow.aspx"
@__w.Write(GraphBat[3]); 
            
            #line default
            #line hidden
            @__w.Write(" 357.92\" /></g>\r\n                    <g id=\"Graph_Bat_05h\" transform=\"translat" +
                    "e(-335,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 126 "EnergyFlow.aspx"
@__w.Write(GraphBat[4]); 
            
            #line default
            #line hidden
            @__w.Write(" 357.92\" /></g>\r\n                    <g id=\"Graph_Bat_06h\" transform=\"translat" +
                    "e(-330,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 127 "EnergyFlow.aspx"
@__w.Write(GraphBat[5]); 
            
            #line default
            #line hidden
            @__w.Write(" 357.92\" /></g>\r\n                    <g id=\"Graph_Bat_07h\" transform=\"translat" +
                    "e(-325,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 128 "EnergyFlow.aspx"
@__w.Write(GraphBat[6]); 
            
            #line default
            #line hidden
            @__w.Write(" 357.92\" /></g>\r\n                    <g id=\"Graph_Bat_08h\" transform=\"translat" +
                    "e(-320,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 129 "EnergyFlow.aspx"
@__w.Write(GraphBat[7]); 
            
            #line default
            #line hidden
            @__w.Write(" 357.92\" /></g>\r\n                    <g id=\"Graph_Bat_09h\" transform=\"translat" +
                    "e(-315,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 130 "EnergyFlow.aspx"
@__w.Write(GraphBat[8]); 
            
            #line default
            #line hidden
            @__w.Write(" 357.92\" /></g>\r\n                    <g id=\"Graph_Bat_10h\" transform=\"translat" +
                    "e(-310,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 131 "EnergyFlow.aspx"
@__w.Write(GraphBat[9]); 
            
            #line default
            #line hidden
            @__w.Write(" 357.92\" /></g>\r\n                    <g id=\"Graph_Bat_11h\" transform=\"translat" +
                    "e(-305,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 132 "EnergyFlow.aspx"
@__w.Write(GraphBat[10]); 
            
            #line default
            #line hidden
            @__w.Write(" 357.92\" /></g>\r\n                    <g id=\"Graph_Bat_12h\" transform=\"translat" +
                    "e(-300,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 133 "EnergyFlow.aspx"
@__w.Write(GraphBat[11]); 
            
            #line default
            #line hidden
            // Opens the battery-level group at (320,-80), 80 units below the battery group, so the
            // two value labels stack vertically.
            @__w.Write(" 357.92\" /></g>\r\n                </g>\r\n            </g>\r\n        \r\n     " +
                    "       <g id=\"Group_BatLevel\" transform=\"translate(320,-80)\">\r\n                <" +
                    "g id=\"Value_BatLevel\" transform=\"translate(10,-65)\"><text x=\"80\" y=\"349\" cl" +
                    "ass=\"");
            
            #line 137 "EnergyFlow.aspx"
@__w.Write(ClassValueBatLevel); 
            
            #line default
            #line hidden
            @__w.Write("\">");
            
            #line 137 "EnergyFlow.aspx"
@__w.Write(ValueBatLevel); 
            
            #line default
            #line hidden
            @__w.Write("</text></g>\r\n                <g id=\"Graph_BatLevel\" transform=\"translate(90," +
                    "-35)\" class=\"");
            
            #line 141 "EnergyFlow.aspx"
@__w.Write(ClassGraphBatLevel); 
            
            #line default
            #line hidden
            // The battery-level graph uses GraphBatLevel with the same twelve bar transforms, so
            // its array must also have at least 12 entries.
            @__w.Write("\">\r\n                    <desc>Parameter Lxx.x durch Wert +15...-15 ersetzen</d" +
                    "esc>\r\n                    <g id=\"Graph_BatLevel_01h\" transform=\"translate(-355" +
                    ",343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 144 "EnergyFlow.aspx"
@__w.Write(GraphBatLevel[0]); 
            
            #line default
            #line hidden
            @__w.Write(" 357.92\" /></g>\r\n                    <g id=\"Graph_BatLevel_02h\" transform=\"trans" +
                    "late(-350,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 145 "EnergyFlow.aspx"
@__w.Write(GraphBatLevel[1]); 
            
            #line default
            #line hidden
            @__w.Write(" 357.92\" /></g>\r\n                    <g id=\"Graph_BatLevel_03h\" transform=\"trans" +
                    "late(-345,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 146 "EnergyFlow.aspx"
@__w.Write(GraphBatLevel[2]); 
            
            #line default
            #line hidden
            @__w.Write(" 357.92\" /></g>\r\n                    <g id=\"Graph_BatLevel_04h\" transform=\"trans" +
                    "late(-340,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 147 "EnergyFlow.aspx"
@__w.Write(GraphBatLevel[3]); 
            
            #line default
            #line hidden
            @__w.Write(" 357.92\" /></g>\r\n                    <g id=\"Graph_BatLevel_05h\" transform=\"trans" +
                    "late(-335,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 148 "EnergyFlow.aspx"
@__w.Write(GraphBatLevel[4]); 
            
            #line default
            #line hidden
            @__w.Write(" 357.92\" /></g>\r\n                    <g id=\"Graph_BatLevel_06h\" transform=\"trans" +
                    "late(-330,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 149 "EnergyFlow.aspx"
@__w.Write(GraphBatLevel[5]); 
            
            #line default
            #line hidden
            @__w.Write(" 357.92\" /></g>\r\n                    <g id=\"Graph_BatLevel_07h\" transform=\"trans" +
                    "late(-325,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 150 "EnergyFlow.aspx"
@__w.Write(GraphBatLevel[6]); 
            
            #line default
            #line hidden
            @__w.Write(" 357.92\" /></g>\r\n                    <g id=\"Graph_BatLevel_08h\" transform=\"trans" +
                    "late(-320,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 151 "EnergyFlow.aspx"
@__w.Write(GraphBatLevel[7]); 
            
            #line default
            #line hidden
            @__w.Write(" 357.92\" /></g>\r\n                    <g id=\"Graph_BatLevel_09h\" transform=\"trans" +
                    "late(-315,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 152 "EnergyFlow.aspx"
@__w.Write(GraphBatLevel[8]); 
            
            #line default
            #line hidden
            @__w.Write(" 357.92\" /></g>\r\n                    <g id=\"Graph_BatLevel_10h\" transform=\"trans" +
                    "late(-310,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 153 "EnergyFlow.aspx"
@__w.Write(GraphBatLevel[9]); 
            
            #line default
            #line hidden
            @__w.Write(" 357.92\" /></g>\r\n                    <g id=\"Graph_BatLevel_11h\" transform=\"trans" +
                    "late(-305,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 154 "EnergyFlow.aspx"
@__w.Write(GraphBatLevel[10]); 
            
            #line default
            #line hidden
            @__w.Write(" 357.92\" /></g>\r\n                    <g id=\"Graph_BatLevel_12h\" transform=\"trans" +
                    "late(-300,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 155 "EnergyFlow.aspx"
@__w.Write(GraphBatLevel[11]); 
            
            #line default
            #line hidden
            // After the node groups, each flow group draws an arrow head, a path, a value and a
            // graph. Here the Sol2Bat arrow head is a fixed three-point polyline, rotated 165
            // degrees, whose class comes from ClassArrowSol2Bat.
            @__w.Write(" 357.92\" /></g>\r\n                </g>\r\n            </g>\r\n\r\n\t\t\t<g id=\"Group_Sol2Bat\" transform=\"translate(255,-214)\">\r\n    \t\t\t<g id=\"A" +
                    "rrow_Sol2Bat\" transform=\"translate(198,692) rotate(165)\"><path d=\"M19.46 357.92" +
                    " L9.61 348.07 L0 357.69\" class=\"");
            
            #line 158 "EnergyFlow.aspx"
@__w.Write(ClassArrowSol2Bat); 
            
            #line default
            #line hidden
            // The Sol2Bat connector is an elliptical arc whose radii and end point are fixed. Only
            // its class, ClassPathSol2Bat, varies, so showing or hiding the flow is done through
            // CSS rather than geometry.
            @__w.Write("\"/></g>\r\n    \t\t\t<g id=\"Path_Sol2Bat\" transform=\"translate(248.618,4.54979" +
                    ") rotate(43.9975)\"><path d=\"M0 357.92 A135.331 139.659 0 0 1 137.91 357.92\" class=" +
                    "\"");
            
            #line 160 "EnergyFlow.aspx"
@__w.Write(ClassPathSol2Bat); 
            
            #line default
            #line hidden
            @__w.Write("\"/></g>\r\n    \t\t\t<g id=\"Value_Sol2Bat\" transform=\"translate(10,-65)\"><text" +
                    " x=\"80\" y=\"349\" class=\"");
            
            #line 161 "EnergyFlow.aspx"
@__w.Write(ClassValueSol2Bat); 
            
            #line default
            #line hidden
            @__w.Write("\">");
            
            #line 161 "EnergyFlow.aspx"
@__w.Write(ValueSol2Bat); 
            
            #line default
            #line hidden
            @__w.Write("</text></g>\r\n    \t\t\t<g id=\"Graph_Sol2Bat\" transform=\"translate(90,-35)\" cla" +
                    "ss=\"");
            
            #line 165 "EnergyFlow.aspx"
@__w.Write(ClassGraphSol2Bat); 
            
            #line default
            #line hidden
            @__w.Write("\">\r\n    \t\t\t   \t<desc>Parameter Lxx.x durch Wert +15...-15 ersetzen</desc>\r\n " +
                    "   \t\t\t   \t<g id=\"Graph_Sol2Bat_01h\" transform=\"translate(-355,343) rotate(-90)" +
                    "\"><path d=\"M0 357.92 L");
            
            #line 167 "EnergyFlow.aspx"
@__w.Write(GraphSol2Bat[0]); 
            
            #line default
            #line hidden
            @__w.Write(" 357.92\" /></g>\r\n    \t\t\t   \t<g id=\"Graph_Sol2Bat_02h\" transform=\"translat" +
                    "e(-350,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 168 "EnergyFlow.aspx"
@__w.Write(GraphSol2Bat[1]); 
            
            #line default
            #line hidden
            @__w.Write(" 357.92\" /></g>\r\n    \t\t\t\t<g id=\"Graph_Sol2Bat_03h\" transform=\"translate(-345,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 169 "EnergyFlow.aspx"
@__w.Write(GraphSol2Bat[2]); 
            
            #line default
            #line hidden
            @__w.Write(" 357.92\" /></g>\r\n    \t\t\t\t<g id=\"Graph_Sol2Bat_04h\" transform=\"translate(-340,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 170 "EnergyFlow.aspx"
@__w.Write(GraphSol2Bat[3]); 
            
            #line default
            #line hidden
            @__w.Write(" 357.92\" /></g>\r\n    \t\t\t\t<g id=\"Graph_Sol2Bat_05h\" transform=\"translate(-335,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 171 "EnergyFlow.aspx"
@__w.Write(GraphSol2Bat[4]); 
            
            #line default
            #line hidden
            @__w.Write(" 357.92\" /></g>\r\n    \t\t\t\t<g id=\"Graph_Sol2Bat_06h\" transform=\"translate(-330,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 172 "EnergyFlow.aspx"
@__w.Write(GraphSol2Bat[5]); 
            
            #line default
            #line hidden
            @__w.Write(" 357.92\" /></g>\r\n    \t\t\t\t<g id=\"Graph_Sol2Bat_07h\" transform=\"translate(-325,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 173 "EnergyFlow.aspx"
@__w.Write(GraphSol2Bat[6]); 
            
            #line default
            #line hidden
            @__w.Write(" 357.92\" /></g>\r\n    \t\t\t\t<g id=\"Graph_Sol2Bat_08h\" transform=\"translate(-320,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 174 "EnergyFlow.aspx"
@__w.Write(GraphSol2Bat[7]); 
            
            #line default
            #line hidden
            @__w.Write(" 357.92\" /></g>\r\n    \t\t\t\t<g id=\"Graph_Sol2Bat_09h\" transform=\"translate(-315,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 175 "EnergyFlow.aspx"
@__w.Write(GraphSol2Bat[8]); 
            
            #line default
            #line hidden
            @__w.Write(" 357.92\" /></g>\r\n    \t\t\t\t<g id=\"Graph_Sol2Bat_10h\" transform=\"translate(-310,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 176 "EnergyFlow.aspx"
@__w.Write(GraphSol2Bat[9]); 
            
            #line default
            #line hidden
            @__w.Write(" 357.92\" /></g>\r\n    \t\t\t\t<g id=\"Graph_Sol2Bat_11h\" transform=\"translate(-305,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 177 "EnergyFlow.aspx"
@__w.Write(GraphSol2Bat[10]); 
            
            #line default
            #line hidden
            @__w.Write(" 357.92\" /></g>\r\n    \t\t\t\t<g id=\"Graph_Sol2Bat_12h\" transform=\"translate(-300,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 178 "EnergyFlow.aspx"
@__w.Write(GraphSol2Bat[11]); 
            
            #line default
            #line hidden
            // The resource slice closes the Sol2Bat graph and group, then opens the Bat2Home flow
            // up to an open class attribute. ClassArrowBat2Home is written into that attribute.
            this.WriteUTF8ResourceString(@__w, 18391, 261, true);
            
            #line 179 "EnergyFlow.aspx"
// Same rule as the other resource slices: the next literal begins with a quote and slash to close
// the attribute and the self-closing path.
@__w.Write(ClassArrowBat2Home); 
            
            #line default
            #line hidden
            // Bat2Home uses a different arc and a value offset of (10,-25). Its graph group is at
            // (90,5) instead of (90,-35), so its bars sit 40 units lower than the node graphs.
            @__w.Write("\"/></g>\r\n    \t\t\t<g id=\"Path_Bat2Home\" transform=\"translate(-241.162,116.82" +
                    ") rotate(-45.7931)\"><path d=\"M0 336.96 A132.07 126.011 -180 0 0 145.86 336.96\" cl" +
                    "ass=\"");
            
            #line 180 "EnergyFlow.aspx"
@__w.Write(ClassPathBat2Home); 
            
            #line default
            #line hidden
            @__w.Write("\"/></g>\r\n    \t\t\t<g id=\"Value_Bat2Home\" transform=\"translate(10,-25)\"><text" +
                    " x=\"80\" y=\"349\" class=\"");
            
            #line 181 "EnergyFlow.aspx"
@__w.Write(ClassValueBat2Home); 
            
            #line default
            #line hidden
            @__w.Write("\">");
            
            #line 181 "EnergyFlow.aspx"
@__w.Write(ValueBat2Home); 
            
            #line default
            #line hidden
            @__w.Write("</text></g>\r\n    \t\t\t<g id=\"Graph_Bat2Home\" transform=\"translate(90,5)\" cla" +
                    "ss=\"");
            
            #line 185 "EnergyFlow.aspx"
@__w.Write(ClassGraphBat2Home); 
            
            #line default
            #line hidden
            @__w.Write("\">\r\n    \t\t\t   \t<desc>Parameter Lxx.x durch Wert +15...-15 ersetzen</desc>\r\n " +
                    "   \t\t\t   \t<g id=\"Graph_Bat2Home_01h\" transform=\"translate(-355,343) rotate(-90" +
                    ")\"><path d=\"M0 357.92 L");
            
            #line 187 "EnergyFlow.aspx"
@__w.Write(GraphBat2Home[0]); 
            
            #line default
            #line hidden
            @__w.Write("  357.92\" /></g>\r\n    \t\t\t   \t<g id=\"Graph_Bat2Home_02h\" transform=\"trans" +
                    "late(-350,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 188 "EnergyFlow.aspx"
@__w.Write(GraphBat2Home[1]); 
            
            #line default
            #line hidden
            @__w.Write("  357.92\" /></g>\r\n    \t\t\t\t<g id=\"Graph_Bat2Home_03h\" transform=\"translate(-345,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 189 "EnergyFlow.aspx"
@__w.Write(GraphBat2Home[2]); 
            
            #line default
            #line hidden
            @__w.Write("  357.92\" /></g>\r\n    \t\t\t\t<g id=\"Graph_Bat2Home_04h\" transform=\"translate(-340,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 190 "EnergyFlow.aspx"
@__w.Write(GraphBat2Home[3]); 
            
            #line default
            #line hidden
            @__w.Write("  357.92\" /></g>\r\n    \t\t\t\t<g id=\"Graph_Bat2Home_05h\" transform=\"translate(-335,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 191 "EnergyFlow.aspx"
@__w.Write(GraphBat2Home[4]); 
            
            #line default
            #line hidden
            @__w.Write("  357.92\" /></g>\r\n    \t\t\t\t<g id=\"Graph_Bat2Home_06h\" transform=\"translate(-330,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 192 "EnergyFlow.aspx"
@__w.Write(GraphBat2Home[5]); 
            
            #line default
            #line hidden
            @__w.Write("  357.92\" /></g>\r\n    \t\t\t\t<g id=\"Graph_Bat2Home_07h\" transform=\"translate(-325,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 193 "EnergyFlow.aspx"
@__w.Write(GraphBat2Home[6]); 
            
            #line default
            #line hidden
            @__w.Write("  357.92\" /></g>\r\n    \t\t\t\t<g id=\"Graph_Bat2Home_08h\" transform=\"translate(-320,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 194 "EnergyFlow.aspx"
@__w.Write(GraphBat2Home[7]); 
            
            #line default
            #line hidden
            @__w.Write("  357.92\" /></g>\r\n    \t\t\t\t<g id=\"Graph_Bat2Home_09h\" transform=\"translate(-315,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 195 "EnergyFlow.aspx"
@__w.Write(GraphBat2Home[8]); 
            
            #line default
            #line hidden
            @__w.Write("  357.92\" /></g>\r\n    \t\t\t\t<g id=\"Graph_Bat2Home_10h\" transform=\"translate(-310,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 196 "EnergyFlow.aspx"
@__w.Write(GraphBat2Home[9]); 
            
            #line default
            #line hidden
            @__w.Write("  357.92\" /></g>\r\n    \t\t\t\t<g id=\"Graph_Bat2Home_11h\" transform=\"translate(-305,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 197 "EnergyFlow.aspx"
@__w.Write(GraphBat2Home[10]); 
            
            #line default
            #line hidden
            @__w.Write(" 357.92\" /></g>\r\n    \t\t\t\t<g id=\"Graph_Bat2Home_12h\" transform=\"translate(-300,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 198 "EnergyFlow.aspx"
@__w.Write(GraphBat2Home[11]); 
            
            #line default
            #line hidden
            // This resource slice ends the Bat2Home graph and opens the Net2Home arrow up to its
            // class attribute, which ClassArrowNet2Home fills.
            this.WriteUTF8ResourceString(@__w, 18652, 261, true);
            
            #line 199 "EnergyFlow.aspx"
@__w.Write(ClassArrowNet2Home); 
            
            #line default
            #line hidden
            @__w.Write("\"/></g>\r\n    \t\t\t<g id=\"Path_Net2Home\"  transform=\"translate(302.147,9.74497" +
                    ") rotate(45.7291)\"><path d=\"M-0 336.06 A122.967 105.877 -180 0 0 149.64 336.06\" c" +
                    "lass=\"");
            
            #line 200 "EnergyFlow.aspx"
@__w.Write(ClassPathNet2Home); 
            
            #line default
            #line hidden
            @__w.Write("\"/></g>\r\n    \t\t\t<g id=\"Value_Net2Home\" transform=\"translate(-70,-25)\"><te" +
                    "xt x=\"80\" y=\"349\" class=\"");
            
            #line 201 "EnergyFlow.aspx"
@__w.Write(ClassValueNet2Home); 
            
            #line default
            #line hidden
            @__w.Write("\">");
            
            #line 201 "EnergyFlow.aspx"
@__w.Write(ValueNet2Home); 
            
            #line default
            #line hidden
            @__w.Write("</text></g>\r\n    \t\t\t<g id=\"Graph_Net2Home\" transform=\"translate(10,5)\" cla" +
                    "ss=\"");
            
            #line 205 "EnergyFlow.aspx"
@__w.Write(ClassGraphNet2Home); 
            
            #line default
            #line hidden
            @__w.Write("\">\r\n    \t\t\t   \t<desc>Parameter Lxx.x durch Wert +15...-15 ersetzen</desc>\r\n " +
                    "   \t\t\t   \t<g id=\"Graph_Net2Home_01h\" transform=\"translate(-355,343) rotate(-90" +
                    ")\"><path d=\"M0 357.92 L");
            
            #line 207 "EnergyFlow.aspx"
@__w.Write(GraphNet2Home[0]); 
            
            #line default
            #line hidden
            @__w.Write("  357.92\" /></g>\r\n    \t\t\t   \t<g id=\"Graph_Net2Home_02h\" transform=\"trans" +
                    "late(-350,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 208 "EnergyFlow.aspx"
@__w.Write(GraphNet2Home[1]); 
            
            #line default
            #line hidden
            @__w.Write("  357.92\" /></g>\r\n    \t\t\t\t<g id=\"Graph_Net2Home_03h\" transform=\"translate(-345,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 209 "EnergyFlow.aspx"
@__w.Write(GraphNet2Home[2]); 
            
            #line default
            #line hidden
            @__w.Write("  357.92\" /></g>\r\n    \t\t\t\t<g id=\"Graph_Net2Home_04h\" transform=\"translate(-340,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 210 "EnergyFlow.aspx"
@__w.Write(GraphNet2Home[3]); 
            
            #line default
            #line hidden
            @__w.Write("  357.92\" /></g>\r\n    \t\t\t\t<g id=\"Graph_Net2Home_05h\" transform=\"translate(-335,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 211 "EnergyFlow.aspx"
@__w.Write(GraphNet2Home[4]); 
            
            #line default
            #line hidden
            @__w.Write("  357.92\" /></g>\r\n    \t\t\t\t<g id=\"Graph_Net2Home_06h\" transform=\"translate(-330,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 212 "EnergyFlow.aspx"
@__w.Write(GraphNet2Home[5]); 
            
            #line default
            #line hidden
            @__w.Write("  357.92\" /></g>\r\n    \t\t\t\t<g id=\"Graph_Net2Home_07h\" transform=\"translate(-325,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 213 "EnergyFlow.aspx"
@__w.Write(GraphNet2Home[6]); 
            
            #line default
            #line hidden
            @__w.Write("  357.92\" /></g>\r\n    \t\t\t\t<g id=\"Graph_Net2Home_08h\" transform=\"translate(-320,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 214 "EnergyFlow.aspx"
@__w.Write(GraphNet2Home[7]); 
            
            #line default
            #line hidden
            @__w.Write("  357.92\" /></g>\r\n    \t\t\t\t<g id=\"Graph_Net2Home_09h\" transform=\"translate(-315,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 215 "EnergyFlow.aspx"
@__w.Write(GraphNet2Home[8]); 
            
            #line default
            #line hidden
            @__w.Write("  357.92\" /></g>\r\n    \t\t\t\t<g id=\"Graph_Net2Home_10h\" transform=\"translate(-310,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 216 "EnergyFlow.aspx"
@__w.Write(GraphNet2Home[9]); 
            
            #line default
            #line hidden
            @__w.Write("  357.92\" /></g>\r\n    \t\t\t\t<g id=\"Graph_Net2Home_11h\" transform=\"translate(-305,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 217 "EnergyFlow.aspx"
@__w.Write(GraphNet2Home[10]); 
            
            #line default
            #line hidden
            @__w.Write(" 357.92\" /></g>\r\n    \t\t\t\t<g id=\"Graph_Net2Home_12h\" transform=\"translate(-300,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 218 "EnergyFlow.aspx"
@__w.Write(GraphNet2Home[11]); 
            
            #line default
            #line hidden
            // This resource slice ends the Net2Home graph and opens the Sol2Net arrow.
            // ClassArrowSol2Net supplies that arrow's class.
            this.WriteUTF8ResourceString(@__w, 18913, 260, true);
            
            #line 219 "EnergyFlow.aspx"
@__w.Write(ClassArrowSol2Net); 
            
            #line default
            #line hidden
            @__w.Write("\"/></g>\r\n    \t\t\t<g id=\"Path_Sol2Net\" transform=\"translate(-184.165,99.9249" +
                    ") rotate(-43.8783)\"><path d=\"M-0 357.92 A141.226 144.269 0 0 1 140.79 357.92\" cla" +
                    "ss=\"");
            
            #line 220 "EnergyFlow.aspx"
@__w.Write(ClassPathSol2Net); 
            
            #line default
            #line hidden
            @__w.Write("\"/></g>\r\n    \t\t\t<g id=\"Value_Sol2Net\" transform=\"translate(-70,-65)\"><text" +
                    " x=\"80\" y=\"349\" class=\"");
            
            #line 221 "EnergyFlow.aspx"
@__w.Write(ClassValueSol2Net); 
            
            #line default
            #line hidden
            @__w.Write("\">");
            
            #line 221 "EnergyFlow.aspx"
@__w.Write(ValueSol2Net); 
            
            #line default
            #line hidden
            @__w.Write("</text></g>\r\n    \t\t\t<g id=\"Graph_Sol2Net\" transform=\"translate(10,-35)\" cla" +
                    "ss=\"");
            
            #line 225 "EnergyFlow.aspx"
@__w.Write(ClassGraphSol2Net); 
            
            #line default
            #line hidden
            @__w.Write("\">\r\n    \t\t\t   \t<desc>Parameter Lxx.x durch Wert +15...-15 ersetzen</desc>\r\n " +
                    "   \t\t\t   \t<g id=\"Graph_Sol2Net_01h\" transform=\"translate(-355,343) rotate(-90)" +
                    "\"><path d=\"M0 357.92 L");
            
            #line 227 "EnergyFlow.aspx"
@__w.Write(GraphSol2Net[0]); 
            
            #line default
            #line hidden
            @__w.Write("  357.92\" /></g>\r\n    \t\t\t   \t<g id=\"Graph_Sol2Net_02h\" transform=\"trans" +
                    "late(-350,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 228 "EnergyFlow.aspx"
@__w.Write(GraphSol2Net[1]); 
            
            #line default
            #line hidden
            @__w.Write("  357.92\" /></g>\r\n    \t\t\t\t<g id=\"Graph_Sol2Net_03h\" transform=\"translate(-345,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 229 "EnergyFlow.aspx"
@__w.Write(GraphSol2Net[2]); 
            
            #line default
            #line hidden
            @__w.Write("  357.92\" /></g>\r\n    \t\t\t\t<g id=\"Graph_Sol2Net_04h\" transform=\"translate(-340,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 230 "EnergyFlow.aspx"
@__w.Write(GraphSol2Net[3]); 
            
            #line default
            #line hidden
            @__w.Write("  357.92\" /></g>\r\n    \t\t\t\t<g id=\"Graph_Sol2Net_05h\" transform=\"translate(-335,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 231 "EnergyFlow.aspx"
@__w.Write(GraphSol2Net[4]); 
            
            #line default
            #line hidden
            @__w.Write("  357.92\" /></g>\r\n    \t\t\t\t<g id=\"Graph_Sol2Net_06h\" transform=\"translate(-330,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 232 "EnergyFlow.aspx"
@__w.Write(GraphSol2Net[5]); 
            
            #line default
            #line hidden
            @__w.Write("  357.92\" /></g>\r\n    \t\t\t\t<g id=\"Graph_Sol2Net_07h\" transform=\"translate(-325,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 233 "EnergyFlow.aspx"
@__w.Write(GraphSol2Net[6]); 
            
            #line default
            #line hidden
            @__w.Write("  357.92\" /></g>\r\n    \t\t\t\t<g id=\"Graph_Sol2Net_08h\" transform=\"translate(-320,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 234 "EnergyFlow.aspx"
@__w.Write(GraphSol2Net[7]); 
            
            #line default
            #line hidden
            @__w.Write("  357.92\" /></g>\r\n    \t\t\t\t<g id=\"Graph_Sol2Net_09h\" transform=\"translate(-315,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 235 "EnergyFlow.aspx"
@__w.Write(GraphSol2Net[8]); 
            
            #line default
            #line hidden
            @__w.Write("  357.92\" /></g>\r\n    \t\t\t\t<g id=\"Graph_Sol2Net_10h\" transform=\"translate(-310,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 236 "EnergyFlow.aspx"
@__w.Write(GraphSol2Net[9]); 
            
            #line default
            #line hidden
            @__w.Write("  357.92\" /></g>\r\n    \t\t\t\t<g id=\"Graph_Sol2Net_11h\" transform=\"translate(-305,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 237 "EnergyFlow.aspx"
@__w.Write(GraphSol2Net[10]); 
            
            #line default
            #line hidden
            @__w.Write(" 357.92\" /></g>\r\n    \t\t\t\t<g id=\"Graph_Sol2Net_12h\" transform=\"translate(-300,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 238 "EnergyFlow.aspx"
@__w.Write(GraphSol2Net[11]); 
            
            #line default
            #line hidden
            // This resource slice ends the Sol2Net graph and opens the Sol2Home arrow.
            // ClassArrowSol2Home supplies its class.
            this.WriteUTF8ResourceString(@__w, 19173, 260, true);
            
            #line 239 "EnergyFlow.aspx"
@__w.Write(ClassArrowSol2Home); 
            
            #line default
            #line hidden
            // Unlike the arcs, the Sol2Home connector is a straight 207.47-unit line rotated 90
            // degrees, so it runs vertically.
            @__w.Write("\"/></g>\r\n    \t\t\t<g id=\"Path_Sol2Home\" transform=\"translate(367.645,146.773" +
                    ") rotate(90)\"><path d=\"M0 357.92 L207.47 357.92\" class=\"");
            
            #line 240 "EnergyFlow.aspx"
@__w.Write(ClassPathSol2Home); 
            
            #line default
            #line hidden
            @__w.Write("\"/></g>\r\n    \t\t\t<g id=\"Value_Sol2Home\" transform=\"translate(-60,-165)\"><te" +
                    "xt x=\"80\" y=\"349\" class=\"");
            
            #line 241 "EnergyFlow.aspx"
@__w.Write(ClassValueSol2Home); 
            
            #line default
            #line hidden
            @__w.Write("\">");
            
            #line 241 "EnergyFlow.aspx"
@__w.Write(ValueSol2Home); 
            
            #line default
            #line hidden
            @__w.Write("</text></g>\r\n    \t\t\t<g id=\"Graph_Sol2Home\" transform=\"translate(20,-135)\" c" +
                    "lass=\"");
            
            #line 245 "EnergyFlow.aspx"
@__w.Write(ClassGraphSol2Home); 
            
            #line default
            #line hidden
            @__w.Write("\">\r\n    \t\t\t   \t<desc>Parameter Lxx.x durch Wert +15...-15 ersetzen</desc>\r\n " +
                    "   \t\t\t   \t<g id=\"Graph_Sol2Home_01h\" transform=\"translate(-355,343) rotate(-90" +
                    ")\"><path d=\"M0 357.92 L");
            
            #line 247 "EnergyFlow.aspx"
@__w.Write(GraphSol2Home[0]); 
            
            #line default
            #line hidden
            @__w.Write("  357.92\" /></g>\r\n    \t\t\t   \t<g id=\"Graph_Sol2Home_02h\" transform=\"trans" +
                    "late(-350,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 248 "EnergyFlow.aspx"
@__w.Write(GraphSol2Home[1]); 
            
            #line default
            #line hidden
            @__w.Write("  357.92\" /></g>\r\n    \t\t\t\t<g id=\"Graph_Sol2Home_03h\" transform=\"translate(-345,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 249 "EnergyFlow.aspx"
@__w.Write(GraphSol2Home[2]); 
            
            #line default
            #line hidden
            @__w.Write("  357.92\" /></g>\r\n    \t\t\t\t<g id=\"Graph_Sol2Home_04h\" transform=\"translate(-340,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 250 "EnergyFlow.aspx"
@__w.Write(GraphSol2Home[3]); 
            
            #line default
            #line hidden
            @__w.Write("  357.92\" /></g>\r\n    \t\t\t\t<g id=\"Graph_Sol2Home_05h\" transform=\"translate(-335,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 251 "EnergyFlow.aspx"
@__w.Write(GraphSol2Home[4]); 
            
            #line default
            #line hidden
            @__w.Write("  357.92\" /></g>\r\n    \t\t\t\t<g id=\"Graph_Sol2Home_06h\" transform=\"translate(-330,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 252 "EnergyFlow.aspx"
@__w.Write(GraphSol2Home[5]); 
            
            #line default
            #line hidden
            @__w.Write("  357.92\" /></g>\r\n    \t\t\t\t<g id=\"Graph_Sol2Home_07h\" transform=\"translate(-325,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 253 "EnergyFlow.aspx"
@__w.Write(GraphSol2Home[6]); 
            
            #line default
            #line hidden
            @__w.Write("  357.92\" /></g>\r\n    \t\t\t\t<g id=\"Graph_Sol2Home_08h\" transform=\"translate(-320,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 254 "EnergyFlow.aspx"
@__w.Write(GraphSol2Home[7]); 
            
            #line default
            #line hidden
            @__w.Write("  357.92\" /></g>\r\n    \t\t\t\t<g id=\"Graph_Sol2Home_09h\" transform=\"translate(-315,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 255 "EnergyFlow.aspx"
@__w.Write(GraphSol2Home[8]); 
            
            #line default
            #line hidden
            @__w.Write("  357.92\" /></g>\r\n    \t\t\t\t<g id=\"Graph_Sol2Home_10h\" transform=\"translate(-310,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 256 "EnergyFlow.aspx"
@__w.Write(GraphSol2Home[9]); 
            
            #line default
            #line hidden
            @__w.Write("  357.92\" /></g>\r\n    \t\t\t\t<g id=\"Graph_Sol2Home_11h\" transform=\"translate(-305,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 257 "EnergyFlow.aspx"
@__w.Write(GraphSol2Home[10]); 
            
            #line default
            #line hidden
            @__w.Write(" 357.92\" /></g>\r\n    \t\t\t\t<g id=\"Graph_Sol2Home_12h\" transform=\"translate(-300,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 258 "EnergyFlow.aspx"
@__w.Write(GraphSol2Home[11]); 
            
            #line default
            #line hidden
            // This resource slice ends the Sol2Home graph and leaves a class attribute open.
            // ClassArrowNet2Bat is written into it, and the following literal closes it.
            this.WriteUTF8ResourceString(@__w, 19433, 262, true);
            
            #line 259 "EnergyFlow.aspx"
@__w.Write(ClassArrowNet2Bat); 
            
            #line default
            #line hidden
            // A second arrow head for the battery and grid link, rotated -90 degrees, styled by
            // ClassArrowBat2Net. Both directions of that link therefore have their own arrow
            // class.
            @__w.Write("\"/></g>\r\n    \t\t\t<g id=\"Arrow_Bat2Net_2Net\" transform=\"translate(-346.81,305" +
                    ".923) rotate(-90)\"><path d=\"M19.46 357.92 L9.61 348.07 L0 357.69\" class=\"");
            
            #line 260 "EnergyFlow.aspx"
@__w.Write(ClassArrowBat2Net); 
            
            #line default
            #line hidden
            // The Bat2Net link is drawn as two straight segments, Path1 and Path2. Both take
            // ClassPathBat2Net, so one member controls the style of the whole line.
            @__w.Write("\"/></g>\r\n    \t\t\t<g id=\"Path1_Bat2Net\" transform=\"translate(1.26188,-61.607" +
                    "8)\"><path d=\"M0 357.92 L94.96 357.92\" class=\"");
            
            #line 261 "EnergyFlow.aspx"
@__w.Write(ClassPathBat2Net); 
            
            #line default
            #line hidden
            // The second segment starts at x 116.986 and spans 89.61 units. The gap between the
            // two segments is fixed here, not computed.
            @__w.Write("\"/></g>\r\n    \t\t\t<g id=\"Path2_Bat2Net\" transform=\"translate(116.986,-61.8364" +
                    ")\"><path d=\"M0 357.92 L89.61 357.92\" class=\"");
            
            #line 262 "EnergyFlow.aspx"
@__w.Write(ClassPathBat2Net); 
            
            #line default
            #line hidden
            @__w.Write("\"/></g>\r\n    \t\t\t<g id=\"Value_Bat2Net\" transform=\"translate(-70,-20)\"><text" +
                    " x=\"80\" y=\"349\" class=\"");
            
            #line 263 "EnergyFlow.aspx"
@__w.Write(ClassValueBat2Net); 
            
            #line default
            #line hidden
            @__w.Write("\">");
            
            #line 263 "EnergyFlow.aspx"
@__w.Write(ValueBat2Net); 
            
            #line default
            #line hidden
            @__w.Write("</text></g>\r\n    \t\t\t<g id=\"Graph_Bat2Net\" transform=\"translate(10,05)\" clas" +
                    "s=\"");
            
            #line 267 "EnergyFlow.aspx"
@__w.Write(ClassGraphBat2Net); 
            
            #line default
            #line hidden
            @__w.Write("\">\r\n    \t\t\t   \t<desc>Parameter Lxx.x durch Wert +15...-15 ersetzen</desc>\r\n " +
                    "   \t\t\t   \t<g id=\"Graph_Bat2Net_01h\" transform=\"translate(-355,343) rotate(-90)" +
                    "\"><path d=\"M0 357.92 L");
            
            #line 269 "EnergyFlow.aspx"
@__w.Write(GraphBat2Net[0]); 
            
            #line default
            #line hidden
            @__w.Write("  357.92\"/></g>\r\n    \t\t\t   \t<g id=\"Graph_Bat2Net_02h\" transform=\"transl" +
                    "ate(-350,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 270 "EnergyFlow.aspx"
@__w.Write(GraphBat2Net[1]); 
            
            #line default
            #line hidden
            @__w.Write("  357.92\"/></g>\r\n    \t\t\t\t<g id=\"Graph_Bat2Net_03h\" transform=\"translate" +
                    "(-345,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 271 "EnergyFlow.aspx"
@__w.Write(GraphBat2Net[2]); 
            
            #line default
            #line hidden
            @__w.Write("  357.92\"/></g>\r\n    \t\t\t\t<g id=\"Graph_Bat2Net_04h\" transform=\"translate" +
                    "(-340,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 272 "EnergyFlow.aspx"
@__w.Write(GraphBat2Net[3]); 
            
            #line default
            #line hidden
            @__w.Write("  357.92\"/></g>\r\n    \t\t\t\t<g id=\"Graph_Bat2Net_05h\" transform=\"translate" +
                    "(-335,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 273 "EnergyFlow.aspx"
@__w.Write(GraphBat2Net[4]); 
            
            #line default
            #line hidden
            @__w.Write("  357.92\"/></g>\r\n    \t\t\t\t<g id=\"Graph_Bat2Net_06h\" transform=\"translate" +
                    "(-330,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 274 "EnergyFlow.aspx"
@__w.Write(GraphBat2Net[5]); 
            
            #line default
            #line hidden
            @__w.Write("  357.92\"/></g>\r\n    \t\t\t\t<g id=\"Graph_Bat2Net_07h\" transform=\"translate" +
                    "(-325,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 275 "EnergyFlow.aspx"
@__w.Write(GraphBat2Net[6]); 
            
            #line default
            #line hidden
            @__w.Write("  357.92\"/></g>\r\n    \t\t\t\t<g id=\"Graph_Bat2Net_08h\" transform=\"translate" +
                    "(-320,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 276 "EnergyFlow.aspx"
@__w.Write(GraphBat2Net[7]); 
            
            #line default
            #line hidden
            @__w.Write("  357.92\"/></g>\r\n    \t\t\t\t<g id=\"Graph_Bat2Net_09h\" transform=\"translate" +
                    "(-315,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 277 "EnergyFlow.aspx"
@__w.Write(GraphBat2Net[8]); 
            
            #line default
            #line hidden
            @__w.Write("  357.92\"/></g>\r\n    \t\t\t\t<g id=\"Graph_Bat2Net_10h\" transform=\"translate" +
                    "(-310,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 278 "EnergyFlow.aspx"
@__w.Write(GraphBat2Net[9]); 
            
            #line default
            #line hidden
            @__w.Write("  357.92\"/></g>\r\n    \t\t\t\t<g id=\"Graph_Bat2Net_11h\" transform=\"translate" +
                    "(-305,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 279 "EnergyFlow.aspx"
@__w.Write(GraphBat2Net[10]); 
            
            #line default
            #line hidden
            @__w.Write(" 357.92\"/></g>\r\n    \t\t\t\t<g id=\"Graph_Bat2Net_12h\" transform=\"translate" +
                    "(-300,343) rotate(-90)\"><path d=\"M0 357.92 L");
            
            #line 280 "EnergyFlow.aspx"
@__w.Write(GraphBat2Net[11]); 
            
            #line default
            #line hidden
            // Closes the last graph, its flow group, the enclosing groups, the SVG and the
            // wrapping div. The nesting closed here was opened in the resource slices, so changes
            // to either must be kept in step.
            @__w.Write(" 357.92\"/></g>\r\n    \t\t\t</g>\r\n    \t\t</g>\r\n    \t</g>\r\n    </svg>\r\n\t\r\n" +
                    "\t</div>\r\n");
        }
        
        /// <summary>
        /// Sets up the page itself: the master page file, the culture, the two content templates
        /// keyed by placeholder name, and a trailing literal. The templates only store build
        /// delegates; their controls are created when the master page instantiates them.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlTree(panels_computer_assistants_energy_energyflow_aspx @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            
            #line 1 "EnergyFlow.aspx"
            // The master page file is assigned before the templates are registered, so the
            // templates are matched against the placeholders of Bootstrap.master.
            @__ctrl.MasterPageFile = "~/MasterPages/Bootstrap.master";
            
            #line default
            #line hidden
            
            #line 1 "Bootstrap.master"
            // InitializeCulture runs while the tree is being built and before the content
            // templates are registered. Culture settings made there are therefore in effect before
            // any content is created.
            this.InitializeCulture();
            
            #line default
            #line hidden
            
            #line 3 "Bootstrap.master"
            System.Web.UI.ITemplate @__template = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControlContent1));
            
            #line default
            #line hidden
            
            #line 3 "Bootstrap.master"
            // "head" must match a placeholder ID in the master page; a name that matches no
            // placeholder leaves that content without a place to render.
            this.AddContentTemplate("head", @__template);
            
            #line default
            #line hidden
            
            #line 24 "EnergyFlow.aspx"
            System.Web.UI.ITemplate @__template2 = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControlContent));
            
            #line default
            #line hidden
            
            #line 24 "EnergyFlow.aspx"
            // Registers __BuildControlContent for "ContentPlaceHolder". This is what eventually
            // builds DivShowTitle, DivShowConfig, the update panel and the button.
            this.AddContentTemplate("ContentPlaceHolder", @__template2);
            
            #line default
            #line hidden
            
            #line 286 "EnergyFlow.aspx"
            // Adds only the whitespace that follows the last content block in the markup. Since
            // the page uses a master, its visible output comes from the templates, not from this
            // literal.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n"));
            
            #line default
            #line hidden
        }
        
        /// <summary>
        /// Runs the page's setup in a fixed order: base initialization, string resource
        /// installation, tree build, dependency registration, and request validation.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            // Installs the shared resource before the tree is built. Resource-based literals and
            // WriteUTF8ResourceString calls need it, and running them without it would fail.
            this.SetStringResourcePointer(panels_computer_assistants_energy_energyflow_aspx.@__stringResource, 0);
            // The page passes itself as the root, so the master page file, the culture and the
            // content templates are applied to this instance.
            this.@__BuildControlTree(this);
            // Attaches the wrapped dependency list the first constructor prepared to this
            // instance. All instances share the same static object.
            this.AddWrappedFileDependencies(panels_computer_assistants_energy_energyflow_aspx.@__fileDependencies);
            // Turns on ASP.NET request validation, so form, query string and cookie values are
            // checked when they are first read.
            this.Request.ValidateInput();
        }
        
        /// <summary>
        /// Returns a fixed constant that is the same for every instance of this page class and does
        /// not depend on instance state.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public override int GetTypeHashCode() {
            return -368706130;
        }
        
        /// <summary>
        /// Entry point for IHttpHandler. It only delegates to the base page, which runs the page
        /// life cycle, including FrameworkInitialize, for this request.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public override void ProcessRequest(System.Web.HttpContext context) {
            base.ProcessRequest(context);
        }
    }
}
