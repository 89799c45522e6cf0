/*
 * Builds and renders the energy monitor page as an HTTP handler that takes its event handlers and
 * control fields from Panels_Computer_Assistants_Energy_EnergyMonitor and sits inside the
 * Bootstrap master page. FrameworkInitialize points each instance at a string resource that is
 * loaded once per type, then registers content templates for the master's "head" and
 * "ContentPlaceHolder" placeholders. When the second template is instantiated,
 * __BuildControlContent creates 23 server controls in a fixed order and installs __RenderContent,
 * which writes them by position between literal markup and resource spans.
 */
namespace ASP {
    using System;
    using System.Globalization;
    using System.Linq;
    using System.Web;
    using System.Web.Caching;
    using System.Web.Profile;
    using System.Web.Security;
    using System.Web.SessionState;
    using System.Web.UI;
    using System.Web.UI.HtmlControls;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;
    
    
    #line 1 "C:\inetpub\dev\MivoLio\MivoLio\Panels\Computer\Assistants\Energy\EnergyMonitor.aspx"
    /// <summary>
    /// Request handler for the page. The IHttpHandler entry point is ProcessRequest, which hands
    /// the whole page life cycle to the base Page, and that in turn calls FrameworkInitialize
    /// below. Control fields such as ListBoxDashboard and handlers such as ButtonSave_OnClick are
    /// not declared here, so they are inherited from the base type this class extends.
    /// </summary>
    [System.Runtime.CompilerServices.CompilerGlobalScopeAttribute()]
    public class panels_computer_assistants_energy_energymonitor_aspx : global::Panels_Computer_Assistants_Energy_EnergyMonitor, System.Web.IHttpHandler {
        /// <summary>
        /// Set to true once the constructor has filled the two static fields below. Later instances
        /// test it and skip the loading step, so all instances share one string resource and one
        /// dependency list.
        /// </summary>
        private static bool @__initialized;
        
        /// <summary>
        /// String resource read by the first constructor pass. FrameworkInitialize hands it to the
        /// page before any control is built, because resource-based literals and
        /// WriteUTF8ResourceString read their markup from it by offset and length.
        /// </summary>
        private static object @__stringResource;
        
        /// <summary>
        /// Wrapped form of the 14 dependency paths, built once and then added to every request in
        /// FrameworkInitialize.
        /// </summary>
        private static object @__fileDependencies;
        
        /// <summary>
        /// Sets the page's app-relative path on every instance. Only while __initialized is false
        /// does it also load the string resource and build the dependency list, so construction
        /// after the first pass costs one assignment and one flag test.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public panels_computer_assistants_energy_energymonitor_aspx() {
            string[] dependencies;
            // Set before anything else so that later path resolution for this instance, such as
            // ResolveUrl calls during rendering, is relative to this page's folder.
            this.AppRelativeVirtualPath = "~/Panels/Computer/Assistants/Energy/EnergyMonitor.aspx";
            // Only the first pass through here does the loading work. Nothing in this class locks
            // around the check, so the loading step writes only values that are the same for every
            // instance of this type.
            if ((global::ASP.panels_computer_assistants_energy_energymonitor_aspx.@__initialized == false)) {
                // Must run before FrameworkInitialize, which passes this value to
                // SetStringResourcePointer. If it were still null there, resource-based literals
                // could not produce their markup.
                global::ASP.panels_computer_assistants_energy_energymonitor_aspx.@__stringResource = this.ReadStringResource();
                // The array size must match the number of indices filled below, 0 through 13.
                // Adding a path means raising this count, or the new index goes out of range.
                dependencies = new string[14];
                // The list mixes markup files with their code files (.ascx and .ascx.cs, .master
                // and .master.cs, .aspx and .aspx.cs), covering the master page, the user controls
                // used here and the nested AnimatedListElement control. Every entry is an
                // app-relative "~/" path.
                dependencies[0] = "~/MasterPages/Bootstrap.master.cs";
                #line 4 "C:\inetpub\dev\MivoLio\MivoLio\Panels\Computer\Assistants\Energy\EnergyMonitor.aspx"
                dependencies[1] = "~/UserControls/AnimatedListElements.ascx";
                #line default
                #line hidden
                #line 1 "C:\inetpub\dev\MivoLio\MivoLio\UserControls\Button.ascx.cs"
                dependencies[2] = "~/UserControls/Button.ascx.cs";
                #line default
                #line hidden
                #line 3 "C:\inetpub\dev\MivoLio\MivoLio\UserControls\Button.ascx"
                dependencies[3] = "~/UserControls/Button.ascx";
                #line default
                #line hidden
                dependencies[4] = "~/Panels/Computer/Assistants/Energy/EnergyMonitor.aspx";
                #line 5 "C:\inetpub\dev\MivoLio\MivoLio\UserControls\AnimatedListElements.ascx"
                dependencies[5] = "~/UserControls/AnimatedListElement.ascx";
                #line default
                #line hidden
                dependencies[6] = "~/UserControls/GraphControl.ascx.cs";
                #line 21 "C:\inetpub\dev\MivoLio\MivoLio\Panels\Computer\Assistants\Energy\EnergyMonitor.aspx"
                dependencies[7] = "~/Panels/Computer/PopUps/PopUpOneTextBox.ascx";
                #line default
                #line hidden
                #line 1 "C:\inetpub\dev\MivoLio\MivoLio\Panels\Computer\PopUps\PopUpOneTextBox.ascx.cs"
                dependencies[8] = "~/Panels/Computer/PopUps/PopUpOneTextBox.ascx.cs";
                #line default
                #line hidden
                #line 1 "C:\inetpub\dev\MivoLio\MivoLio\MasterPages\Bootstrap.master"
                dependencies[9] = "~/MasterPages/Bootstrap.master";
                #line default
                #line hidden
                #line 1 "C:\inetpub\dev\MivoLio\MivoLio\UserControls\AnimatedListElements.ascx.cs"
                dependencies[10] = "~/UserControls/AnimatedListElements.ascx.cs";
                #line default
                #line hidden
                #line 1 "C:\inetpub\dev\MivoLio\MivoLio\UserControls\AnimatedListElement.ascx.cs"
                dependencies[11] = "~/UserControls/AnimatedListElement.ascx.cs";
                #line default
                #line hidden
                #line 1 "C:\inetpub\dev\MivoLio\MivoLio\UserControls\GraphControl.ascx"
                dependencies[12] = "~/UserControls/GraphControl.ascx";
                #line default
                #line hidden
                dependencies[13] = "~/Panels/Computer/Assistants/Energy/EnergyMonitor.aspx.cs";
                // The list is wrapped once and stored in a static field. FrameworkInitialize then
                // adds the same object on each request instead of wrapping the paths again.
                global::ASP.panels_computer_assistants_energy_energymonitor_aspx.@__fileDependencies = this.GetWrappedFileDependencies(dependencies);
                // Set last, after both static fields hold their values. An instance that sees true
                // can then rely on both fields being filled.
                global::ASP.panels_computer_assistants_energy_energymonitor_aspx.@__initialized = true;
            }
        }
        
