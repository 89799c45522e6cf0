/*
 * Builds, in code, the control tree for three tabs of a user-level settings page: assistants,
 * energy and panels. Each tab builder creates a config tab control, stores it in a page field and
 * attaches a template callback that fills in rows only when the tab instantiates its content. Rows
 * and buttons are all made through CreateLayoutControl, which uses the registered web object
 * activator when there is one. AddParsed puts a whitespace literal before each control so the
 * rendered markup keeps its line breaks and indentation. Reset buttons are kept in page fields and
 * have the page's click handlers attached.
 */
using System;
using System.Globalization;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;

namespace ASP
{
    public partial class panels_computer_assistants_security_configuserlevels_aspx : global::Panels_Computer_Assistants_Security_ConfigUserLevels, IHttpHandler
    {
        #region constants
        /// <summary>
        /// Whitespace-only literals placed between controls, so they change only the layout of the
        /// emitted markup; GroupSpacing adds a blank line before the first row of each group.
        /// </summary>
        private const string RowSpacing = "\r\n        ";
        private const string GroupSpacing = "\r\n        \r\n        ";
        private const string ContentEndSpacing = "\r\n    ";
        private const string ButtonSpacing = "\r\n                ";
        private const string ButtonEndSpacing = "\r\n            ";
        #endregion

        #region assistants tab
        /// <summary>
        /// The tab is assigned to ConfigTabAssistants right after it is created, so the page field
        /// refers to the same instance that is configured and returned. Assigning the
        /// CompiledTemplateBuilder only stores the callback; BuildAssistantsTabContent runs when
        /// the tab instantiates its Content template.
        /// </summary>
        private usercontrols_config_configtabcontrol_ascx __BuildControlConfigTabAssistants()
        {
            usercontrols_config_configtabcontrol_ascx tab = CreateLayoutControl<usercontrols_config_configtabcontrol_ascx>();
            ConfigTabAssistants = tab;
            tab.Content = new CompiledTemplateBuilder(BuildAssistantsTabContent);
            tab.InitializeAsUserControl(Page);
            tab.ID = "ConfigTabAssistants";
            tab.HideSaveButton = true;
            tab.Tab = GetResourceText("ASSISTANT");
            tab.Title = GetResourceText("CONFIG_USER_LEVEL_ASSISTANT_TITLE");
            return tab;
        }

        /// <summary>
        /// The order of these calls sets the order in which rows render. Each GroupSpacing call
        /// starts a new visual group, and the RowSpacing calls that follow add rows to that group.
        /// </summary>
        private void BuildAssistantsTabContent(Control container)
        {
            IParserAccessor parser = container;

            AddParsed(parser, GroupSpacing, __BuildControl__control41());
            AddParsed(parser, RowSpacing, __BuildControl__control42());
            AddParsed(parser, RowSpacing, __BuildControl__control43());

            AddParsed(parser, GroupSpacing, __BuildControl__control44());
            AddParsed(parser, RowSpacing, __BuildControl__control45());
            AddParsed(parser, RowSpacing, __BuildControl__control46());
            AddParsed(parser, RowSpacing, __BuildControl__control47());

            AddParsed(parser, GroupSpacing, __BuildControl__control48());
            AddParsed(parser, RowSpacing, __BuildControl__control49());
            AddParsed(parser, RowSpacing, __BuildControl__control50());

            AddParsed(parser, GroupSpacing, __BuildControl__control51());
            AddParsed(parser, RowSpacing, __BuildControl__control52());
            AddParsed(parser, RowSpacing, __BuildControl__control53());
            AddParsed(parser, RowSpacing, __BuildControl__control54());
            AddParsed(parser, RowSpacing, __BuildControl__control55());

            AddParsed(parser, GroupSpacing, __BuildControl__control56());
            AddParsed(parser, RowSpacing, __BuildControl__control57());
            AddParsed(parser, RowSpacing, __BuildControl__control58());
            AddParsed(parser, RowSpacing, __BuildControl__control59());
            AddParsed(parser, RowSpacing, __BuildControl__control60());
            AddParsed(parser, RowSpacing, __BuildControl__control61());

            AddParsed(parser, GroupSpacing, __BuildControl__control62());
            AddParsed(parser, RowSpacing, __BuildControl__control63());
            AddParsed(parser, RowSpacing, __BuildControl__control64());

            AddParsed(parser, GroupSpacing, __BuildControl__control65());
            AddParsed(parser, RowSpacing, __BuildControl__control66());
            AddParsed(parser, RowSpacing, __BuildControl__control67());

            AddParsed(parser, GroupSpacing, __BuildControl__control68());
            AddParsed(parser, RowSpacing, __BuildControl__control69());
            AddParsed(parser, RowSpacing, __BuildControl__control70());

            AddParsed(parser, GroupSpacing, __BuildControl__control71());
            AddParsed(parser, RowSpacing, __BuildControl__control72());
            AddParsed(parser, RowSpacing, __BuildControl__control73());
            AddParsed(parser, RowSpacing, __BuildControl__control74());

            AddParsed(parser, GroupSpacing, __BuildControl__control75());
            AddParsed(parser, RowSpacing, __BuildControl__control76());
            AddParsed(parser, RowSpacing, __BuildControl__control77());

            AddParsed(parser, GroupSpacing, __BuildControl__control78());
            AddParsed(parser, RowSpacing, __BuildControl__control79());

            AddParsed(parser, GroupSpacing, __BuildControl__control80());
            AddParsed(parser, RowSpacing, __BuildControlPlaceHolderAssistantsShow());
            AddParsed(parser, RowSpacing, __BuildControl__control81());
            AddParsed(parser, RowSpacing, __BuildControl__control82());

            // A trailing literal follows the last row, so the template's content ends with the
            // closing indentation.
            parser.AddParsedSubObject(new LiteralControl(ContentEndSpacing));
        }
        #endregion

