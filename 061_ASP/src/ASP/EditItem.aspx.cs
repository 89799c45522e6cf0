/*
 * Builds the control tree of the item editing page. FrameworkInitialize registers the string
 * resource, then BuildControlTree selects the config master page and registers a template that
 * fills "ContentPlaceHolder" with one panel. That panel gets leading markup and a fixed sequence
 * of settings tabs, ending with a color tab and a program tab. The program tab holds three
 * settings rows, each wrapping a program editor with its test button shown. Each builder stores
 * the control it creates in the matching page field, so page code can reach those controls once
 * the tree exists.
 */
using System;
using System.Globalization;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;

namespace ASP
{
    public partial class panels_computer_panel_edititem_aspx : global::Panels_Computer_Panel_EditItem, IHttpHandler
    {
        /// <summary>Reads a text from the global resource file</summary>
        private string ResourceText(string key)
        {
            // Convert.ToString turns a null lookup result into an empty string, so a missing key
            // yields "" rather than null.
            return Convert.ToString(GetGlobalResourceObject("Resource", key), CultureInfo.CurrentCulture);
        }

        /// <summary>Creates a settings tab with the given content</summary>
        private usercontrols_config_configtabcontrol_ascx CreateConfigTab(string id, BuildTemplateMethod content)
        {
            usercontrols_config_configtabcontrol_ascx tab = new usercontrols_config_configtabcontrol_ascx();
            // The delegate is wrapped in a template and runs only when the tab instantiates it,
            // not here. Page fields assigned inside that content therefore stay null until then.
            tab.Content = new CompiledTemplateBuilder(content);
            // Attaches the new user control to this page before its ID is set; CreateConfigRow and
            // CreatePrgEditControl follow the same order.
            tab.InitializeAsUserControl(Page);
            tab.ID = id;
            return tab;
        }

        /// <summary>Creates a settings row with the given content</summary>
        private usercontrols_config_configrowcontrol_ascx CreateConfigRow(string id, BuildTemplateMethod content)
        {
            usercontrols_config_configrowcontrol_ascx row = new usercontrols_config_configrowcontrol_ascx();
            row.Content = new CompiledTemplateBuilder(content);
            row.InitializeAsUserControl(Page);
            row.ID = id;
            return row;
        }

        /// <summary>Creates a program editor with its test button shown</summary>
        private usercontrols_config_prgeditcontrol_ascx CreatePrgEditControl(string id)
        {
            usercontrols_config_prgeditcontrol_ascx editor = new usercontrols_config_prgeditcontrol_ascx();
            editor.InitializeAsUserControl(Page);
            editor.ID = id;
            // Every editor built here shows its test button, including the three editors in the
            // program tab.
            editor.HideTestButton = false;
            return editor;
        }

        /// <summary>Places a program editor inside a settings row</summary>
        private static void AddToRow(Control container, Control editor)
        {
            IParserAccessor parser = container;
            // AddParsedSubObject appends children in call order, so the editor is placed between
            // the two whitespace literals, mirroring the markup's spacing.
            parser.AddParsedSubObject(new LiteralControl("\r\n                "));
            parser.AddParsedSubObject(editor);
            parser.AddParsedSubObject(new LiteralControl("\r\n            "));
        }

        private usercontrols_config_configtabcontrol_ascx BuildConfigTabColor()
        {
            // The field is assigned before the labels are filled, so ConfigTabColor refers to the
            // same instance the panel receives.
            usercontrols_config_configtabcontrol_ascx tab = CreateConfigTab("ConfigTabColor", __BuildControl__control152);
            ConfigTabColor = tab;
            tab.Tab = ResourceText("COLOR");
            tab.Title = ResourceText("CONFIG_PANEL_COLOR_SETTINGS");
            return tab;
        }

        private void BuildButtonPrgOnClickContent(Control container)
        {
            usercontrols_config_prgeditcontrol_ascx editor = CreatePrgEditControl("ButtonPrgOnClick");
            ButtonPrgOnClick = editor;
            AddToRow(container, editor);
        }

        private usercontrols_config_configrowcontrol_ascx BuildConfigRowButtonPrgOnClick()
        {
            // This row's program runs on mouse up, shown by its EVENT_MOUSE_UP subtitle; the next
            // row mirrors it for mouse down.
            usercontrols_config_configrowcontrol_ascx row = CreateConfigRow("ConfigRowButtonPrgOnClick", BuildButtonPrgOnClickContent);
            ConfigRowButtonPrgOnClick = row;
            row.Title = ResourceText("CONFIG_PROGRAM_ACTION_ON_CLICK");
            row.Subtitle = ResourceText("EVENT_MOUSE_UP");
            return row;
        }

        private void BuildButtonPrgOnPressContent(Control container)
        {
            usercontrols_config_prgeditcontrol_ascx editor = CreatePrgEditControl("ButtonPrgOnPress");
            ButtonPrgOnPress = editor;
            AddToRow(container, editor);
        }

        private usercontrols_config_configrowcontrol_ascx BuildConfigRowButtonPrgOnPress()
        {
            usercontrols_config_configrowcontrol_ascx row = CreateConfigRow("ConfigRowButtonPrgOnPress", BuildButtonPrgOnPressContent);
            ConfigRowButtonPrgOnPress = row;
            row.Title = ResourceText("CONFIG_PROGRAM_ACTION_ON_PRESS");
            row.Subtitle = ResourceText("EVENT_MOUSE_DOWN");
            return row;
        }

        private void BuildButtonPrgProgramContent(Control container)
        {
            usercontrols_config_prgeditcontrol_ascx editor = CreatePrgEditControl("ButtonPrgProgram");
            ButtonPrgProgram = editor;
            AddToRow(container, editor);
        }

