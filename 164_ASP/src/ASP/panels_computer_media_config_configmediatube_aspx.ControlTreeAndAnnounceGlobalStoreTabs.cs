/*
 * Sets up the control tree of the media tube configuration page and its Announce, Global and Media
 * Stores tabs. FrameworkInitialize calls BuildControlTree, which picks the master page and
 * registers BuildMainContent as the template for the master's placeholder. BuildMainContent adds
 * ten tabs with whitespace literals between them. Each tab, row and edit control is created
 * through CreateControl and stored in a page field, so Page_Load in the code-behind can reach it.
 * Each container gets a CompiledTemplateBuilder that points at its content method, and that method
 * runs later, when the container instantiates the template.
 */
using System;
using System.Globalization;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;

namespace ASP
{
    public partial class panels_computer_media_config_configmediatube_aspx : global::Panels_Computer_Media_Config_ConfigMediaTube, System.Web.IHttpHandler
    {
        /// <summary>
        /// Creates a control through HttpRuntime.WebObjectActivator when one is registered,
        /// otherwise through the parameterless constructor. Whatever the activator returns is cast
        /// to T and used as it is.
        /// </summary>
        private T CreateControl<T>() where T : new()
        {
            IServiceProvider activator = HttpRuntime.WebObjectActivator;
            if (activator != null)
                return (T)activator.GetService(typeof(T));
            return new T();
        }

        /// <summary>
        /// Reads a string from the global resource class "Resource" in the current culture.
        /// Convert.ToString turns a missing entry (null) into an empty string, so titles never end
        /// up null.
        /// </summary>
        private string GetResourceText(string key)
        {
            return Convert.ToString(GetGlobalResourceObject("Resource", key), CultureInfo.CurrentCulture);
        }

        /// <summary>
        /// Wraps raw markup text in a LiteralControl and adds it as a parsed child of the parent.
        /// </summary>
        private static void AddLiteral(IParserAccessor parent, string text)
        {
            parent.AddParsedSubObject(new LiteralControl(text));
        }

        /// <summary>
        /// Template body of the Announce tab. The order of AddParsedSubObject calls is the render
        /// order: the active row, the two gain rows, then the control from
        /// __BuildControl__control79.
        /// </summary>
        private void BuildAnnounceTabContent(Control container)
        {
            IParserAccessor parent = container;
            AddLiteral(parent, "\r\n        ");
            parent.AddParsedSubObject(__BuildControlConfigRowAnnounceActive());
            AddLiteral(parent, "\r\n        ");
            parent.AddParsedSubObject(__BuildControlConfigRowAnnounceSoundGain());
            AddLiteral(parent, "\r\n        ");
            parent.AddParsedSubObject(__BuildControlConfigRowAnnounceVoiceGain());
            AddLiteral(parent, "\r\n        ");
            parent.AddParsedSubObject(__BuildControl__control79());
            AddLiteral(parent, "\r\n    ");
        }

        private usercontrols_config_configtabcontrol_ascx BuildConfigTabAnounce()
        {
            usercontrols_config_configtabcontrol_ascx tab = CreateControl<usercontrols_config_configtabcontrol_ascx>();
            // The field is set before anything else, so Page_Load can find this tab through
            // ConfigTabAnounce.
            ConfigTabAnounce = tab;
            // The builder only stores the delegate, so BuildAnnounceTabContent runs when the tab
            // instantiates its Content template, not now.
            tab.Content = new CompiledTemplateBuilder(BuildAnnounceTabContent);
            // Links the user control to this page before its ID and text properties are set.
            tab.InitializeAsUserControl(Page);
            tab.ID = "ConfigTabAnounce";
            tab.Tab = GetResourceText("CONFIG_MEDIATUBE_ANNOUNCE_TAB");
            tab.Title = GetResourceText("CONFIG_MEDIATUBE_ANNOUNCE_TITLE");
            return tab;
        }

        /// <summary>
        /// Builds the edit control for the global play program. Page_Load fills it from the config
        /// node named by doc.Prg_GlobalPlay.
        /// </summary>
        private usercontrols_config_prgeditcontrol_ascx BuildPrgEditGlobalPlay()
        {
            usercontrols_config_prgeditcontrol_ascx edit = CreateControl<usercontrols_config_prgeditcontrol_ascx>();
            PrgEditGlobalPlay = edit;
            edit.InitializeAsUserControl(Page);
            edit.ID = "PrgEditGlobalPlay";
            edit.Desc = "Prg_GlobalPlay";
            return edit;
        }