        /// <summary>
        /// Fills the master page's "head" placeholder. Its whole content is a single literal
        /// control, cut from the shared string resource rather than kept as a C# string.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlContent1(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            #line 19 "C:\inetpub\dev\MivoLio\MivoLio\MasterPages\Bootstrap.master"
            // The first two arguments choose a span of the resource by offset and length. The
            // final flag tells the page framework whether that span is ASCII only. The span ends
            // at 19695 + 949 = 20644, which is exactly where the first span written by
            // __RenderContent starts.
            @__parser.AddParsedSubObject(this.CreateResourceBasedLiteralControl(19695, 949, true));
            
            #line default
            #line hidden
        }

        /// <summary>
        /// Creates the HiddenFieldCurrentDashboard control, stores it in the inherited field and
        /// gives it a fixed client id. The nine other hidden-field builders that follow repeat this
        /// pattern and differ only in the field they set and the ID they use.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.HiddenField @__BuildControlHiddenFieldCurrentDashboard() {
            System.Web.UI.WebControls.HiddenField @__ctrl;
            #line 5 "C:\inetpub\dev\MivoLio\MivoLio\Panels\Computer\Assistants\Energy\EnergyMonitor.aspx"
            // When the static WebObjectActivator is set, it supplies the instance through
            // GetService, and the cast then requires that the object returned is a HiddenField.
            // When it is null, the control is created directly with new. All builders in this
            // class except the one for DivShowTitle choose their instance this way.
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.HiddenField)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.HiddenField))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.HiddenField();
            }
            #line default
            #line hidden
            // Assigned before any properties are set, so code in the base class reaches this exact
            // instance through the field after the template has been instantiated.
            this.HiddenFieldCurrentDashboard = @__ctrl;
            @__ctrl.TemplateControl = this;
            // The server ID must keep matching the field name and any client script that looks the
            // element up by this name.
            @__ctrl.ID = "HiddenFieldCurrentDashboard";
            // Static mode makes the rendered id equal to the ID above, whatever naming containers
            // the content placeholder adds. Client script can then find the element by this exact
            // id.
            @__ctrl.ClientIDMode = System.Web.UI.ClientIDMode.Static;
            return @__ctrl;
        }
        
        /// <summary>
        /// Same pattern for HiddenFieldCurrentTimeSpan: a static client id and no other properties
        /// set, so its value comes from code or from posted form data.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.HiddenField @__BuildControlHiddenFieldCurrentTimeSpan() {
            System.Web.UI.WebControls.HiddenField @__ctrl;
            #line 6 "C:\inetpub\dev\MivoLio\MivoLio\Panels\Computer\Assistants\Energy\EnergyMonitor.aspx"
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.HiddenField)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.HiddenField))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.HiddenField();
            }
            #line default
            #line hidden
            this.HiddenFieldCurrentTimeSpan = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "HiddenFieldCurrentTimeSpan";
            @__ctrl.ClientIDMode = System.Web.UI.ClientIDMode.Static;
            return @__ctrl;
        }
        
        /// <summary>
        /// First of four aggregate hidden fields, numbered 0 to 3. They differ only in field and
        /// ID, and each has a static client id.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.HiddenField @__BuildControlHiddenFieldBtnGroupAggregate0() {
            System.Web.UI.WebControls.HiddenField @__ctrl;
            #line 7 "C:\inetpub\dev\MivoLio\MivoLio\Panels\Computer\Assistants\Energy\EnergyMonitor.aspx"
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.HiddenField)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.HiddenField))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.HiddenField();
            }
            #line default
            #line hidden
            this.HiddenFieldBtnGroupAggregate0 = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "HiddenFieldBtnGroupAggregate0";
            @__ctrl.ClientIDMode = System.Web.UI.ClientIDMode.Static;
            return @__ctrl;
        }
        
        /// <summary>
        /// Aggregate hidden field 1. Its builder is identical to number 0 except for the field and
        /// the ID.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.HiddenField @__BuildControlHiddenFieldBtnGroupAggregate1() {
            System.Web.UI.WebControls.HiddenField @__ctrl;
            #line 8 "C:\inetpub\dev\MivoLio\MivoLio\Panels\Computer\Assistants\Energy\EnergyMonitor.aspx"
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.HiddenField)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.HiddenField))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.HiddenField();
            }
            #line default
            #line hidden
            this.HiddenFieldBtnGroupAggregate1 = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "HiddenFieldBtnGroupAggregate1";
            @__ctrl.ClientIDMode = System.Web.UI.ClientIDMode.Static;
            return @__ctrl;
        }
        
        /// <summary>
        /// Aggregate hidden field 2. Its builder is identical to the others except for the field
        /// and the ID.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.HiddenField @__BuildControlHiddenFieldBtnGroupAggregate2() {
            System.Web.UI.WebControls.HiddenField @__ctrl;
            #line 9 "C:\inetpub\dev\MivoLio\MivoLio\Panels\Computer\Assistants\Energy\EnergyMonitor.aspx"
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.HiddenField)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.HiddenField))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.HiddenField();
            }
            #line default
            #line hidden
            this.HiddenFieldBtnGroupAggregate2 = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "HiddenFieldBtnGroupAggregate2";
            @__ctrl.ClientIDMode = System.Web.UI.ClientIDMode.Static;
            return @__ctrl;
        }
        
        /// <summary>
        /// Aggregate hidden field 3, the last of the aggregate group. It is added to the container
        /// at position 5.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.HiddenField @__BuildControlHiddenFieldBtnGroupAggregate3() {
            System.Web.UI.WebControls.HiddenField @__ctrl;
            #line 10 "C:\inetpub\dev\MivoLio\MivoLio\Panels\Computer\Assistants\Energy\EnergyMonitor.aspx"
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.HiddenField)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.HiddenField))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.HiddenField();
            }
            #line default
            #line hidden
            this.HiddenFieldBtnGroupAggregate3 = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "HiddenFieldBtnGroupAggregate3";
            @__ctrl.ClientIDMode = System.Web.UI.ClientIDMode.Static;
            return @__ctrl;
        }
        
        /// <summary>
        /// First of four offset hidden fields, numbered 0 to 3. They follow the same pattern as the
        /// aggregate group, and each has a static client id.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.HiddenField @__BuildControlHiddenFieldOffset0() {
            System.Web.UI.WebControls.HiddenField @__ctrl;
            #line 11 "C:\inetpub\dev\MivoLio\MivoLio\Panels\Computer\Assistants\Energy\EnergyMonitor.aspx"
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.HiddenField)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.HiddenField))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.HiddenField();
            }
            #line default
            #line hidden
            this.HiddenFieldOffset0 = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "HiddenFieldOffset0";
            @__ctrl.ClientIDMode = System.Web.UI.ClientIDMode.Static;
            return @__ctrl;
        }
        
        /// <summary>
        /// Offset hidden field 1. Apart from the field and the ID it is built the same way as the
        /// other offset fields.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.HiddenField @__BuildControlHiddenFieldOffset1() {
            System.Web.UI.WebControls.HiddenField @__ctrl;
            #line 12 "C:\inetpub\dev\MivoLio\MivoLio\Panels\Computer\Assistants\Energy\EnergyMonitor.aspx"
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.HiddenField)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.HiddenField))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.HiddenField();
            }
            #line default
            #line hidden
            this.HiddenFieldOffset1 = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "HiddenFieldOffset1";
            @__ctrl.ClientIDMode = System.Web.UI.ClientIDMode.Static;
            return @__ctrl;
        }
        
        /// <summary>
        /// Offset hidden field 2. Apart from the field and the ID it is built the same way as the
        /// other offset fields.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.HiddenField @__BuildControlHiddenFieldOffset2() {
            System.Web.UI.WebControls.HiddenField @__ctrl;
            #line 13 "C:\inetpub\dev\MivoLio\MivoLio\Panels\Computer\Assistants\Energy\EnergyMonitor.aspx"
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.HiddenField)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.HiddenField))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.HiddenField();
            }
            #line default
            #line hidden
            this.HiddenFieldOffset2 = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "HiddenFieldOffset2";
            @__ctrl.ClientIDMode = System.Web.UI.ClientIDMode.Static;
            return @__ctrl;
        }
        
        /// <summary>
        /// Offset hidden field 3. It is added at position 9 and is the last hidden field that
        /// __RenderContent writes.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.HiddenField @__BuildControlHiddenFieldOffset3() {
            System.Web.UI.WebControls.HiddenField @__ctrl;
            #line 14 "C:\inetpub\dev\MivoLio\MivoLio\Panels\Computer\Assistants\Energy\EnergyMonitor.aspx"
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.HiddenField)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.HiddenField))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.HiddenField();
            }
            #line default
            #line hidden
            this.HiddenFieldOffset3 = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "HiddenFieldOffset3";
            @__ctrl.ClientIDMode = System.Web.UI.ClientIDMode.Static;
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the title label shown inside DivShowTitle. It gets no ID and is not stored in a
        /// field, so code cannot reach it by name, and the framework gives it an automatic ID when
        /// one is needed.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label @__BuildControl__control2() {
            System.Web.UI.WebControls.Label @__ctrl;
            #line 16 "C:\inetpub\dev\MivoLio\MivoLio\Panels\Computer\Assistants\Energy\EnergyMonitor.aspx"
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            #line default
            #line hidden
            // The skin is applied before the attribute and text below are set, so values set here
            // take precedence over the skin's values for the same properties.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "font-20 mb-3");
            // The caption text is fixed here and not read from a resource, unlike the popup's
            // Description.
            @__ctrl.Text = "Energie Diagramme";
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the title block as a plain HTML div with a server-side ID. Unlike the other
        /// builders it always uses new and never asks the activator.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlDivShowTitle() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            // The tag name passed to the constructor decides the rendered element, here a div.
            @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.DivShowTitle = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "DivShowTitle";
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            #line 17 "C:\inetpub\dev\MivoLio\MivoLio\Panels\Computer\Assistants\Energy\EnergyMonitor.aspx"
            // DivShowTitle has no render delegate, so its children render in the order they are
            // added: this opening markup, then the label, then the closing markup.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        <div class=\"w-100 inline-center\">\r\n            "));
            #line default
            #line hidden
            // The label is created by its own builder and placed between the two literal pieces,
            // so it renders inside the inner centred div.
            System.Web.UI.WebControls.Label @__ctrl1 = this.@__BuildControl__control2();
            @__parser.AddParsedSubObject(@__ctrl1);
            #line 18 "C:\inetpub\dev\MivoLio\MivoLio\Panels\Computer\Assistants\Energy\EnergyMonitor.aspx"
            // This literal closes the inner div and adds a thin gradient rule and a spacer. A
            // string split like this across lines is still one literal control.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            <div class=\"w-100\" style=\'background: -webkit-gradient(radial, 50" +
                    "% 50%, 0, 50% 50%, 550, from(#777), to(transparent)); height: 2px\'></div>\r\n   " +
                    "     </div>\r\n        <div class=\"clearMediumSpace\"></div>\r\n    "));
            #line default
            #line hidden
            // Returned to __BuildControlContent, which adds it at position 10 in the container.
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the PopUpNewDashboard user control, sets its title and description, and
        /// subscribes the inherited save handler. Saving in the popup then runs
        /// PopUpNewDashboard_OnEventSaveClicked on this page.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.panels_computer_popups_popuponetextbox_ascx @__BuildControlPopUpNewDashboard() {
            global::ASP.panels_computer_popups_popuponetextbox_ascx @__ctrl;
            #line 21 "C:\inetpub\dev\MivoLio\MivoLio\Panels\Computer\Assistants\Energy\EnergyMonitor.aspx"
            // The activator path must return the compiled popup type, because the cast accepts
            // nothing else.
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::ASP.panels_computer_popups_popuponetextbox_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.panels_computer_popups_popuponetextbox_ascx))));
            }
            else {
                @__ctrl = new global::ASP.panels_computer_popups_popuponetextbox_ascx();
            }
            #line default
            #line hidden
            // The field is assigned before InitializeAsUserControl, so base-class code sees the
            // same instance that is set up here.
            this.PopUpNewDashboard = @__ctrl;
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            // The ID is set after InitializeAsUserControl, and the properties that follow are set
            // through casts to the popup's base type, where those members are declared. The
            // Description comes from global resource class "Resource", key "DESCRIPTION", and
            // Convert.ToString turns a missing entry (null) into an empty string instead of
            // throwing.
            @__ctrl.ID = "PopUpNewDashboard";
            ((global::Panels_Computer_PopUps_PopUpOneTextBox)(@__ctrl)).Title = "Dashboard";
            ((global::Panels_Computer_PopUps_PopUpOneTextBox)(@__ctrl)).Description = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "DESCRIPTION"), System.Globalization.CultureInfo.CurrentCulture);
            ((global::Panels_Computer_PopUps_PopUpOneTextBox)(@__ctrl)).EventSaveClicked += this.PopUpNewDashboard_OnEventSaveClicked;
            // Added to the content container at position 11 by __BuildControlContent.
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the create-new button from the shared Button user control: a 32 by 32 control
        /// with the "tmi-plus" symbol, whose Click runs the inherited ButtonCreateNew_OnClick.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_button_ascx @__BuildControlButtonCreateNew() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            #line 22 "C:\inetpub\dev\MivoLio\MivoLio\Panels\Computer\Assistants\Energy\EnergyMonitor.aspx"
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            #line default
            #line hidden
            this.ButtonCreateNew = @__ctrl;
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            // Width, Height, Symbol and Click belong to UserControls_Button, so they are set
            // through a cast to that type after the ID is assigned.
            @__ctrl.ID = "ButtonCreateNew";
            ((global::UserControls_Button)(@__ctrl)).Symbol = "tmi-plus";
            ((global::UserControls_Button)(@__ctrl)).Width = 32;
            ((global::UserControls_Button)(@__ctrl)).Height = 32;
            ((global::UserControls_Button)(@__ctrl)).Click += this.ButtonCreateNew_OnClick;
            // Added at position 12, so __RenderContent writes it right after the first resource
            // span that follows the popup.
            return @__ctrl;
        }
        
        /// <summary>
        /// Same Button user control with the "tmi-disk" symbol, 32 by 32. Its Click runs the
        /// inherited ButtonSave_OnClick on postback.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_button_ascx @__BuildControlButtonSave() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            #line 23 "C:\inetpub\dev\MivoLio\MivoLio\Panels\Computer\Assistants\Energy\EnergyMonitor.aspx"
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            #line default
            #line hidden
            this.ButtonSave = @__ctrl;
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonSave";
            ((global::UserControls_Button)(@__ctrl)).Symbol = "tmi-disk";
            ((global::UserControls_Button)(@__ctrl)).Width = 32;
            ((global::UserControls_Button)(@__ctrl)).Height = 32;
            ((global::UserControls_Button)(@__ctrl)).Click += this.ButtonSave_OnClick;
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the dashboard selector. It is 170 by 32 pixels, shows one row, and posts back
        /// immediately when its selection changes.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListBox @__BuildControlListBoxDashboard() {
            System.Web.UI.WebControls.ListBox @__ctrl;
            #line 24 "C:\inetpub\dev\MivoLio\MivoLio\Panels\Computer\Assistants\Energy\EnergyMonitor.aspx"
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.ListBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.ListBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.ListBox();
            }
            #line default
            #line hidden
            this.ListBoxDashboard = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "ListBoxDashboard";
            // With Rows at 1 the list box renders with one visible row. Width and Height below
            // then fix its size in pixels.
            @__ctrl.Rows = 1;
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(170, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.Height = new System.Web.UI.WebControls.Unit(32, System.Web.UI.WebControls.UnitType.Pixel);
            // A static id lets client script read the selected dashboard directly by the id
            // ListBoxDashboard.
            @__ctrl.ClientIDMode = System.Web.UI.ClientIDMode.Static;
            // With AutoPostBack on, changing the selection submits the form right away, and on the
            // server SelectedIndexChanged then runs the inherited handler wired on the next line.
            @__ctrl.AutoPostBack = true;
            @__ctrl.SelectedIndexChanged += this.ListBoxDashboard_OnSelectedIndexChanged;
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the refresh button, 32 by 32 with the "tmi-refresh" symbol. It has no server
        /// Click handler. Its client click calls RefreshData and then returns false, which cancels
        /// the button's own submit, so a refresh never posts back from this button.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_button_ascx @__BuildControlButtonRefresh() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            #line 25 "C:\inetpub\dev\MivoLio\MivoLio\Panels\Computer\Assistants\Energy\EnergyMonitor.aspx"
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            #line default
            #line hidden
            this.ButtonRefresh = @__ctrl;
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonRefresh";
            ((global::UserControls_Button)(@__ctrl)).Symbol = "tmi-refresh";
            ((global::UserControls_Button)(@__ctrl)).Width = 32;
            ((global::UserControls_Button)(@__ctrl)).Height = 32;
            ((global::UserControls_Button)(@__ctrl)).OnClientClick = "RefreshData();return false;";
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the delete button, 32 by 32 with the "tmi-trash" symbol. Its Click runs the
        /// inherited ButtonDelete_OnClick on postback.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_button_ascx @__BuildControlButtonDelete() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            #line 26 "C:\inetpub\dev\MivoLio\MivoLio\Panels\Computer\Assistants\Energy\EnergyMonitor.aspx"
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            #line default
            #line hidden
            this.ButtonDelete = @__ctrl;
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonDelete";
            ((global::UserControls_Button)(@__ctrl)).Symbol = "tmi-trash";
            ((global::UserControls_Button)(@__ctrl)).Width = 32;
            ((global::UserControls_Button)(@__ctrl)).Height = 32;
            ((global::UserControls_Button)(@__ctrl)).Click += this.ButtonDelete_OnClick;
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds TextBoxMeteoDate with a static client id and the page skin. Nothing else is
        /// configured here, so its value comes from the user, client script or the base class.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.TextBox @__BuildControlTextBoxMeteoDate() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            #line 28 "C:\inetpub\dev\MivoLio\MivoLio\Panels\Computer\Assistants\Energy\EnergyMonitor.aspx"
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            #line default
            #line hidden
            this.TextBoxMeteoDate = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBoxMeteoDate";
            @__ctrl.ClientIDMode = System.Web.UI.ClientIDMode.Static;
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds TextBoxMeteoDateW3C in the same way. __RenderContent writes it right after
        /// opening a div styled display:none, so it starts out inside a hidden container and is
        /// read or filled by script rather than typed into.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.TextBox @__BuildControlTextBoxMeteoDateW3C() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            #line 29 "C:\inetpub\dev\MivoLio\MivoLio\Panels\Computer\Assistants\Energy\EnergyMonitor.aspx"
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            #line default
            #line hidden
            this.TextBoxMeteoDateW3C = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBoxMeteoDateW3C";
            @__ctrl.ClientIDMode = System.Web.UI.ClientIDMode.Static;
            return @__ctrl;
        }
        
        /// <summary>
        /// First of four meteo list boxes. Each shows one row, is 280 pixels wide and has a static
        /// client id. None sets AutoPostBack or an event handler, so their selections reach the
        /// server only when some other control posts the form.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListBox @__BuildControlListBoxMeteo0() {
            System.Web.UI.WebControls.ListBox @__ctrl;
            #line 40 "C:\inetpub\dev\MivoLio\MivoLio\Panels\Computer\Assistants\Energy\EnergyMonitor.aspx"
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.ListBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.ListBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.ListBox();
            }
            #line default
            #line hidden
            this.ListBoxMeteo0 = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "ListBoxMeteo0";
            @__ctrl.Rows = 1;
            @__ctrl.ClientIDMode = System.Web.UI.ClientIDMode.Static;
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(280, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// Meteo list box 1. It is configured the same way as list box 0 and added at position 20.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListBox @__BuildControlListBoxMeteo1() {
            System.Web.UI.WebControls.ListBox @__ctrl;
            #line 41 "C:\inetpub\dev\MivoLio\MivoLio\Panels\Computer\Assistants\Energy\EnergyMonitor.aspx"
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.ListBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.ListBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.ListBox();
            }
            #line default
            #line hidden
            this.ListBoxMeteo1 = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "ListBoxMeteo1";
            @__ctrl.Rows = 1;
            @__ctrl.ClientIDMode = System.Web.UI.ClientIDMode.Static;
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(280, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// Meteo list box 2. It is configured the same way as the others and added at position 21.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListBox @__BuildControlListBoxMeteo2() {
            System.Web.UI.WebControls.ListBox @__ctrl;
            #line 45 "C:\inetpub\dev\MivoLio\MivoLio\Panels\Computer\Assistants\Energy\EnergyMonitor.aspx"
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.ListBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.ListBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.ListBox();
            }
            #line default
            #line hidden
            this.ListBoxMeteo2 = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "ListBoxMeteo2";
            @__ctrl.Rows = 1;
            @__ctrl.ClientIDMode = System.Web.UI.ClientIDMode.Static;
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(280, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// Meteo list box 3, the last control added. __RenderContent writes it at position 22,
        /// followed by the resource spans and resolved URLs that finish the page.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.ListBox @__BuildControlListBoxMeteo3() {
            System.Web.UI.WebControls.ListBox @__ctrl;
            #line 46 "C:\inetpub\dev\MivoLio\MivoLio\Panels\Computer\Assistants\Energy\EnergyMonitor.aspx"
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.ListBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.ListBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.ListBox();
            }
            #line default
            #line hidden
            this.ListBoxMeteo3 = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "ListBoxMeteo3";
            @__ctrl.Rows = 1;
            @__ctrl.ClientIDMode = System.Web.UI.ClientIDMode.Static;
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(280, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// Fills the "ContentPlaceHolder" content. It adds the 23 controls from their builders in a
        /// fixed order and then replaces normal child rendering with __RenderContent. No literal
        /// controls are added here, so a control's position in this sequence is the index
        /// __RenderContent uses for it.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlContent(System.Web.UI.Control @__ctrl) {
            #line 3 "C:\inetpub\dev\MivoLio\MivoLio\Panels\Computer\Assistants\Energy\EnergyMonitor.aspx"
            // The container is filled through IParserAccessor, so each AddParsedSubObject call
            // appends one child in call order.
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            #line default
            #line hidden
            #line 5 "C:\inetpub\dev\MivoLio\MivoLio\Panels\Computer\Assistants\Energy\EnergyMonitor.aspx"
            // Positions 0 to 9 are the ten hidden fields: CurrentDashboard, CurrentTimeSpan, the
            // four aggregate fields, then the four offset fields.
            System.Web.UI.WebControls.HiddenField @__ctrl1 = this.@__BuildControlHiddenFieldCurrentDashboard();
            @__parser.AddParsedSubObject(@__ctrl1);
            #line default
            #line hidden
            #line 6 "C:\inetpub\dev\MivoLio\MivoLio\Panels\Computer\Assistants\Energy\EnergyMonitor.aspx"
            System.Web.UI.WebControls.HiddenField @__ctrl2 = this.@__BuildControlHiddenFieldCurrentTimeSpan();
            @__parser.AddParsedSubObject(@__ctrl2);
            #line default
            #line hidden
            #line 7 "C:\inetpub\dev\MivoLio\MivoLio\Panels\Computer\Assistants\Energy\EnergyMonitor.aspx"
            System.Web.UI.WebControls.HiddenField @__ctrl3 = this.@__BuildControlHiddenFieldBtnGroupAggregate0();
            @__parser.AddParsedSubObject(@__ctrl3);
            #line default
            #line hidden
            #line 8 "C:\inetpub\dev\MivoLio\MivoLio\Panels\Computer\Assistants\Energy\EnergyMonitor.aspx"
            System.Web.UI.WebControls.HiddenField @__ctrl4 = this.@__BuildControlHiddenFieldBtnGroupAggregate1();
            @__parser.AddParsedSubObject(@__ctrl4);
            #line default
            #line hidden
            #line 9 "C:\inetpub\dev\MivoLio\MivoLio\Panels\Computer\Assistants\Energy\EnergyMonitor.aspx"
            System.Web.UI.WebControls.HiddenField @__ctrl5 = this.@__BuildControlHiddenFieldBtnGroupAggregate2();
            @__parser.AddParsedSubObject(@__ctrl5);
            #line default
            #line hidden
            #line 10 "C:\inetpub\dev\MivoLio\MivoLio\Panels\Computer\Assistants\Energy\EnergyMonitor.aspx"
            System.Web.UI.WebControls.HiddenField @__ctrl6 = this.@__BuildControlHiddenFieldBtnGroupAggregate3();
            @__parser.AddParsedSubObject(@__ctrl6);
            #line default
            #line hidden
            #line 11 "C:\inetpub\dev\MivoLio\MivoLio\Panels\Computer\Assistants\Energy\EnergyMonitor.aspx"
            System.Web.UI.WebControls.HiddenField @__ctrl7 = this.@__BuildControlHiddenFieldOffset0();
            @__parser.AddParsedSubObject(@__ctrl7);
            #line default
            #line hidden
            #line 12 "C:\inetpub\dev\MivoLio\MivoLio\Panels\Computer\Assistants\Energy\EnergyMonitor.aspx"
            System.Web.UI.WebControls.HiddenField @__ctrl8 = this.@__BuildControlHiddenFieldOffset1();
            @__parser.AddParsedSubObject(@__ctrl8);
            #line default
            #line hidden
            #line 13 "C:\inetpub\dev\MivoLio\MivoLio\Panels\Computer\Assistants\Energy\EnergyMonitor.aspx"
            System.Web.UI.WebControls.HiddenField @__ctrl9 = this.@__BuildControlHiddenFieldOffset2();
            @__parser.AddParsedSubObject(@__ctrl9);
            #line default
            #line hidden
            #line 14 "C:\inetpub\dev\MivoLio\MivoLio\Panels\Computer\Assistants\Energy\EnergyMonitor.aspx"
            System.Web.UI.WebControls.HiddenField @__ctrl10 = this.@__BuildControlHiddenFieldOffset3();
            @__parser.AddParsedSubObject(@__ctrl10);
            #line default
            #line hidden
            #line 16 "C:\inetpub\dev\MivoLio\MivoLio\Panels\Computer\Assistants\Energy\EnergyMonitor.aspx"
            // Position 10 is the title div. Positions 11 to 16 follow: popup, create-new, save,
            // dashboard list, refresh and delete.
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl11 = this.@__BuildControlDivShowTitle();
            @__parser.AddParsedSubObject(@__ctrl11);
            #line default
            #line hidden
            #line 21 "C:\inetpub\dev\MivoLio\MivoLio\Panels\Computer\Assistants\Energy\EnergyMonitor.aspx"
            // Inserting, removing or reordering any of these calls shifts every later index.
            // __RenderContent would then write the wrong control at each hard-coded Controls[n]
            // position, or go past the end of the collection.
            global::ASP.panels_computer_popups_popuponetextbox_ascx @__ctrl12 = this.@__BuildControlPopUpNewDashboard();
            @__parser.AddParsedSubObject(@__ctrl12);
            #line default
            #line hidden
            #line 22 "C:\inetpub\dev\MivoLio\MivoLio\Panels\Computer\Assistants\Energy\EnergyMonitor.aspx"
            global::ASP.usercontrols_button_ascx @__ctrl13 = this.@__BuildControlButtonCreateNew();
            @__parser.AddParsedSubObject(@__ctrl13);
            #line default
            #line hidden
            #line 23 "C:\inetpub\dev\MivoLio\MivoLio\Panels\Computer\Assistants\Energy\EnergyMonitor.aspx"
            global::ASP.usercontrols_button_ascx @__ctrl14 = this.@__BuildControlButtonSave();
            @__parser.AddParsedSubObject(@__ctrl14);
            #line default
            #line hidden
            #line 24 "C:\inetpub\dev\MivoLio\MivoLio\Panels\Computer\Assistants\Energy\EnergyMonitor.aspx"
            System.Web.UI.WebControls.ListBox @__ctrl15 = this.@__BuildControlListBoxDashboard();
            @__parser.AddParsedSubObject(@__ctrl15);
            #line default
            #line hidden
            #line 25 "C:\inetpub\dev\MivoLio\MivoLio\Panels\Computer\Assistants\Energy\EnergyMonitor.aspx"
            global::ASP.usercontrols_button_ascx @__ctrl16 = this.@__BuildControlButtonRefresh();
            @__parser.AddParsedSubObject(@__ctrl16);
            #line default
            #line hidden
            #line 26 "C:\inetpub\dev\MivoLio\MivoLio\Panels\Computer\Assistants\Energy\EnergyMonitor.aspx"
            global::ASP.usercontrols_button_ascx @__ctrl17 = this.@__BuildControlButtonDelete();
            @__parser.AddParsedSubObject(@__ctrl17);
            #line default
            #line hidden
            #line 28 "C:\inetpub\dev\MivoLio\MivoLio\Panels\Computer\Assistants\Energy\EnergyMonitor.aspx"
            System.Web.UI.WebControls.TextBox @__ctrl18 = this.@__BuildControlTextBoxMeteoDate();
            @__parser.AddParsedSubObject(@__ctrl18);
            #line default
            #line hidden
            #line 29 "C:\inetpub\dev\MivoLio\MivoLio\Panels\Computer\Assistants\Energy\EnergyMonitor.aspx"
            System.Web.UI.WebControls.TextBox @__ctrl19 = this.@__BuildControlTextBoxMeteoDateW3C();
            @__parser.AddParsedSubObject(@__ctrl19);
            #line default
            #line hidden
            #line 40 "C:\inetpub\dev\MivoLio\MivoLio\Panels\Computer\Assistants\Energy\EnergyMonitor.aspx"
            // Positions 19 to 22 are the four meteo list boxes. Positions 17 and 18, just before,
            // are the two date text boxes.
            System.Web.UI.WebControls.ListBox @__ctrl20 = this.@__BuildControlListBoxMeteo0();
            @__parser.AddParsedSubObject(@__ctrl20);
            #line default
            #line hidden
            #line 41 "C:\inetpub\dev\MivoLio\MivoLio\Panels\Computer\Assistants\Energy\EnergyMonitor.aspx"
            System.Web.UI.WebControls.ListBox @__ctrl21 = this.@__BuildControlListBoxMeteo1();
            @__parser.AddParsedSubObject(@__ctrl21);
            #line default
            #line hidden
            #line 45 "C:\inetpub\dev\MivoLio\MivoLio\Panels\Computer\Assistants\Energy\EnergyMonitor.aspx"
            System.Web.UI.WebControls.ListBox @__ctrl22 = this.@__BuildControlListBoxMeteo2();
            @__parser.AddParsedSubObject(@__ctrl22);
            #line default
            #line hidden
            #line 46 "C:\inetpub\dev\MivoLio\MivoLio\Panels\Computer\Assistants\Energy\EnergyMonitor.aspx"
            System.Web.UI.WebControls.ListBox @__ctrl23 = this.@__BuildControlListBoxMeteo3();
            @__parser.AddParsedSubObject(@__ctrl23);
            #line default
            #line hidden
            // From here on, rendering the container runs __RenderContent instead of rendering the
            // children one after another. That is how markup held only in strings and resources
            // gets placed between the controls.
            @__ctrl.SetRenderMethodDelegate(new System.Web.UI.RenderMethod(this.@__RenderContent));
        }
        
        /// <summary>
        /// Writes the content placeholder's HTML. It alternates fixed markup with
        /// parameterContainer.Controls[n] for n from 0 to 22, in the order __BuildControlContent
        /// added them. The larger markup pieces come from the shared string resource: each
        /// WriteUTF8ResourceString call starts where the previous one ended, for example 20644 +
        /// 281 = 20925 and 20925 + 299 = 21224.
        /// </summary>
        private void @__RenderContent(System.Web.UI.HtmlTextWriter @__w, System.Web.UI.Control parameterContainer) {
            // Whitespace and plain tags are written straight from C# strings. Only the larger
            // markup blocks are read from the string resource.
            @__w.Write("\r\n\r\n    ");
            
            #line 5 "C:\inetpub\dev\MivoLio\MivoLio\Panels\Computer\Assistants\Energy\EnergyMonitor.aspx"
            // Index 0 is HiddenFieldCurrentDashboard. Each RenderControl call writes that
            // control's own HTML at this exact spot in the output.
            parameterContainer.Controls[0].RenderControl(@__w);
            
            #line default
            #line hidden
            @__w.Write("\r\n    ");
            
            #line 6 "C:\inetpub\dev\MivoLio\MivoLio\Panels\Computer\Assistants\Energy\EnergyMonitor.aspx"
            parameterContainer.Controls[1].RenderControl(@__w);
            
            #line default
            #line hidden
            @__w.Write("\r\n    ");
            
            #line 7 "C:\inetpub\dev\MivoLio\MivoLio\Panels\Computer\Assistants\Energy\EnergyMonitor.aspx"
            parameterContainer.Controls[2].RenderControl(@__w);
            
            #line default
            #line hidden
            @__w.Write("\r\n    ");
            
            #line 8 "C:\inetpub\dev\MivoLio\MivoLio\Panels\Computer\Assistants\Energy\EnergyMonitor.aspx"
            parameterContainer.Controls[3].RenderControl(@__w);
            
            #line default
            #line hidden
            @__w.Write("\r\n    ");
            
            #line 9 "C:\inetpub\dev\MivoLio\MivoLio\Panels\Computer\Assistants\Energy\EnergyMonitor.aspx"
            parameterContainer.Controls[4].RenderControl(@__w);
            
            #line default
            #line hidden
            @__w.Write("\r\n    ");
            
            #line 10 "C:\inetpub\dev\MivoLio\MivoLio\Panels\Computer\Assistants\Energy\EnergyMonitor.aspx"
            parameterContainer.Controls[5].RenderControl(@__w);
            
            #line default
            #line hidden
            @__w.Write("\r\n    ");
            
            #line 11 "C:\inetpub\dev\MivoLio\MivoLio\Panels\Computer\Assistants\Energy\EnergyMonitor.aspx"
            parameterContainer.Controls[6].RenderControl(@__w);
            
            #line default
            #line hidden
            @__w.Write("\r\n    ");
            
            #line 12 "C:\inetpub\dev\MivoLio\MivoLio\Panels\Computer\Assistants\Energy\EnergyMonitor.aspx"
            parameterContainer.Controls[7].RenderControl(@__w);
            
            #line default
            #line hidden
            @__w.Write("\r\n    ");
            
            #line 13 "C:\inetpub\dev\MivoLio\MivoLio\Panels\Computer\Assistants\Energy\EnergyMonitor.aspx"
            parameterContainer.Controls[8].RenderControl(@__w);
            
            #line default
            #line hidden
            @__w.Write("\r\n    ");
            
            #line 14 "C:\inetpub\dev\MivoLio\MivoLio\Panels\Computer\Assistants\Energy\EnergyMonitor.aspx"
            parameterContainer.Controls[9].RenderControl(@__w);
            
            #line default
            #line hidden
            // A spacer div is written between the last hidden field (index 9) and the title block
            // (index 10).
            @__w.Write("\r\n\r\n    <div class=\"clearMediumSpace\"></div>\r\n    \r\n    ");
            
            #line 16 "C:\inetpub\dev\MivoLio\MivoLio\Panels\Computer\Assistants\Energy\EnergyMonitor.aspx"
            parameterContainer.Controls[10].RenderControl(@__w);
            
            #line default
            #line hidden
            @__w.Write("\r\n\r\n    ");
            
            #line 21 "C:\inetpub\dev\MivoLio\MivoLio\Panels\Computer\Assistants\Energy\EnergyMonitor.aspx"
            parameterContainer.Controls[11].RenderControl(@__w);
            
            #line default
            #line hidden
            // A resource span written between the popup (index 11) and the create-new button
            // (index 12). Its content lives only in the resource, so the markup around these
            // buttons cannot be edited in this class.
            this.WriteUTF8ResourceString(@__w, 20644, 281, true);
            
            #line 22 "C:\inetpub\dev\MivoLio\MivoLio\Panels\Computer\Assistants\Energy\EnergyMonitor.aspx"
            parameterContainer.Controls[12].RenderControl(@__w);
            
            #line default
            #line hidden
            @__w.Write("\r\n            </div>\r\n            <div style=\"margin: 2px;\">\r\n                ");
            
            #line 23 "C:\inetpub\dev\MivoLio\MivoLio\Panels\Computer\Assistants\Energy\EnergyMonitor.aspx"
            parameterContainer.Controls[13].RenderControl(@__w);
            
            #line default
            #line hidden
            @__w.Write("\r\n            </div>\r\n            <div style=\"margin: 2px;\">\r\n                ");
            
            #line 24 "C:\inetpub\dev\MivoLio\MivoLio\Panels\Computer\Assistants\Energy\EnergyMonitor.aspx"
            parameterContainer.Controls[14].RenderControl(@__w);
            
            #line default
            #line hidden
            // The next resource span continues at 20644 + 281 + 299 = 20925 and separates the
            // dashboard list (index 14) from the refresh button (index 15).
            this.WriteUTF8ResourceString(@__w, 20925, 299, true);
            
            #line 25 "C:\inetpub\dev\MivoLio\MivoLio\Panels\Computer\Assistants\Energy\EnergyMonitor.aspx"
            parameterContainer.Controls[15].RenderControl(@__w);
            
            #line default
            #line hidden
            @__w.Write("\r\n            </div>\r\n            <div style=\"margin: 2px;\">\r\n                ");
            
            #line 26 "C:\inetpub\dev\MivoLio\MivoLio\Panels\Computer\Assistants\Energy\EnergyMonitor.aspx"
            parameterContainer.Controls[16].RenderControl(@__w);
            
            #line default
            #line hidden
            // After the delete button (index 16), this span opens the time-span radio buttons. The
            // value attributes are then filled from enum names between the literal pieces.
            this.WriteUTF8ResourceString(@__w, 21224, 423, true);
            // Each radio value is the enum member's name from DataTimeSpan, for example Day.
            // Renaming a member changes the value posted and read by script, while the visible
            // labels Tag, Woche, Monat and Jahr stay fixed in the markup.
            @__w.Write(HouseBaseData.Sensors.Meteo.HBMeteoHistoryAvro.DataTimeSpan.Day.ToString());
            @__w.Write("\" autocomplete=\"off\">Tag\r\n                </label>\r\n                <label class=\"b" +
                    "tn btn-default\">\r\n                    <input type=\"radio\" name=\"options\" valu" +
                    "e=\"");
            // The Week value is placed in the same way as Day. All the radio inputs share the name
            // "options", so the browser lets only one be selected at a time.
            @__w.Write(HouseBaseData.Sensors.Meteo.HBMeteoHistoryAvro.DataTimeSpan.Week.ToString());
            @__w.Write("\" autocomplete=\"off\">Woche\r\n                </label>\r\n                <label class=" +
                    "\"btn btn-default\">\r\n                    <input type=\"radio\" name=\"options\" val" +
                    "ue=\"");
            @__w.Write(HouseBaseData.Sensors.Meteo.HBMeteoHistoryAvro.DataTimeSpan.Month.ToString());
            @__w.Write("\" autocomplete=\"off\">Monat\r\n                </label>\r\n                <label class=" +
                    "\"btn btn-default\">\r\n                    <input type=\"radio\" name=\"options\" val" +
                    "ue=\"");
            @__w.Write(HouseBaseData.Sensors.Meteo.HBMeteoHistoryAvro.DataTimeSpan.Year.ToString());
            // Continues at 21224 + 423 = 21647, right after the Year value. This span holds the
            // markup that follows the last radio input.
            this.WriteUTF8ResourceString(@__w, 21647, 353, true);
            
            #line 27 "C:\inetpub\dev\MivoLio\MivoLio\Panels\Computer\Assistants\Energy\EnergyMonitor.aspx"
            parameterContainer.Controls[17].RenderControl(@__w);
            
            #line default
            #line hidden
            // Opens a div hidden by inline style just before TextBoxMeteoDateW3C (index 18) is
            // rendered.
            @__w.Write("\r\n                <div style=\"display: none\">\r\n                    ");
            
            #line 28 "C:\inetpub\dev\MivoLio\MivoLio\Panels\Computer\Assistants\Energy\EnergyMonitor.aspx"
            // Index 18 is TextBoxMeteoDateW3C. Index 17, written just above, is the visible
            // TextBoxMeteoDate.
            parameterContainer.Controls[18].RenderControl(@__w);
            
            #line default
            #line hidden
            this.WriteUTF8ResourceString(@__w, 22000, 504, true);
            
            #line 29 "C:\inetpub\dev\MivoLio\MivoLio\Panels\Computer\Assistants\Energy\EnergyMonitor.aspx"
            parameterContainer.Controls[19].RenderControl(@__w);
            
            #line default
            #line hidden
            // The spans here follow one another without gaps: 22504 + 1816 = 24320, then + 1812 =
            // 26132, then + 1814 = 27946. They separate the four meteo list boxes (indices 19 to
            // 22).
            this.WriteUTF8ResourceString(@__w, 22504, 1816, true);
            
            #line 40 "C:\inetpub\dev\MivoLio\MivoLio\Panels\Computer\Assistants\Energy\EnergyMonitor.aspx"
            parameterContainer.Controls[20].RenderControl(@__w);
            
            #line default
            #line hidden
            this.WriteUTF8ResourceString(@__w, 24320, 1812, true);
            
            #line 41 "C:\inetpub\dev\MivoLio\MivoLio\Panels\Computer\Assistants\Energy\EnergyMonitor.aspx"
            parameterContainer.Controls[21].RenderControl(@__w);
            
            #line default
            #line hidden
            this.WriteUTF8ResourceString(@__w, 26132, 1814, true);
            
            #line 45 "C:\inetpub\dev\MivoLio\MivoLio\Panels\Computer\Assistants\Energy\EnergyMonitor.aspx"
            parameterContainer.Controls[22].RenderControl(@__w);
            
            #line default
            #line hidden
            this.WriteUTF8ResourceString(@__w, 27946, 1971, true);
            
            #line 46 "C:\inetpub\dev\MivoLio\MivoLio\Panels\Computer\Assistants\Energy\EnergyMonitor.aspx"
            // ResolveUrl turns the "~" path into one that is correct under whatever application
            // root the site runs in. The image URL is then written straight into the surrounding
            // markup.
            @__w.Write(this.Page.ResolveUrl("~/Theme/Symbols/calendarSelected.png"));
            
            #line default
            #line hidden
            // This is the only span written with the final flag set to false. The page framework
            // uses that flag to mark spans that are not ASCII only, so the UTF-8 bytes are written
            // as they are stored.
            this.WriteUTF8ResourceString(@__w, 29917, 6818, false);
            
            #line 66 "C:\inetpub\dev\MivoLio\MivoLio\Panels\Computer\Assistants\Energy\EnergyMonitor.aspx"
            // Writes the resolved URL of the GetMeteoData endpoint on AjaxEnergy.aspx into the
            // page, between two resource spans, so client code calls it through a path that works
            // under any application root.
            @__w.Write(this.Page.ResolveUrl("~/Panels/Computer/Assistants/Energy/AjaxEnergy.aspx/GetMeteoData"));
            
            #line default
            #line hidden
            // The final span starts at 29917 + 6818 = 36735 and closes the markup. Any change to
            // the resource layout must keep these offsets and lengths matching.
            this.WriteUTF8ResourceString(@__w, 36735, 2223, true);
        }
        
        /// <summary>
        /// Sets up the page itself. It picks the master page, initializes culture, maps the two
        /// content placeholders to their builder methods, and adds one whitespace literal directly
        /// to the page.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlTree(panels_computer_assistants_energy_energymonitor_aspx @__ctrl) {
            // The master page file has to be assigned during initialization, before the master is
            // loaded, so it is set here before the content templates are registered.
            @__ctrl.MasterPageFile = "~/MasterPages/Bootstrap.master";
            // Called before any content is built, so culture-dependent work inside the builders,
            // such as the Convert.ToString with CurrentCulture for the popup description, uses the
            // culture chosen here.
            this.InitializeCulture();
            #line 19 "C:\inetpub\dev\MivoLio\MivoLio\MasterPages\Bootstrap.master"
            // The names "head" and "ContentPlaceHolder" must match the IDs of content placeholders
            // in the master page. The builders run only when the master instantiates these
            // templates, not here.
            this.AddContentTemplate("head", new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControlContent1)));
            #line default
            #line hidden
            #line 3 "C:\inetpub\dev\MivoLio\MivoLio\Panels\Computer\Assistants\Energy\EnergyMonitor.aspx"
            // __BuildControlContent creates all 23 server controls. The inherited fields such as
            // ListBoxDashboard stay unassigned until this template has been instantiated.
            this.AddContentTemplate("ContentPlaceHolder", new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControlContent)));
            #line default
            #line hidden
            #line 4 "C:\inetpub\dev\MivoLio\MivoLio\Panels\Computer\Assistants\Energy\EnergyMonitor.aspx"
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            #line default
            #line hidden
            #line 4 "C:\inetpub\dev\MivoLio\MivoLio\Panels\Computer\Assistants\Energy\EnergyMonitor.aspx"
            // This literal goes to the page's own control collection, outside both content
            // templates.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n"));
            #line default
            #line hidden
        }

        /// <summary>
        /// Page start-up for each request. The order matters: base setup first, then the resource
        /// pointer, then the control tree, then the file dependencies, and finally request
        /// validation.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            // The base implementation runs first so the page's own initialization is done before
            // this class adds controls to it.
            base.FrameworkInitialize();
            // Offset 0 points the page at the start of the shared resource. All offsets used by
            // CreateResourceBasedLiteralControl and WriteUTF8ResourceString count from there, so
            // this call must come before any control is built.
            base.SetStringResourcePointer(global::ASP.panels_computer_assistants_energy_energymonitor_aspx.@__stringResource, 0);
            // Builds the tree on this instance. Building it before the dependencies are added and
            // before validation means it does not depend on either step.
            this.@__BuildControlTree(this);
            // Adds the dependency list that was wrapped once in the constructor and is shared by
            // every instance of this type.
            this.AddWrappedFileDependencies(global::ASP.panels_computer_assistants_energy_energymonitor_aspx.@__fileDependencies);
            // Turns on request validation for this request. Form, query-string and cookie values
            // read from Request after this call are checked, including the posted values of the
            // hidden fields and text boxes.
            this.Request.ValidateInput();
        }

        /// <summary>
        /// Returns a fixed integer and computes nothing at run time. The page framework uses this
        /// value to identify the page type, so it only changes when the page's markup and control
        /// tree are built anew.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public override int GetTypeHashCode() {
            return -1649081640;
        }

        /// <summary>
        /// Makes this class the IHttpHandler for requests to the page. It adds nothing and hands
        /// the whole life cycle to the base Page, which calls FrameworkInitialize and then the
        /// usual page events.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public override void ProcessRequest(global::System.Web.HttpContext context) {
            base.ProcessRequest(context);
        }
    }
}
#pragma warning restore 1591
