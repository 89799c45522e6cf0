/*
 * Lists every processor record as a row on a configuration page and lets the user create a new one
 * by name. Page_Load calls SecurityHelper.CheckRight, then loads one ProcessorControl per record
 * into ProcessorsPlaceHolder, which sits inside a conditionally updating panel within the main
 * tab. ButtonNewProcessor only opens a name popup. The popup's save event rejects blank and
 * exactly duplicated names, creates the processor and redirects to VisuProcessor.aspx with its
 * name. The derived ASP class builds the control tree, hooking up the master page, content
 * templates, resource texts and both event handlers, and its builders assign the control fields
 * that the handlers use.
 */
using System.Linq;
using System.Web.UI;

/// <summary>
/// Holds the page's event logic. The control fields below are assigned by the build methods of the
/// derived ASP class. IRequiresSessionState gives requests to this page read-write session access.
/// </summary>
public class Panels_Computer_Assistants_Processors_Processors : Visi2PageBase, System.Web.SessionState.IRequiresSessionState {
    
    /// <summary>
    /// Typed view of the request's profile. The cast throws InvalidCastException if the profile
    /// object is not a DefaultProfile.
    /// </summary>
    protected System.Web.Profile.DefaultProfile Profile {
        get {
            return ((System.Web.Profile.DefaultProfile)(this.Context.Profile));
        }
    }
    
    /// <summary>
    /// Typed view of this request's application object, cast to the global.asax class.
    /// </summary>
    protected global::ASP.global_asax ApplicationInstance {
        get {
            return ((global::ASP.global_asax)(this.Context.ApplicationInstance));
        }
    }
    
    /// <summary>
    /// Assigned only when MainUpdatePanel's content template is instantiated. Page_Load adds the
    /// processor rows here, so that template must already be built.
    /// </summary>
    protected global::System.Web.UI.WebControls.PlaceHolder ProcessorsPlaceHolder;
    
    protected global::System.Web.UI.UpdatePanel MainUpdatePanel;
    
    /// <summary>
    /// Lives inside newEntryRow's content template, and its Click is wired to
    /// ButtonNewProcessor_OnClick.
    /// </summary>
    protected global::ASP.usercontrols_button_ascx ButtonNewProcessor;
    
    protected global::ASP.usercontrols_config_configrowcontrol_ascx newEntryRow;
    
    /// <summary>
    /// The name-entry popup sits outside MainUpdatePanel, and its EventSaveClicked is wired to
    /// PopUpNewProcessor_OnEventSaveClicked.
    /// </summary>
    protected global::ASP.panels_computer_popups_popuponetextbox_ascx PopUpNewProcessor;
    
    protected global::ASP.usercontrols_config_configtabcontrol_ascx MainTab;

    protected void Page_Load(object sender, System.EventArgs e)
    {
        // Runs before any processor data is read, on every request including postbacks.
        SecurityHelper.CheckRight("CallFunction_Regelkreise");

        // Rows are rebuilt on every request, postbacks included, because the framework does not
        // recreate dynamically loaded controls. Skipping this on a postback would drop the rows
        // and their events. With zero records the placeholder stays empty.
        foreach (var processor in HouseBaseData.Controls.HBProcessor.FindAll())
        {
            // The path resolves against this page's folder, giving
            // ~/Panels/Computer/Assistants/Processors/ProcessorControl.ascx. The cast throws if
            // the loaded control is not a ProcessorControl.
            var newRow = (Panels_Computer_Assistants_Processors_ProcessorControl)LoadControl("ProcessorControl.ascx");
            // Processor is set before Add because an added control catches up on the page's
            // lifecycle events. Processor must therefore be in place when the row's own Init and
            // Load run.
            newRow.Processor = processor;
            ProcessorsPlaceHolder.Controls.Add(newRow);
        }
    }
    