        /// <summary>
        /// Template body of the global play row, which holds only the PrgEditGlobalPlay editor.
        /// </summary>
        private void BuildGlobalPlayRowContent(Control container)
        {
            IParserAccessor parent = container;
            AddLiteral(parent, "\r\n                ");
            parent.AddParsedSubObject(BuildPrgEditGlobalPlay());
            AddLiteral(parent, "\r\n            ");
        }

        /// <summary>
        /// Row that shows the play editor, with a localized title and description.
        /// </summary>
        private usercontrols_config_configrowcontrol_ascx BuildConfigRowGlobalPlay()
        {
            usercontrols_config_configrowcontrol_ascx row = CreateControl<usercontrols_config_configrowcontrol_ascx>();
            ConfigRowGlobalPlay = row;
            row.Content = new CompiledTemplateBuilder(BuildGlobalPlayRowContent);
            row.InitializeAsUserControl(Page);
            row.ID = "ConfigRowGlobalPlay";
            row.Title = GetResourceText("CONFIG_MEDIATUBE_PROGRAM_ON_PLAY");
            row.Subtitle = GetResourceText("CONFIG_MEDIATUBE_GLOBAL_PROGRAM_ON_PLAY_DESC");
            return row;
        }

        /// <summary>
        /// Counterpart of BuildPrgEditGlobalPlay for the stop program. Page_Load fills it from
        /// doc.Prg_GlobalStop.
        /// </summary>
        private usercontrols_config_prgeditcontrol_ascx BuildPrgEditGlobalStop()
        {
            usercontrols_config_prgeditcontrol_ascx edit = CreateControl<usercontrols_config_prgeditcontrol_ascx>();
            PrgEditGlobalStop = edit;
            edit.InitializeAsUserControl(Page);
            edit.ID = "PrgEditGlobalStop";
            edit.Desc = "Prg_GlobalStop";
            return edit;
        }

        /// <summary>
        /// Template body of the global stop row, which holds only the PrgEditGlobalStop editor.
        /// </summary>
        private void BuildGlobalStopRowContent(Control container)
        {
            IParserAccessor parent = container;
            AddLiteral(parent, "\r\n                ");
            parent.AddParsedSubObject(BuildPrgEditGlobalStop());
            AddLiteral(parent, "\r\n            ");
        }

        /// <summary>
        /// Row that shows the stop editor, with a localized title and description.
        /// </summary>
        private usercontrols_config_configrowcontrol_ascx BuildConfigRowGlobalStop()
        {
            usercontrols_config_configrowcontrol_ascx row = CreateControl<usercontrols_config_configrowcontrol_ascx>();
            ConfigRowGlobalStop = row;
            row.Content = new CompiledTemplateBuilder(BuildGlobalStopRowContent);
            row.InitializeAsUserControl(Page);
            row.ID = "ConfigRowGlobalStop";
            row.Title = GetResourceText("CONFIG_MEDIATUBE_PROGRAM_ON_STOP");
            row.Subtitle = GetResourceText("CONFIG_MEDIATUBE_GLOBAL_PROGRAM_ON_STOP_DESC");
            return row;
        }

        /// <summary>
        /// Template body of the Global tab: the play row first, then the stop row.
        /// </summary>
        private void BuildGlobalTabContent(Control container)
        {
            IParserAccessor parent = container;
            AddLiteral(parent, "\r\n        ");
            parent.AddParsedSubObject(BuildConfigRowGlobalPlay());
            AddLiteral(parent, "\r\n        ");
            parent.AddParsedSubObject(BuildConfigRowGlobalStop());
            AddLiteral(parent, "\r\n    ");
        }

