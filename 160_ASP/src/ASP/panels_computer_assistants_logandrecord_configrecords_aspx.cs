/*
 * Builds the page's control tree for each request of the log-and-record configuration page. The
 * constructor records, once per type, the page, master, user-control and code files the page
 * depends on. FrameworkInitialize calls __BuildControlTree, which sets the Config master page and
 * registers two content templates. Those templates are builder delegates that run when the owning
 * control instantiates them. The ContentPlaceHolder content holds a conditional UpdatePanel, and
 * its template nests the placeholder for existing records, a "new" tab, rows for name, description
 * and path, and a create button. Each control-returning builder stores its control in the matching
 * protected field, so the code-behind can reach it.
 */
namespace ASP {
    using System;
    using System.Drawing;
    using System.Globalization;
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
    /// Panels_Computer_Assistants_LogAndRecord_ConfigRecords 的 ASP.NET 應用程式核心。
    /// </summary>
    public class panels_computer_assistants_logandrecord_configrecords_aspx : global::Panels_Computer_Assistants_LogAndRecord_ConfigRecords, System.Web.IHttpHandler {
        
        /// <summary>
        /// Shared by all instances; set true after the first constructor run so later instances
        /// skip rebuilding the dependency list.
        /// </summary>
        private static bool @__initialized;
        
        /// <summary>
        /// Wrapped dependency object from GetWrappedFileDependencies, shared by every instance and
        /// handed to AddWrappedFileDependencies in FrameworkInitialize.
        /// </summary>
        private static object @__fileDependencies;
        
        [System.Diagnostics.DebuggerNonUserCode()]
        public panels_computer_assistants_logandrecord_configrecords_aspx() {
            string[] dependencies;
            // Set on every instance, outside the once-only block, because each page object needs
            // its own virtual path.
            this.AppRelativeVirtualPath = "~/Panels/Computer/Assistants/LogAndRecord/ConfigRecords.aspx";
            if ((panels_computer_assistants_logandrecord_configrecords_aspx.@__initialized == false)) {
                // Sixteen entries: this page and its code file, the record and button user
                // controls, the Config master, and the config tab and row controls, each with its
                // code file.
                dependencies = new string[16];
                dependencies[0] = "~/Panels/Computer/Assistants/LogAndRecord/ConfigRecords.aspx.cs";
                dependencies[1] = "~/Panels/Computer/Assistants/LogAndRecord/ConfigRecord.ascx.cs";
                dependencies[2] = "~/UserControls/Button.ascx.cs";
                dependencies[3] = "~/Panels/Computer/Assistants/LogAndRecord/ConfigRecord.ascx";
                dependencies[4] = "~/UserControls/Button.ascx";
                dependencies[5] = "~/MasterPages/Config.master";
                dependencies[6] = "~/UserControls/Config/ConfigTabsControl.ascx.cs";
                dependencies[7] = "~/UserControls/Config/ConfigRowEmptyControl.ascx";
                dependencies[8] = "~/UserControls/Config/ConfigRowControl.ascx";
                dependencies[9] = "~/Panels/Computer/Assistants/LogAndRecord/ConfigRecords.aspx";
                dependencies[10] = "~/UserControls/Config/ConfigRowControl.ascx.cs";
                dependencies[11] = "~/UserControls/Config/ConfigTabControl.ascx";
                dependencies[12] = "~/MasterPages/Config.master.cs";
                dependencies[13] = "~/UserControls/Config/ConfigTabsControl.ascx";
                dependencies[14] = "~/UserControls/Config/ConfigTabControl.ascx.cs";
                dependencies[15] = "~/UserControls/Config/ConfigRowEmptyControl.ascx.cs";
                // The wrapped result is cached statically, so the path array is converted only
                // once for the type.
                panels_computer_assistants_logandrecord_configrecords_aspx.@__fileDependencies = this.GetWrappedFileDependencies(dependencies);
                // Flag is set only after the dependencies are stored, so an instance that sees
                // true also finds __fileDependencies filled.
                panels_computer_assistants_logandrecord_configrecords_aspx.@__initialized = true;
            }
        }
        
