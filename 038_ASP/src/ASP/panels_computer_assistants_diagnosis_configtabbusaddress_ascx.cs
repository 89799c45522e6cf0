/*
 * Builds the control tree for the bus-address tab. The constructor sets the control's app-relative
 * path. FrameworkInitialize creates the tab control BusTab and adds it as this control's child,
 * and the tab's content template is BuildTabContent. That template adds the device placeholder and
 * a hidden row, and the row's own template is BuildRowContent, which adds a hidden panel with a
 * localized label. The DevicePlaceHolder, NoELemntsRow and NoElementsPanel fields set here are the
 * ones the base class's Page_Init reads and changes.
 */
#pragma warning disable 1591

using System.Globalization;
using System.Web.UI;
using System.Web.UI.WebControls;

namespace ASP {
    
    
    /// <summary>
    /// panels_computer_assistants_diagnosis_configtabbusaddress_ascx
    /// </summary>
    public class panels_computer_assistants_diagnosis_configtabbusaddress_ascx : global::Panels_Computer_Assistants_Diagnosis_ConfigTabBusAddress {

        public panels_computer_assistants_diagnosis_configtabbusaddress_ascx() {
            // LoadControl("DeviceControl.ascx") in the base class resolves its relative path
            // against the folder of this path.
            AppRelativeVirtualPath = "~/Panels/Computer/Assistants/Diagnosis/ConfigTabBusAddress.ascx";
        }

        protected override void FrameworkInitialize() {
            // The base setup runs before the tab is created, so the tab is added to an initialized
            // control.
            base.FrameworkInitialize();
            BusTab = new usercontrols_config_configtabcontrol_ascx();
            // The content template is assigned before InitializeAsUserControl, so the tab already
            // holds its template when it is initialized.
            BusTab.Content = new CompiledTemplateBuilder(BuildTabContent);
            BusTab.InitializeAsUserControl(Page);
            BusTab.ID = "BusTab";
            BusTab.HideSaveButton = true;
            ((IParserAccessor)this).AddParsedSubObject(BusTab);
        }

        /// <summary>
        /// Runs with the tab's content container and adds the children in markup order, with
        /// whitespace literals around them.
        /// </summary>
        private void BuildTabContent(Control container) {
            var parser = (IParserAccessor)container;
            parser.AddParsedSubObject(new LiteralControl("\r\n        "));

            DevicePlaceHolder = new PlaceHolder();
            // Setting TemplateControl ties the placeholder to this user control rather than to the
            // tab that instantiates the template.
            DevicePlaceHolder.TemplateControl = this;
            DevicePlaceHolder.ID = "DevicePlaceHolder";
            parser.AddParsedSubObject(DevicePlaceHolder);

            parser.AddParsedSubObject(new LiteralControl("\r\n\r\n        "));

            NoELemntsRow = new usercontrols_config_configrowcontrol_ascx();
            NoELemntsRow.Content = new CompiledTemplateBuilder(BuildRowContent);
            NoELemntsRow.InitializeAsUserControl(Page);
            NoELemntsRow.ID = "NoELemntsRow";
            // Hidden by default; Page_Init makes it visible only when no device control was added
            // to the placeholder.
            NoELemntsRow.Visible = false;
            parser.AddParsedSubObject(NoELemntsRow);

            parser.AddParsedSubObject(new LiteralControl("\r\n\r\n\r\n    "));
        }

        private void BuildRowContent(Control container) {
            var parser = (IParserAccessor)container;
            parser.AddParsedSubObject(new LiteralControl("\r\n                "));

            NoElementsPanel = new Panel();
            NoElementsPanel.TemplateControl = this;
            // Applies the page theme's skin for Panel before any children are added.
            NoElementsPanel.ApplyStyleSheetSkin(Page);
            NoElementsPanel.ID = "NoElementsPanel";
            // Hidden together with its row; Page_Init sets both to visible at the same time.
            NoElementsPanel.Visible = false;

            var panelParser = (IParserAccessor)NoElementsPanel;
            panelParser.AddParsedSubObject(new LiteralControl("\r\n                    "));
            var label = new Label();
            label.ApplyStyleSheetSkin(Page);
            // Reads the key from the "Resource" global resource file and converts it with the
            // current culture; a missing resource yields an empty string, not an exception.
            label.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_BUS_NO_ACTOR_SENSOR"), CultureInfo.CurrentCulture);
            panelParser.AddParsedSubObject(label);
            panelParser.AddParsedSubObject(new LiteralControl("\r\n                "));

            // The panel is added to the row only after its own children are in place.
            parser.AddParsedSubObject(NoElementsPanel);
            parser.AddParsedSubObject(new LiteralControl("\r\n            "));
        }
    }
}

#pragma warning restore 1591