        private usercontrols_config_configtabcontrol_ascx BuildConfigTabGlobal()
        {
            usercontrols_config_configtabcontrol_ascx tab = CreateControl<usercontrols_config_configtabcontrol_ascx>();
            ConfigTabGlobal = tab;
            tab.Content = new CompiledTemplateBuilder(BuildGlobalTabContent);
            tab.InitializeAsUserControl(Page);
            tab.ID = "ConfigTabGlobal";
            tab.Tab = GetResourceText("CONFIG_MEDIATUBE_GLOBAL_TAB");
            tab.Title = GetResourceText("CONFIG_MEDIATUBE_GLOBAL_AUDIO_SETTINGS");
            // The subtitle uses the same resource key as the Media Stores tab subtitle, so both
            // show the same text.
            tab.Subtitle = GetResourceText("CONFIG_MEDIATUBE_MEDIA_STORES_DESC");
            return tab;
        }

        /// <summary>
        /// Starts empty in this tree. It only renders children that other page code adds to
        /// PlaceHolderMediaStores.
        /// </summary>
        private PlaceHolder BuildPlaceHolderMediaStores()
        {
            PlaceHolder holder = CreateControl<PlaceHolder>();
            PlaceHolderMediaStores = holder;
            // Sets TemplateControl to the page, because a PlaceHolder is a plain web control and
            // not a user control with InitializeAsUserControl.
            holder.TemplateControl = this;
            holder.ID = "PlaceHolderMediaStores";
            return holder;
        }

        /// <summary>
        /// Fixed 180 by 40 green button. A server click runs ButtonCreateNewStoreClicked, and
        /// Page_Load also sets its client-side OnClientClick on first load.
        /// </summary>
        private usercontrols_button_ascx BuildButtonCreateNewStore()
        {
            usercontrols_button_ascx button = CreateControl<usercontrols_button_ascx>();
            ButtonCreateNewStore = button;
            button.InitializeAsUserControl(Page);
            button.ID = "ButtonCreateNewStore";
            button.Width = 180;
            button.Height = 40;
            button.Color = "Green";
            button.Text = GetResourceText("CONFIG_STORE_CREATE_NEW");
            button.Click += new EventHandler(ButtonCreateNewStoreClicked);
            return button;
        }

        private void BuildNewStoreRowContent(Control container)
        {
            IParserAccessor parent = container;
            // Wraps the button in a div floated right, so it sits at the right edge of the row.
            AddLiteral(parent, "\r\n                <div style=\"float:right\">\r\n                    ");
            parent.AddParsedSubObject(BuildButtonCreateNewStore());
            AddLiteral(parent, "\r\n                </div>\r\n            ");
        }

        private usercontrols_config_configrowcontrol_ascx BuildConfigRowNewStore()
        {
            usercontrols_config_configrowcontrol_ascx row = CreateControl<usercontrols_config_configrowcontrol_ascx>();
            ConfigRowNewStore = row;
            row.Content = new CompiledTemplateBuilder(BuildNewStoreRowContent);
            row.InitializeAsUserControl(Page);
            row.ID = "ConfigRowNewStore";
            row.Title = GetResourceText("CONFIG_MEDIATUBE_MEDIA_STORE_NEW");
            return row;
        }

        /// <summary>
        /// Plain Button with no text that renders with display:none. It is never visible but stays
        /// in the form, so a postback that names it still runs ButtonRefreshMediaStoresClicked.
        /// </summary>
        private Button BuildButtonRefreshMediaStores()
        {
            Button button = CreateControl<Button>();
            ButtonRefreshMediaStores = button;
            button.TemplateControl = this;
            // Applies the page theme's skin for Button before the ID and attributes are set.
            button.ApplyStyleSheetSkin(this);
            button.ID = "ButtonRefreshMediaStores";
            ((IAttributeAccessor)button).SetAttribute("style", "display:none");
            button.Click += new EventHandler(ButtonRefreshMediaStoresClicked);
            return button;
        }

        /// <summary>
        /// Template body of the Media Stores tab, in render order: the store placeholder, the new
        /// store row, then the hidden refresh button.
        /// </summary>
        private void BuildMediaStoresTabContent(Control container)
        {
            IParserAccessor parent = container;
            AddLiteral(parent, "\r\n        ");
            parent.AddParsedSubObject(BuildPlaceHolderMediaStores());
            AddLiteral(parent, "\r\n        ");
            parent.AddParsedSubObject(BuildConfigRowNewStore());
            AddLiteral(parent, "\r\n        ");
            parent.AddParsedSubObject(BuildButtonRefreshMediaStores());
            AddLiteral(parent, "\r\n    ");
        }