        #region energy tab
        /// <summary>
        /// Same steps as the assistants tab, with the energy resource keys and ConfigTabEnergy as
        /// the stored field.
        /// </summary>
        private usercontrols_config_configtabcontrol_ascx __BuildControlConfigTabEnergy()
        {
            usercontrols_config_configtabcontrol_ascx tab = CreateLayoutControl<usercontrols_config_configtabcontrol_ascx>();
            ConfigTabEnergy = tab;
            tab.Content = new CompiledTemplateBuilder(BuildEnergyTabContent);
            tab.InitializeAsUserControl(Page);
            tab.ID = "ConfigTabEnergy";
            tab.HideSaveButton = true;
            tab.Tab = GetResourceText("ENERGY");
            tab.Title = GetResourceText("CONFIG_USER_LEVEL_ENERGY_TITLE");
            return tab;
        }

        /// <summary>
        /// Unlike the assistants tab, this content has no group breaks: two user-right rows
        /// followed by the default-rights row, each preceded by RowSpacing.
        /// </summary>
        private void BuildEnergyTabContent(Control container)
        {
            IParserAccessor parser = container;

            AddParsed(parser, RowSpacing, CreateUserRightRow("Energy_Show"));
            AddParsed(parser, RowSpacing, CreateUserRightRow("Energy_Edit"));
            // The button builder is passed as a template method, so the reset button is created
            // only when the row instantiates its Content template, not at this point.
            AddParsed(parser, RowSpacing, CreateDefaultRightsRow(BuildEnergyResetButtonContent));

            parser.AddParsedSubObject(new LiteralControl(ContentEndSpacing));
        }

        /// <summary>
        /// Template callback for the energy default-rights row. The button gets deeper indentation,
        /// and the end literal closes it at the row's level.
        /// </summary>
        private void BuildEnergyResetButtonContent(Control container)
        {
            IParserAccessor parser = container;

            AddParsed(parser, ButtonSpacing, BuildButtonEnergyReset());

            parser.AddParsedSubObject(new LiteralControl(ButtonEndSpacing));
        }

        /// <summary>
        /// Storing the button in ButtonEnergyReset lets the page reach the instance that was wired
        /// to ButtonEnergyResetClicked.
        /// </summary>
        private usercontrols_button_ascx BuildButtonEnergyReset()
        {
            usercontrols_button_ascx button = CreateResetButton("ButtonEnergyReset", ButtonEnergyResetClicked);
            ButtonEnergyReset = button;
            return button;
        }
        #endregion

        #region panels tab
        /// <summary>
        /// Fills the panels tab: a bold "show" header with an empty placeholder beneath it, a bold
        /// "change" header with four panel user-right rows, then the default-rights row with its
        /// reset button.
        /// </summary>
        private void __BuildControl__control89(Control container)
        {
            IParserAccessor parser = container;

            AddParsed(parser, RowSpacing, CreateHeaderRow("CONFIG_USER_RIGHT_SHOW"));
            AddParsed(parser, RowSpacing, BuildPlaceHolderPanelShow());
            AddParsed(parser, RowSpacing, CreateHeaderRow("CHANGE"));
            AddParsed(parser, RowSpacing, CreateUserRightRow("Panel_Add"));
            AddParsed(parser, RowSpacing, CreateUserRightRow("Panel_Edit"));
            AddParsed(parser, RowSpacing, CreateUserRightRow("Panel_Delete"));
            AddParsed(parser, RowSpacing, CreateUserRightRow("Panel_Prg"));
            AddParsed(parser, RowSpacing, CreateDefaultRightsRow(BuildPanelResetButtonContent));

            parser.AddParsedSubObject(new LiteralControl(ContentEndSpacing));
        }