        private usercontrols_config_configrowcontrol_ascx BuildConfigRowKeyPadProgram()
        {
            usercontrols_config_configrowcontrol_ascx row = CreateConfigRow("ConfigRowKeyPadProgram", BuildButtonPrgProgramContent);
            ConfigRowKeyPadProgram = row;
            // The subtitle is set explicitly to an empty string here, unlike the click and press
            // rows, which show an event name.
            row.Subtitle = "";
            row.Title = ResourceText("CONFIG_PROGRAM");
            return row;
        }

        private void BuildPrgTabContent(Control container)
        {
            IParserAccessor parser = container;
            parser.AddParsedSubObject(new LiteralControl("\r\n\r\n        \r\n        "));
            // Rows render in call order: click, press, then program. Each row builder also assigns
            // its page field, and only when this content template is instantiated.
            parser.AddParsedSubObject(BuildConfigRowButtonPrgOnClick());
            parser.AddParsedSubObject(new LiteralControl("\r\n\r\n        \r\n        "));
            parser.AddParsedSubObject(BuildConfigRowButtonPrgOnPress());
            parser.AddParsedSubObject(new LiteralControl("\r\n\r\n        \r\n        "));
            parser.AddParsedSubObject(BuildConfigRowKeyPadProgram());
            parser.AddParsedSubObject(new LiteralControl("\r\n\r\n    "));
        }

        private usercontrols_config_configtabcontrol_ascx BuildConfigTabPrg()
        {
            usercontrols_config_configtabcontrol_ascx tab = CreateConfigTab("ConfigTabPrg", BuildPrgTabContent);
            ConfigTabPrg = tab;
            tab.Tab = ResourceText("CONFIG_PROGRAM");
            // The tab label and the tab title use the same resource key.
            tab.Title = ResourceText("CONFIG_PROGRAM");
            return tab;
        }

        private Panel BuildMainPanelElement()
        {
            Panel panel = new Panel();
            MainPanelElement = panel;
            panel.TemplateControl = this;
            panel.ApplyStyleSheetSkin(this);
            panel.ID = "MainPanelElement";

            IParserAccessor parser = panel;
            // The leading markup comes from the string resource registered in FrameworkInitialize
            // rather than from a literal. For that reason SetStringResourcePointer must run before
            // BuildControlTree.
            parser.AddParsedSubObject(CreateResourceBasedLiteralControl(0, 2219, true));
            // Tabs are added, and therefore rendered, in this fixed order. The color and program
            // tabs are built in this class; the others come from the page base.
            parser.AddParsedSubObject(__BuildControlGeneralTab());
            parser.AddParsedSubObject(new LiteralControl("\r\n\r\n\r\n\r\n"));
            parser.AddParsedSubObject(__BuildControlConfigTabLabel());
            parser.AddParsedSubObject(new LiteralControl("\r\n\r\n\r\n"));
            parser.AddParsedSubObject(__BuildControlConfigTabButton());
            parser.AddParsedSubObject(new LiteralControl("\r\n\r\n"));
            parser.AddParsedSubObject(__BuildControlConfigTabFrame());
            parser.AddParsedSubObject(new LiteralControl("\r\n\r\n"));
            parser.AddParsedSubObject(__BuildControlConfigTabImage());
            parser.AddParsedSubObject(new LiteralControl("\r\n\r\n\r\n"));
            parser.AddParsedSubObject(__BuildControlConfigTabVideo());
            parser.AddParsedSubObject(new LiteralControl("\r\n\r\n\r\n"));
            parser.AddParsedSubObject(__BuildControlConfigTabKeypad());
            parser.AddParsedSubObject(new LiteralControl("\r\n\r\n"));
            parser.AddParsedSubObject(__BuildControlConfigTabSlider());
            parser.AddParsedSubObject(new LiteralControl("\r\n\r\n\r\n\r\n"));
            parser.AddParsedSubObject(BuildConfigTabColor());
            parser.AddParsedSubObject(new LiteralControl("\r\n\r\n\r\n\r\n"));
            parser.AddParsedSubObject(BuildConfigTabPrg());
            parser.AddParsedSubObject(new LiteralControl("\r\n"));
            return panel;
        }

        private void BuildMainContent(Control container)
        {
            IParserAccessor parser = container;
            parser.AddParsedSubObject(new LiteralControl("\r\n\r\n"));
            // The panel is created, and MainPanelElement assigned, only when the master page
            // instantiates this content.
            parser.AddParsedSubObject(BuildMainPanelElement());
            parser.AddParsedSubObject(new LiteralControl("\r\n"));
        }

        private void BuildControlTree()
        {
            // The master page is chosen during tree construction, so the page's output lands in
            // that master's ContentPlaceHolder region.
            MasterPageFile = "~/MasterPages/Config.master";
            InitializeCulture();
            // Registering a template defers BuildMainContent until the placeholder is
            // instantiated. Until then the panel and all tab fields remain unset.
            AddContentTemplate("ContentPlaceHolder", new CompiledTemplateBuilder(BuildMainContent));
        }

        protected override void FrameworkInitialize()
        {
            base.FrameworkInitialize();
            // Must precede BuildControlTree, because the panel's first literal is read from this
            // resource.
            SetStringResourcePointer(__stringResource, 0);
            BuildControlTree();
            // File dependencies are added after the tree is built, and request validation mode is
            // set last.
            AddWrappedFileDependencies(__fileDependencies);
            ValidateRequestMode = ValidateRequestMode.Disabled;
        }

        public override int GetTypeHashCode()
        {
            return -1079414612;
        }

        public override void ProcessRequest(HttpContext context)
        {
            // Delegates to the page base, which runs the page lifecycle and, through it,
            // FrameworkInitialize above.
            base.ProcessRequest(context);
        }
    }
}