    protected void ButtonNewProcessor_OnClick(object sender, System.EventArgs e)
    {
        // Only shows the popup; the processor is created later, in the save handler.
        PopUpNewProcessor.PopUpVisible = true;
    }
    
    /// <summary>
    /// Handles the popup's save in three cases. A blank name closes the popup silently, a name
    /// equal to an existing EntryName closes it and queues an alert, and any other name creates the
    /// processor and leaves the page.
    /// </summary>
    protected void PopUpNewProcessor_OnEventSaveClicked(object sender, System.EventArgs e)
    {
        // Example: a name of three spaces counts as blank, so nothing is created and no message is
        // shown.
        if (string.IsNullOrWhiteSpace(PopUpNewProcessor.TextBoxText))
        {
            PopUpNewProcessor.PopUpVisible = false;
            return;
        }
        
        // The match is exact ordinal equality, so "Pump" is not a duplicate of "pump" or "Pump ".
        // FindAll is queried again here rather than reusing the rows loaded in Page_Load.
        if (HouseBaseData.Controls.HBProcessor.FindAll().Any(o => o.EntryName == PopUpNewProcessor.TextBoxText))
        {
            PopUpNewProcessor.PopUpVisible = false;
            
            // The script is registered as a startup script with script tags added, so the alert
            // runs once the response or async update has loaded. Because the key "alert" is paired
            // with this type, a second registration in the same request is ignored.
            ScriptManager.RegisterStartupScript(Page, this.GetType(), "alert",
                "altavioAlert('" + Visi2Helper.UrlEncode(Resources.Resource.CONFIG_PROCESSOR_MSG_ERROR_PROCESSOR_DUPLICATE) + "');", true);

            return;
        }

        // The typed name is used as entered, without trimming.
        var newProcessor = HouseBaseData.Controls.HBProcessor.CreateNewProcessor(PopUpNewProcessor.TextBoxText, "");
        // Redirect ends the request here by default, so no code after it runs. The query string
        // carries the new EntryName exactly as stored.
        Response.Redirect(@"VisuProcessor.aspx?Processor=" + newProcessor.EntryName);
    }
}
namespace ASP {
    using System;
    
    
    /// <summary>
    /// Builds the control tree for Processors.aspx, assigns the base class's control fields and
    /// acts as the HTTP handler for requests to that path.
    /// </summary>
    [global::System.Runtime.CompilerServices.CompilerGlobalScopeAttribute()]
    public class panels_computer_assistants_processors_processors_aspx : global::Panels_Computer_Assistants_Processors_Processors, System.Web.IHttpHandler {
        
        /// <summary>
        /// Set once the first instance has computed __fileDependencies. Being static, it is shared
        /// by every instance in the application domain.
        /// </summary>
        private static bool @__initialized;
        
        private static object @__fileDependencies;
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public panels_computer_assistants_processors_processors_aspx() {
            // LoadControl paths and "~/"-relative URLs resolve against this virtual path's folder.
            this.AppRelativeVirtualPath = "~/Panels/Computer/Assistants/Processors/Processors.aspx";
            // Only the first construction builds the list; later ones reuse the stored wrapper.
            if ((global::ASP.panels_computer_assistants_processors_processors_aspx.@__initialized == false)) {
                string[] dependencies;
                // Sixteen entries: the page, its master, the user controls it nests, and the code
                // files of each.
                dependencies = new string[16];
                dependencies[0] = "~/Panels/Computer/PopUps/PopUpOneTextBox.ascx.cs";
                dependencies[1] = "~/UserControls/Button.ascx.cs";
                dependencies[2] = "~/UserControls/Config/ConfigTabControl.ascx.cs";
                dependencies[3] = "~/UserControls/Button.ascx";
                dependencies[4] = "~/MasterPages/Config.master.cs";
                dependencies[5] = "~/UserControls/Config/ConfigTabsControl.ascx.cs";
                dependencies[6] = "~/Panels/Computer/Assistants/Processors/ProcessorControl.ascx.cs";
                dependencies[7] = "~/UserControls/Config/ConfigRowControl.ascx";
                dependencies[8] = "~/MasterPages/Config.master";
                dependencies[9] = "~/UserControls/Config/ConfigRowControl.ascx.cs";
                dependencies[10] = "~/Panels/Computer/Assistants/Processors/ProcessorControl.ascx";
                dependencies[11] = "~/UserControls/Config/ConfigTabsControl.ascx";
                dependencies[12] = "~/Panels/Computer/PopUps/PopUpOneTextBox.ascx";
                dependencies[13] = "~/Panels/Computer/Assistants/Processors/Processors.aspx";
                dependencies[14] = "~/UserControls/Config/ConfigTabControl.ascx";
                dependencies[15] = "~/Panels/Computer/Assistants/Processors/Processors.aspx.cs";
                // FrameworkInitialize passes this wrapped object to AddWrappedFileDependencies on
                // every request.
                global::ASP.panels_computer_assistants_processors_processors_aspx.@__fileDependencies = this.GetWrappedFileDependencies(dependencies);
                global::ASP.panels_computer_assistants_processors_processors_aspx.@__initialized = true;
            }
        }
        