        /// <summary>
        /// The placeholder gets no children here. It is kept in PlaceHolderPanelShow and given a
        /// fixed ID, and its TemplateControl is set to this page.
        /// </summary>
        private PlaceHolder BuildPlaceHolderPanelShow()
        {
            PlaceHolder placeHolder = CreateLayoutControl<PlaceHolder>();
            PlaceHolderPanelShow = placeHolder;
            placeHolder.TemplateControl = this;
            placeHolder.ID = "PlaceHolderPanelShow";
            return placeHolder;
        }

        /// <summary>
        /// Same pattern as the energy reset content, but builds the panel reset button.
        /// </summary>
        private void BuildPanelResetButtonContent(Control container)
        {
            IParserAccessor parser = container;

            AddParsed(parser, ButtonSpacing, BuildButtonPanelReset());

            parser.AddParsedSubObject(new LiteralControl(ButtonEndSpacing));
        }

        /// <summary>
        /// Kept in ButtonPanelReset, with ButtonPanelResetClicked attached through
        /// CreateResetButton.
        /// </summary>
        private usercontrols_button_ascx BuildButtonPanelReset()
        {
            usercontrols_button_ascx button = CreateResetButton("ButtonPanelReset", ButtonPanelResetClicked);
            ButtonPanelReset = button;
            return button;
        }
        #endregion

        #region methods
        /// <summary>
        /// The title comes from the global resource key, and IsBold marks the row as a section
        /// header instead of a setting.
        /// </summary>
        private usercontrols_config_configrowcontrol_ascx CreateHeaderRow(string titleKey)
        {
            usercontrols_config_configrowcontrol_ascx row = CreateLayoutControl<usercontrols_config_configrowcontrol_ascx>();
            row.InitializeAsUserControl(Page);
            row.IsBold = true;
            row.Title = GetResourceText(titleKey);
            return row;
        }

        /// <summary>
        /// The row is identified only by the user-right name string passed in, for example
        /// "Panel_Add". No title is set here.
        /// </summary>
        private usercontrols_config_configrowsecuritylevelcontrol_ascx CreateUserRightRow(string userRightName)
        {
            usercontrols_config_configrowsecuritylevelcontrol_ascx row = CreateLayoutControl<usercontrols_config_configrowsecuritylevelcontrol_ascx>();
            row.InitializeAsUserControl(Page);
            row.UserRightName = userRightName;
            return row;
        }

        /// <summary>
        /// The title and subtitle keys are fixed, so each caller, the energy tab included, gets the
        /// same default-rights texts; only the button content differs.
        /// </summary>
        private usercontrols_config_configrowcontrol_ascx CreateDefaultRightsRow(BuildTemplateMethod buildButtons)
        {
            usercontrols_config_configrowcontrol_ascx row = CreateLayoutControl<usercontrols_config_configrowcontrol_ascx>();
            row.Content = new CompiledTemplateBuilder(buildButtons);
            row.InitializeAsUserControl(Page);
            row.Title = GetResourceText("CONFIG_USER_LEVEL_DEFAULT_RIGHTS");
            row.Subtitle = GetResourceText("CONFIG_USER_LEVEL_PANEL_RIGHTS_RESET_DESC");
            return row;
        }

        /// <summary>
        /// Every reset button gets a fixed size of 150 by 40 and the same localized caption. The
        /// handler is added with +=, so each call attaches it once to a new button.
        /// </summary>
        private usercontrols_button_ascx CreateResetButton(string id, EventHandler onClick)
        {
            usercontrols_button_ascx button = CreateLayoutControl<usercontrols_button_ascx>();
            button.InitializeAsUserControl(Page);
            button.ID = id;
            button.Width = 150;
            button.Height = 40;
            button.Text = GetResourceText("BUTTON_RESET");
            button.Click += onClick;
            return button;
        }

        /// <summary>
        /// The literal is added before the control, so whitespace always comes first and the
        /// template's closing literal is added separately by the caller.
        /// </summary>
        private static void AddParsed(IParserAccessor parser, string spacing, Control control)
        {
            parser.AddParsedSubObject(new LiteralControl(spacing));
            parser.AddParsedSubObject(control);
        }

        /// <summary>
        /// When HttpRuntime.WebObjectActivator is set, creation is handed to it, which lets a
        /// dependency-injection container build the control, and the result is cast to T. Otherwise
        /// the parameterless constructor required by the new() constraint is used.
        /// </summary>
        private static T CreateLayoutControl<T>() where T : new()
        {
            IServiceProvider activator = HttpRuntime.WebObjectActivator;
            if (activator != null)
                return (T)activator.GetService(typeof(T));

            return new T();
        }

        /// <summary>
        /// Looks the key up in the global resource class named "Resource" and converts the result
        /// to text using the current culture. If the lookup returns null, Convert.ToString yields
        /// an empty string.
        /// </summary>
        private string GetResourceText(string key)
        {
            return Convert.ToString(GetGlobalResourceObject("Resource", key), CultureInfo.CurrentCulture);
        }
        #endregion
    }
}