        private usercontrols_config_configtabcontrol_ascx BuildConfigTabMediaStores()
        {
            usercontrols_config_configtabcontrol_ascx tab = CreateControl<usercontrols_config_configtabcontrol_ascx>();
            ConfigTabMediaStores = tab;
            tab.Content = new CompiledTemplateBuilder(BuildMediaStoresTabContent);
            tab.InitializeAsUserControl(Page);
            tab.ID = "ConfigTabMediaStores";
            tab.Tab = GetResourceText("CONFIG_MEDIATUBE_MEDIA_STORES");
            tab.Title = GetResourceText("CONFIG_MEDIATUBE_MEDIA_STORES");
            tab.Subtitle = GetResourceText("CONFIG_MEDIATUBE_MEDIA_STORES_DESC");
            return tab;
        }

        /// <summary>
        /// Adds the function description control with no extra properties beyond its ID.
        /// </summary>
        private usercontrols_config_configtabfunctiondescriptioncontrol_ascx BuildConfigTabFunctionDesc()
        {
            usercontrols_config_configtabfunctiondescriptioncontrol_ascx desc = CreateControl<usercontrols_config_configtabfunctiondescriptioncontrol_ascx>();
            ConfigTabFunctionDesc = desc;
            desc.InitializeAsUserControl(Page);
            desc.ID = "ConfigTabFunctionDesc";
            return desc;
        }

        /// <summary>
        /// Fills the master's content area. The call order fixes the tab order: six tabs from the
        /// __BuildControl methods, then Announce, Global, Media Stores and the function
        /// description.
        /// </summary>
        private void BuildMainContent(Control container)
        {
            IParserAccessor parent = container;
            AddLiteral(parent, "\r\n\r\n");
            parent.AddParsedSubObject(__BuildControlConfigTabCommon());
            AddLiteral(parent, "\r\n");
            parent.AddParsedSubObject(__BuildControlConfigTabMediaTube());
            AddLiteral(parent, "\r\n");
            parent.AddParsedSubObject(__BuildControlConfigTabVisu());
            AddLiteral(parent, "\r\n");
            parent.AddParsedSubObject(__BuildControlConfigTabMixer());
            AddLiteral(parent, "\r\n");
            parent.AddParsedSubObject(__BuildControlConfigTabPrograms());
            AddLiteral(parent, "\r\n");
            parent.AddParsedSubObject(__BuildControlConfigTabExternalSources());
            AddLiteral(parent, "\r\n");
            parent.AddParsedSubObject(BuildConfigTabAnounce());
            AddLiteral(parent, "\r\n");
            parent.AddParsedSubObject(BuildConfigTabGlobal());
            AddLiteral(parent, "\r\n");
            parent.AddParsedSubObject(BuildConfigTabMediaStores());
            AddLiteral(parent, "\r\n");
            parent.AddParsedSubObject(BuildConfigTabFunctionDesc());
            AddLiteral(parent, "\r\n");
        }

        private void BuildControlTree()
        {
            // MasterPageFile must be set this early; ASP.NET rejects a change once PreInit has
            // passed.
            MasterPageFile = "~/MasterPages/Config.master";
            InitializeCulture();
            // The name must match a ContentPlaceHolder ID in Config.master, or the content cannot
            // be placed.
            AddContentTemplate("ContentPlaceHolder", new CompiledTemplateBuilder(BuildMainContent));
        }

        /// <summary>
        /// Base initialization runs first, then the tree is built, file dependencies are
        /// registered, and request validation is turned on for Form, QueryString and Cookies.
        /// </summary>
        protected override void FrameworkInitialize()
        {
            base.FrameworkInitialize();
            BuildControlTree();
            AddWrappedFileDependencies(__fileDependencies);
            Request.ValidateInput();
        }

        /// <summary>
        /// Returns a fixed number as the hash code of this page type, with no computation.
        /// </summary>
        public override int GetTypeHashCode()
        {
            return 1451516839;
        }

        /// <summary>
        /// Hands the request to the base page pipeline, which runs FrameworkInitialize and the page
        /// events.
        /// </summary>
        public override void ProcessRequest(HttpContext context)
        {
            base.ProcessRequest(context);
        }
    }
}