        /// <summary>
        /// Fills the "head" content slot with a whitespace literal only; the page adds nothing to
        /// the master's head.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControlContent1(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    \r\n"));
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.PlaceHolder @__BuildControlLogAndRecPlaceHolder() {
            System.Web.UI.WebControls.PlaceHolder @__ctrl;
            // When an object activator is registered, it supplies the instance, and the cast
            // requires it to return the requested type; otherwise the control is constructed
            // directly. Every builder below follows this same pattern.
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.PlaceHolder)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.PlaceHolder))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.PlaceHolder();
            }
            // Field assignment happens inside the builder, so the code-behind field is filled only
            // once the enclosing template has been instantiated.
            this.LogAndRecPlaceHolder = @__ctrl;
            // TemplateControl points at the page, so the control resolves resources and relative
            // paths against this page.
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "LogAndRecPlaceHolder";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox @__BuildControlTextBoxName() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxName = @__ctrl;
            @__ctrl.TemplateControl = this;
            // Skin from the page's stylesheet theme is applied before CssClass and Width are set,
            // so these explicit values override the skin.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBoxName";
            @__ctrl.CssClass = "TextBoxNew";
            // Parsing with the invariant culture keeps "400px" from depending on the request
            // culture.
            @__ctrl.Width = System.Web.UI.WebControls.Unit.Parse("400px", global::System.Globalization.CultureInfo.InvariantCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label @__BuildControlLabelError() {
            System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            this.LabelError = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "LabelError";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "color: red");
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control4(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            "));
            System.Web.UI.WebControls.TextBox @__ctrl1 = this.@__BuildControlTextBoxName();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            <div style=\"padding: 5px\">\r\n                    " +
                            "            "));
            System.Web.UI.WebControls.Label @__ctrl2 = this.@__BuildControlLabelError();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            </div>\r\n                        "));
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private ASP.usercontrols_config_configrowcontrol_ascx @__BuildControlConfigRowName() {
            ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((ASP.usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowName = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control4));
            // Binds the user control to the page before ID and Title are set, so it takes part in
            // the page lifecycle once added.
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowName";
            // Title is read from the global resource class "Resource" with key "Name";
            // Convert.ToString turns a missing (null) resource into an empty string.
            @__ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "Name"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox @__BuildControlTextBoxDescription() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxDescription = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBoxDescription";
            @__ctrl.CssClass = "TextBoxNew";
            @__ctrl.Width = System.Web.UI.WebControls.Unit.Parse("400px", global::System.Globalization.CultureInfo.InvariantCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control5(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            "));
            System.Web.UI.WebControls.TextBox @__ctrl1 = this.@__BuildControlTextBoxDescription();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private ASP.usercontrols_config_configrowcontrol_ascx @__BuildControlConfigRowDescription() {
            ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((ASP.usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowDescription = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control5));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowDescription";
            @__ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "DESCRIPTION"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox @__BuildControlTextBoxPath() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxPath = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBoxPath";
            @__ctrl.CssClass = "TextBoxNew";
            @__ctrl.Width = System.Web.UI.WebControls.Unit.Parse("400px", global::System.Globalization.CultureInfo.InvariantCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control6(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            "));
            System.Web.UI.WebControls.TextBox @__ctrl1 = this.@__BuildControlTextBoxPath();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private ASP.usercontrols_config_configrowcontrol_ascx @__BuildControlConfigRowPath() {
            ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((ASP.usercontrols_config_configrowcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(ASP.usercontrols_config_configrowcontrol_ascx))));
            }
            else {
                @__ctrl = new ASP.usercontrols_config_configrowcontrol_ascx();
            }
            this.ConfigRowPath = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control6));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowPath";
            @__ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "PATH"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private ASP.usercontrols_button_ascx @__BuildControlButtonCreatenewInstance() {
            ASP.usercontrols_button_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new ASP.usercontrols_button_ascx();
            }
            this.ButtonCreatenewInstance = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonCreatenewInstance";
            @__ctrl.Width = 650;
            @__ctrl.Height = 40;
            @__ctrl.Color = "Green";
            @__ctrl.Text = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_LOGANDRECORD_NEW_RECORD_CREATE"), global::System.Globalization.CultureInfo.CurrentCulture);
            // Wires the button's Click event to ButtonCreatenewInstance_OnClick in the
            // code-behind, which creates the entry and redirects.
            @__ctrl.Click += new System.EventHandler(this.ButtonCreatenewInstance_OnClick);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control7(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            <div class=\"right SaveDiv\" style=\"text-align: center;\">" +
                        "\r\n                                "));
            ASP.usercontrols_button_ascx @__ctrl1 = this.@__BuildControlButtonCreatenewInstance();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            </div>\r\n                        "));
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private ASP.usercontrols_config_configrowemptycontrol_ascx @__BuildControlConfigRowCreateInstance() {
            ASP.usercontrols_config_configrowemptycontrol_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((ASP.usercontrols_config_configrowemptycontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(ASP.usercontrols_config_configrowemptycontrol_ascx))));
            }
            else {
                @__ctrl = new ASP.usercontrols_config_configrowemptycontrol_ascx();
            }
            this.ConfigRowCreateInstance = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control7));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowCreateInstance";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control3(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            ASP.usercontrols_config_configrowcontrol_ascx @__ctrl1 = this.@__BuildControlConfigRowName();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            ASP.usercontrols_config_configrowcontrol_ascx @__ctrl2 = this.@__BuildControlConfigRowDescription();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    \r\n                    "));
            ASP.usercontrols_config_configrowcontrol_ascx @__ctrl3 = this.@__BuildControlConfigRowPath();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    "));
            ASP.usercontrols_config_configrowemptycontrol_ascx @__ctrl4 = this.@__BuildControlConfigRowCreateInstance();
            @__parser.AddParsedSubObject(@__ctrl4);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private ASP.usercontrols_config_configtabcontrol_ascx @__BuildControlConfigTabNew() {
            ASP.usercontrols_config_configtabcontrol_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((ASP.usercontrols_config_configtabcontrol_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(ASP.usercontrols_config_configtabcontrol_ascx))));
            }
            else {
                @__ctrl = new ASP.usercontrols_config_configtabcontrol_ascx();
            }
            this.ConfigTabNew = @__ctrl;
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control3));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigTabNew";
            @__ctrl.HideSaveButton = true;
            @__ctrl.Tab = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_TAB_NEW"), global::System.Globalization.CultureInfo.CurrentCulture);
            @__ctrl.Title = global::System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_LOGANDRECORD_NEW_RECORD"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control2(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            \r\n            "));
            System.Web.UI.WebControls.PlaceHolder @__ctrl1 = this.@__BuildControlLogAndRecPlaceHolder();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n\r\n            "));
            ASP.usercontrols_config_configtabcontrol_ascx @__ctrl2 = this.@__BuildControlConfigTabNew();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n        "));
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.UpdatePanel @__BuildControlMainUpdatePanel() {
            System.Web.UI.UpdatePanel @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.UpdatePanel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.UpdatePanel))));
            }
            else {
                @__ctrl = new System.Web.UI.UpdatePanel();
            }
            this.MainUpdatePanel = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ContentTemplate = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control2));
            @__ctrl.ID = "MainUpdatePanel";
            // Conditional mode refreshes the panel on an asynchronous postback only when that
            // postback comes from inside it or when the panel is updated explicitly.
            @__ctrl.UpdateMode = System.Web.UI.UpdatePanelUpdateMode.Conditional;
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControlContent2(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n    "));
            System.Web.UI.UpdatePanel @__ctrl1 = this.@__BuildControlMainUpdatePanel();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControlTree(panels_computer_assistants_logandrecord_configrecords_aspx @__ctrl) {
            @__ctrl.MasterPageFile = "~/MasterPages/Config.master";
            // Culture is initialised before the templates are registered, so resource strings read
            // when they are instantiated use the request's culture.
            this.InitializeCulture();
            // The names "head" and "ContentPlaceHolder" must match ContentPlaceHolder IDs in
            // Config.master, or the content has no slot to go into.
            this.AddContentTemplate("head", new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControlContent1)));
            this.AddContentTemplate("ContentPlaceHolder", new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControlContent2)));
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n"));
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            this.@__BuildControlTree(this);
            this.AddWrappedFileDependencies(panels_computer_assistants_logandrecord_configrecords_aspx.@__fileDependencies);
            // Turns on validation of request collections, so potentially dangerous input is
            // checked when those collections are read.
            this.Request.ValidateInput();
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        public override int GetTypeHashCode() {
            return -1765321165;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        public override void ProcessRequest(System.Web.HttpContext context) {
            base.ProcessRequest(context);
        }
    }
}
