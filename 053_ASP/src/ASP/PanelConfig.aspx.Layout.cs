/*
 * Builds part of the page's control tree in code: the hidden advanced-features row, the security
 * header cell, and the labels and level lists beside it. Shared helpers make skinned labels whose
 * text is read from the global "Resource" file in the current culture, and single-row,
 * single-selection list boxes 50 pixels wide, filled either with localized On/Off choices or with
 * the levels 0 to 9. Several builders also store the control they create in a page field, so those
 * fields hold a control only after their builder has run.
 */
using System;
using System.Globalization;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;

namespace ASP
{
    public partial class panels_computer_assistants_paneldata_panelconfig_aspx : global::Panels_Computer_Assistants_PanelData_PanelConfig, System.Web.IHttpHandler
    {
        /// <summary>
        /// Closes the current cell and opens the next one in the same row, placing a control to the
        /// right of its label.
        /// </summary>
        private const string AdvancedFeaturesCellBreak = "\r\n                </td>\r\n                <td>\r\n                    ";
        /// <summary>
        /// Closes the current cell and row and opens a new row and cell, so the next label starts a
        /// fresh line.
        /// </summary>
        private const string AdvancedFeaturesRowBreak = "\r\n                </td>\r\n            </tr>\r\n            <tr>\r\n                <td>\r\n                    ";

        private Label CreateResourceLabel(string resourceKey)
        {
            Label label = new Label();
            label.ApplyStyleSheetSkin(this);
            // A null resource value becomes an empty string, so the label shows no text.
            label.Text = Convert.ToString(GetGlobalResourceObject("Resource", resourceKey), CultureInfo.CurrentCulture);
            return label;
        }

        private ListBox CreateSingleRowListBox(string id)
        {
            ListBox listBox = new ListBox();
            listBox.ApplyStyleSheetSkin(this);
            listBox.ID = id;
            listBox.Rows = 1;
            listBox.SelectionMode = ListSelectionMode.Single;
            listBox.Width = new Unit(50d, UnitType.Pixel);
            return listBox;
        }

        private ListBox CreateOnOffListBox(string id)
        {
            ListBox listBox = CreateSingleRowListBox(id);
            // Only the text is localized, while the values stay "true" and "false" in every
            // culture.
            listBox.Items.Add(new ListItem
            {
                Value = "true",
                Text = Convert.ToString(GetGlobalResourceObject("Resource", "CHOICE_ON"), CultureInfo.CurrentCulture)
            });
            listBox.Items.Add(new ListItem
            {
                Value = "false",
                Text = Convert.ToString(GetGlobalResourceObject("Resource", "CHOICE_OFF"), CultureInfo.CurrentCulture)
            });
            return listBox;
        }

        private static void AddSecurityLevelItems(ListItemCollection items)
        {
            // Adds ten items, 0 through 9 inclusive; with no Text set, each item shows its Value,
            // written in invariant culture so the digits never change with the user's locale.
            for (int level = 0; level <= 9; level++)
            {
                items.Add(new ListItem { Value = level.ToString(CultureInfo.InvariantCulture) });
            }
        }

        private HtmlTableCell BuildAdvancedFeaturesCell()
        {
            HtmlTableCell cell = new HtmlTableCell("td");
            IParserAccessor parser = cell;
            parser.AddParsedSubObject(new LiteralControl("\r\n        <table class=\"tablepropertiesempty\">\r\n            <tr>\r\n                <td style=\"width:150px\">\r\n                    "));

            // Entries go in label-then-control pairs, since the loop below chooses its separators
            // by index parity; the last four pairs also assign their list boxes to page fields
            // here.
            Control[] controls =
            {
                __BuildControl__control95(), __BuildControlListBoxFeatureMap(),
                __BuildControl__control99(), __BuildControlListBoxFeatureAssitants(),
                __BuildControl__control103(), __BuildControlListBoxFeatureEnergy(),
                __BuildControl__control107(), __BuildControlListBoxFeaturePanels(),
                CreateResourceLabel("AUDIO"), ListBoxFeatureMediaAudio = CreateOnOffListBox("ListBoxFeatureMediaAudio"),
                CreateResourceLabel("VIDEO"), ListBoxFeatureMediaVideo = CreateOnOffListBox("ListBoxFeatureMediaVideo"),
                CreateResourceLabel("INFORMATION"), ListBoxFeatureInformation = CreateOnOffListBox("ListBoxFeatureInformation"),
                CreateResourceLabel("CONFIGURATION"), ListBoxFeatureService = CreateOnOffListBox("ListBoxFeatureService")
            };

            // Trace: i=1 gets a cell break, so the list box sits beside label 0; i=2 gets a row
            // break, so the 16 entries form 8 rows of two cells.
            for (int i = 0; i < controls.Length; i++)
            {
                if (i > 0)
                {
                    parser.AddParsedSubObject(new LiteralControl(i % 2 == 1 ? AdvancedFeaturesCellBreak : AdvancedFeaturesRowBreak));
                }
                parser.AddParsedSubObject(controls[i]);
            }

            // Closes the last cell, the last row and the table opened by the first literal.
            parser.AddParsedSubObject(new LiteralControl("\r\n                </td>\r\n            </tr>\r\n        </table>\r\n    "));
            return cell;
        }

        private HtmlTableRow __BuildControltr_advanced_features()
        {
            HtmlTableRow row = new HtmlTableRow();
            // The field is set before the cells are built, so the row is reachable from the page
            // as soon as it exists.
            tr_advanced_features = row;
            row.ID = "tr_advanced_features";
            ((IAttributeAccessor)row).SetAttribute("style", "display:none");
            row.Cells.Add(__BuildControl__control92());
            row.Cells.Add(BuildAdvancedFeaturesCell());
            return row;
        }

        private HtmlTableCell __BuildControl__control128()
        {
            HtmlTableCell cell = new HtmlTableCell("td");
            IParserAccessor parser = cell;
            parser.AddParsedSubObject(new LiteralControl("\r\n        <b>\r\n            "));
            parser.AddParsedSubObject(CreateResourceLabel("SECURITY"));
            parser.AddParsedSubObject(new LiteralControl("\r\n        </b>\r\n    "));
            return cell;
        }

        private Label __BuildControl__control131()
        {
            return CreateResourceLabel("CONFIG_PANEL_SECURITY_LEVEL_FROM");
        }

        private ListBox __BuildControlListBoxSecurityFromLevel()
        {
            ListBox listBox = CreateSingleRowListBox("ListBoxSecurityFromLevel");
            ListBoxSecurityFromLevel = listBox;
            AddSecurityLevelItems(listBox.Items);
            return listBox;
        }

        private Label __BuildControl__control143()
        {
            return CreateResourceLabel("CONFIG_PANEL_SECURITY_LEVEL_TO");
        }

        /// <summary>
        /// Wraps the localized SECURITY label in bold markup inside one cell.
        /// </summary>
        private void __BuildControl__control144(ListItemCollection items)
        {
            // Fills the given collection with the same 0 to 9 levels as ListBoxSecurityFromLevel,
            // so both lists offer the same range.
            AddSecurityLevelItems(items);
        }
    }
}