        /// <summary>
        /// Fills MainTab's content with MainUpdatePanel, then newEntryRow holding the create
        /// button, then the popup, separated by whitespace literals. This order is the render
        /// order, and it leaves the popup outside the update panel.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control3(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            \r\n            "));
            global::System.Web.UI.UpdatePanel @__ctrl1;
            @__ctrl1 = this.@__BuildControlMainUpdatePanel();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n            \r\n            "));
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl2;
            @__ctrl2 = this.@__BuildControlnewEntryRow();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n            "));
            global::ASP.panels_computer_popups_popuponetextbox_ascx @__ctrl3;
            @__ctrl3 = this.@__BuildControlPopUpNewProcessor();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n        "));
        }
        
        /// <summary>
        /// Fills the ContentPlaceHolder region with MainTab alone.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlContent2(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n\r\n    "));
            global::ASP.usercontrols_config_configtabcontrol_ascx @__ctrl1;
            @__ctrl1 = this.@__BuildControlMainTab();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n\r\n"));
        }
        
        /// <summary>
        /// Fills the title region with literal markup around a single Label: a spacer, the title
        /// label, a radial-gradient divider line and another spacer.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlContentTitle(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    <div class=\"clearMediumSpace\"></div>\r\n    \r\n    <div class=\"w-100 inline-center\">\r\n        "));
            global::System.Web.UI.WebControls.Label @__ctrl1;
            @__ctrl1 = this.@__BuildControl__control2();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        <div class=\"w-100 mt-3\" style=\"background: -webkit-gradient(radial, 50% 50%, 0" +
                    ", 50% 50%, 550, from(#777), to(transparent)); height: 2px\"></div>\r\n    </div>\r" +
                    "\n\r\n    <div class=\"clearMediumSpace\"></div>\r\n"));
        }
        
        /// <summary>
        /// Content template of MainUpdatePanel. Building it assigns ProcessorsPlaceHolder, wrapped
        /// in a container-fluid div.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control4(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    <div class=\"container-fluid\">\r\n                        "));
            global::System.Web.UI.WebControls.PlaceHolder @__ctrl1;
            @__ctrl1 = this.@__BuildControlProcessorsPlaceHolder();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    </div>\r\n                "));
        }
        
        /// <summary>
        /// Content template of newEntryRow. Building it assigns ButtonNewProcessor, placed inside a
        /// right-floated div.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control5(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    <div class=\"right-Button\" style=\"float: right\">\r\n      " +
                    "                  "));
            global::ASP.usercontrols_button_ascx @__ctrl1;
            @__ctrl1 = this.@__BuildControlButtonNewProcessor();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    </div>\r\n                "));
        }
        
        /// <summary>
        /// Sets the master page and culture, then registers one template for each master
        /// placeholder by name: head, title and ContentPlaceHolder.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControlTree(global::ASP.panels_computer_assistants_processors_processors_aspx @__ctrl) {
            // Set during FrameworkInitialize, which runs before PreInit, the last point at which a
            // master page may be assigned.
            @__ctrl.MasterPageFile = "~/MasterPages/Config.master";
            this.InitializeCulture();
            // These names must match ContentPlaceHolder IDs in Config.master. The templates are
            // built later, when the master instantiates them.
            this.AddContentTemplate("head", new global::System.Web.UI.CompiledTemplateBuilder(new global::System.Web.UI.BuildTemplateMethod(this.@__BuildControlContent1)));
            this.AddContentTemplate("title", new global::System.Web.UI.CompiledTemplateBuilder(new global::System.Web.UI.BuildTemplateMethod(this.@__BuildControlContentTitle)));
            this.AddContentTemplate("ContentPlaceHolder", new global::System.Web.UI.CompiledTemplateBuilder(new global::System.Web.UI.BuildTemplateMethod(this.@__BuildControlContent2)));
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // Only whitespace literals sit outside the content templates.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n"));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n"));
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            this.@__BuildControlTree(this);
            this.AddWrappedFileDependencies(global::ASP.panels_computer_assistants_processors_processors_aspx.@__fileDependencies);
            // Marks Form, QueryString and Cookies for validation. Reading a posted value that
            // contains markup, such as "<b" typed in the popup's name box, then raises
            // HttpRequestValidationException.
            this.Request.ValidateInput();
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public override int GetTypeHashCode() {
            return 1277000968;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public override void ProcessRequest(System.Web.HttpContext context) {
            base.ProcessRequest(context);
        }
        
        /// <summary>
        /// The head region has no child controls and renders through the delegate below.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlContent1(System.Web.UI.Control @__ctrl) {
            @__ctrl.SetRenderMethodDelegate(new System.Web.UI.RenderMethod(this.@__RenderContent1));
        }
        
        /// <summary>
        /// Writes two stylesheet links. ResolveUrl roots each "~/" path at the application, so
        /// under an application at /app, "~/css/altavio-bootstrap.css" becomes
        /// "/app/css/altavio-bootstrap.css".
        /// </summary>
        private void @__RenderContent1(System.Web.UI.HtmlTextWriter @__w, System.Web.UI.Control parameterContainer) {
            @__w.Write("\r\n    <link rel=\"stylesheet\" type=\"text/css\" href=\"");
            @__w.Write(this.Page.ResolveUrl("~/css/altavio-processor.css?rev16382"));
            @__w.Write("\"/>\r\n    <link rel=\"stylesheet\" type=\"text/css\" href=\"");
            @__w.Write(this.Page.ResolveUrl("~/css/altavio-bootstrap.css?rev16382"));
            @__w.Write("\"/>\r\n");
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControl__control2() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            // Every builder follows the same pattern: it uses the activator when one is set and
            // otherwise constructs the control directly.
            global::System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "font-20 mb-3");
            // Convert.ToString turns a missing resource, which comes back as null, into an empty
            // string rather than null.
            @__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_PROCESSOR_TITLE"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.PlaceHolder @__BuildControlProcessorsPlaceHolder() {
            global::System.Web.UI.WebControls.PlaceHolder @__ctrl;
            global::System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.PlaceHolder)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.PlaceHolder))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.PlaceHolder();
            }
            // The base-class field is assigned as soon as this template runs, before the ID is
            // set.
            ProcessorsPlaceHolder = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "ProcessorsPlaceHolder";
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.UpdatePanel @__BuildControlMainUpdatePanel() {
            global::System.Web.UI.UpdatePanel @__ctrl;
            global::System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::System.Web.UI.UpdatePanel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.UpdatePanel))));
            }
            else {
                @__ctrl = new global::System.Web.UI.UpdatePanel();
            }
            MainUpdatePanel = @__ctrl;
            @__ctrl.TemplateControl = this;
            // The panel stores the template, not the placeholder, so the placeholder exists only
            // after the panel instantiates it.
            @__ctrl.ContentTemplate = new global::System.Web.UI.CompiledTemplateBuilder(new global::System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control4));
            @__ctrl.ID = "MainUpdatePanel";
            // In Conditional mode the panel refreshes during an async postback only when its own
            // controls trigger it or Update is called, not on every partial postback.
            @__ctrl.UpdateMode = System.Web.UI.UpdatePanelUpdateMode.Conditional;
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_button_ascx @__BuildControlButtonNewProcessor() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            global::System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            ButtonNewProcessor = @__ctrl;
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonNewProcessor";
            @__ctrl.Width = 150;
            @__ctrl.Height = 45;
            @__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_PROCESSOR_CREATE_NEW_PROCESSOR"), System.Globalization.CultureInfo.CurrentCulture);
            // Wires the click to the base-class handler that opens the popup.
            @__ctrl.Click += new System.EventHandler(this.ButtonNewProcessor_OnClick);
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configrowcontrol_ascx @__BuildControlnewEntryRow() {
            global::ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            global::System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configrowcontrol_ascx();
            }
            newEntryRow = @__ctrl;
            // Content is a template, so ButtonNewProcessor is assigned only when newEntryRow
            // instantiates it.
            @__ctrl.Content = new global::System.Web.UI.CompiledTemplateBuilder(new global::System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control5));
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            @__ctrl.ID = "newEntryRow";
            // Title reuses the popup's title key, and Subtitle reuses the button's text key.
            @__ctrl.Title = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_PROCESSOR_NEW_PROCESSOR"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Subtitle = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_PROCESSOR_CREATE_NEW_PROCESSOR"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }

        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.panels_computer_popups_popuponetextbox_ascx @__BuildControlPopUpNewProcessor() {
            global::ASP.panels_computer_popups_popuponetextbox_ascx @__ctrl;
            global::System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.panels_computer_popups_popuponetextbox_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.panels_computer_popups_popuponetextbox_ascx))));
            }
            else {
                @__ctrl = new global::ASP.panels_computer_popups_popuponetextbox_ascx();
            }
            PopUpNewProcessor = @__ctrl;
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            @__ctrl.ID = "PopUpNewProcessor";
            // Uses the same key as newEntryRow's Title, so both show the same heading.
            @__ctrl.Title = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_PROCESSOR_NEW_PROCESSOR"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Description = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "NAME"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.OkText = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "BUTTON_CREATE"), System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.DiscardText = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "BUTTON_CANCEL"), System.Globalization.CultureInfo.CurrentCulture);
            // This event is the only route in the page to CreateNewProcessor.
            @__ctrl.EventSaveClicked += new System.EventHandler(this.PopUpNewProcessor_OnEventSaveClicked);
            return @__ctrl;
        }

        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_config_configtabcontrol_ascx @__BuildControlMainTab() {
            global::ASP.usercontrols_config_configtabcontrol_ascx @__ctrl;
            global::System.IServiceProvider @__activator = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((global::ASP.usercontrols_config_configtabcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_config_configtabcontrol_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_config_configtabcontrol_ascx();
            }
            MainTab = @__ctrl;
            // MainTab's content is the whole visible body: the update panel, the new-entry row and
            // the popup.
            @__ctrl.Content = new global::System.Web.UI.CompiledTemplateBuilder(new global::System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control3));
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            @__ctrl.HideSaveButton = true;
            @__ctrl.ID = "MainTab";
            @__ctrl.Title = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_PROCESSOR_TAB"), System.Globalization.CultureInfo.CurrentCulture);
            // Title and Tab both come from the CONFIG_PROCESSOR_TAB resource.
            @__ctrl.Tab = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_PROCESSOR_TAB"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
    }
}
