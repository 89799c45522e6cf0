/*
 * Builds, in code, the hidden table rows for a page's advanced panel settings: a security level
 * range, an empty header, a settings caption, nine URL text boxes, and the parts of an automatic
 * boot setting (an on/off list and day check boxes). Builders of named controls store the new
 * control in the matching protected field, so other page code can read or set it, and return it so
 * the caller can nest it in a cell or row. Captions come from the global "Resource" resources.
 * Literal markup is appended between child controls through IParserAccessor, in the order it
 * renders. The four rows carry an inline display:none, so they are sent to the browser but stay
 * hidden until that style changes.
 */
using System;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.HtmlControls;
using System.Globalization;

public partial class Panels_Computer_Assistants_PanelData_PanelConfig : System.Web.UI.Page
{
    public Panels_Computer_Assistants_PanelData_PanelConfig()
    {

    }

    protected System.Web.UI.WebControls.ListBox ListBoxSecurityToLevel;

    protected System.Web.UI.HtmlControls.HtmlTableRow tr_advanced_security;

    protected System.Web.UI.HtmlControls.HtmlTableRow tr_advanced_header;

    protected System.Web.UI.HtmlControls.HtmlTableRow tr_advanced;

    protected System.Web.UI.WebControls.TextBox TextBoxUrl1;

    protected System.Web.UI.WebControls.TextBox TextBoxUrl2;

    protected System.Web.UI.WebControls.TextBox TextBoxUrl3;

    protected System.Web.UI.WebControls.TextBox TextBoxUrl4;

    protected System.Web.UI.WebControls.TextBox TextBoxUrl5;

    protected System.Web.UI.WebControls.TextBox TextBoxUrl6;

    protected System.Web.UI.WebControls.TextBox TextBoxUrl7;

    protected System.Web.UI.WebControls.TextBox TextBoxUrl8;

    protected System.Web.UI.WebControls.TextBox TextBoxUrl9;

    protected System.Web.UI.HtmlControls.HtmlTableRow tr_advanced_links;

    protected System.Web.UI.WebControls.ListBox ListBoxAutoBoot;

    protected System.Web.UI.WebControls.CheckBox CheckBoxAutoBootSunday;

    protected System.Web.UI.WebControls.CheckBox CheckBoxAutoBootMonday;

    protected System.Web.UI.WebControls.Literal LiteralActUserLevel;

    /// <summary>
    /// Convert.ToString turns a null resource object (an unknown key) into an empty string, so
    /// callers get text rather than null.
    /// </summary>
    private string GetResourceText(string key)
    {
        return Convert.ToString(GetGlobalResourceObject("Resource", key), CultureInfo.CurrentCulture);
    }

    /// <summary>
    /// The skin is applied before the text is set, so the resource text is what the label shows.
    /// </summary>
    private Label CreateResourceLabel(string key)
    {
        Label label = new Label();
        label.ApplyStyleSheetSkin(this);
        label.Text = GetResourceText(key);
        return label;
    }

    /// <summary>
    /// AddParsedSubObject appends to the parent's child controls. The order of calls is therefore
    /// the order of the output.
    /// </summary>
    private static void AddMarkup(IParserAccessor parent, string markup)
    {
        parent.AddParsedSubObject(new LiteralControl(markup));
    }

    /// <summary>
    /// The opening and closing bold tags are separate literals around the label, so the label's
    /// output sits inside the &lt;b&gt; element.
    /// </summary>
    private HtmlTableCell CreateBoldCaptionCell(string resourceKey)
    {
        HtmlTableCell cell = new HtmlTableCell("td");
        IParserAccessor parser = cell;
        AddMarkup(parser, "\r\n        <b>\r\n            ");
        parser.AddParsedSubObject(CreateResourceLabel(resourceKey));
        AddMarkup(parser, "\r\n        </b>\r\n    ");
        return cell;
    }

    /// <summary>
    /// Rows = 1 with single selection makes the list box render as a one-line drop-down. The
    /// control is kept in the field so its selection can be read after postback.
    /// </summary>
    private ListBox BuildListBoxSecurityToLevel()
    {
        ListBoxSecurityToLevel = new ListBox();
        ListBoxSecurityToLevel.ApplyStyleSheetSkin(this);
        ListBoxSecurityToLevel.ID = "ListBoxSecurityToLevel";
        ListBoxSecurityToLevel.Rows = 1;
        ListBoxSecurityToLevel.SelectionMode = ListSelectionMode.Single;
        ListBoxSecurityToLevel.Width = Unit.Pixel(50);
        AddSecurityLevelItems(ListBoxSecurityToLevel.Items);
        return ListBoxSecurityToLevel;
    }

    private Literal BuildLiteralActUserLevel()
    {
        LiteralActUserLevel = new Literal();
        LiteralActUserLevel.ID = "LiteralActUserLevel";
        return LiteralActUserLevel;
    }

    /// <summary>
    /// The order matters for rendering: from-label, from-list, to-label, to-list, then "( current
    /// level &lt;b&gt;value&lt;/b&gt;)". The value is the LiteralActUserLevel literal, which
    /// renders nothing until its Text is assigned.
    /// </summary>
    private HtmlTableCell BuildSecurityLevelCell()
    {
        HtmlTableCell cell = new HtmlTableCell("td");
        IParserAccessor parser = cell;
        AddMarkup(parser, "\r\n        ");
        parser.AddParsedSubObject(BuildSecurityFromLabel());
        AddMarkup(parser, "\r\n        ");
        parser.AddParsedSubObject(BuildListBoxSecurityFromLevel());
        AddMarkup(parser, "\r\n        ");
        parser.AddParsedSubObject(BuildSecurityToLabel());
        AddMarkup(parser, "\r\n        ");
        parser.AddParsedSubObject(BuildListBoxSecurityToLevel());
        AddMarkup(parser, "\r\n        ( ");
        parser.AddParsedSubObject(CreateResourceLabel("CONFIG_PANEL_SECURITY_LEVEL_CURRENT"));
        AddMarkup(parser, "\r\n        <b>\r\n            ");
        parser.AddParsedSubObject(BuildLiteralActUserLevel());
        AddMarkup(parser, "\r\n        </b>)\r\n    ");
        return cell;
    }

    /// <summary>
    /// The row has a caption cell and the level cell. The inline style hides the whole row while
    /// keeping its controls in the page.
    /// </summary>
    private HtmlTableRow BuildAdvancedSecurityRow()
    {
        tr_advanced_security = new HtmlTableRow();
        tr_advanced_security.ID = "tr_advanced_security";
        tr_advanced_security.Attributes["style"] = "display:none";
        tr_advanced_security.Cells.Add(BuildSecurityCaptionCell());
        tr_advanced_security.Cells.Add(BuildSecurityLevelCell());
        return tr_advanced_security;
    }

    /// <summary>
    /// There is one empty cell spanning both columns. Its inline background-image:none takes
    /// precedence over any background image a stylesheet would give it.
    /// </summary>
    private HtmlTableRow BuildAdvancedHeaderRow()
    {
        tr_advanced_header = new HtmlTableRow();
        tr_advanced_header.ID = "tr_advanced_header";
        tr_advanced_header.Attributes["style"] = "display:none";

        HtmlTableCell cell = new HtmlTableCell("td");
        cell.ColSpan = 2;
        cell.Attributes["style"] = "background-image:none";
        tr_advanced_header.Cells.Add(cell);
        return tr_advanced_header;
    }

    /// <summary>
    /// The caption cell spans both columns, so this row acts as a section heading.
    /// </summary>
    private HtmlTableRow BuildAdvancedRow()
    {
        tr_advanced = new HtmlTableRow();
        tr_advanced.ID = "tr_advanced";
        tr_advanced.Attributes["style"] = "display:none";

        HtmlTableCell cell = CreateBoldCaptionCell("CONFIG_PANEL_PANEL_X_SETTINGS");
        cell.ColSpan = 2;
        tr_advanced.Cells.Add(cell);
        return tr_advanced;
    }

    /// <summary>
    /// Width is given through the style attribute as 100%, so each box fills its cell in the nested
    /// URL table.
    /// </summary>
    private TextBox CreateUrlTextBox(string id)
    {
        TextBox textBox = new TextBox();
        textBox.ApplyStyleSheetSkin(this);
        textBox.ID = id;
        textBox.Attributes["style"] = "width:100%";
        return textBox;
    }

    /// <summary>
    /// The fields are assigned before the array is built, so array position i matches the number i
    /// + 1 in the field name and in the caption.
    /// </summary>
    private HtmlTableCell BuildUrlCell()
    {
        TextBoxUrl1 = CreateUrlTextBox("TextBoxUrl1");
        TextBoxUrl2 = CreateUrlTextBox("TextBoxUrl2");
        TextBoxUrl3 = CreateUrlTextBox("TextBoxUrl3");
        TextBoxUrl4 = CreateUrlTextBox("TextBoxUrl4");
        TextBoxUrl5 = CreateUrlTextBox("TextBoxUrl5");
        TextBoxUrl6 = CreateUrlTextBox("TextBoxUrl6");
        TextBoxUrl7 = CreateUrlTextBox("TextBoxUrl7");
        TextBoxUrl8 = CreateUrlTextBox("TextBoxUrl8");
        TextBoxUrl9 = CreateUrlTextBox("TextBoxUrl9");
        TextBox[] urlBoxes = { TextBoxUrl1, TextBoxUrl2, TextBoxUrl3, TextBoxUrl4, TextBoxUrl5, TextBoxUrl6, TextBoxUrl7, TextBoxUrl8, TextBoxUrl9 };

        HtmlTableCell cell = new HtmlTableCell("td");
        IParserAccessor parser = cell;
        // For i = 0, the loop opens the nested table and its first row, labelled "URL1". For i = 1
        // to 8, it closes the previous cell and row and opens a new one, labelled "URL2" to
        // "URL9". Each box goes into the cell just opened.
        for (int i = 0; i < urlBoxes.Length; i++)
        {
            // Invariant culture keeps the digits of the caption the same under any request
            // culture.
            string number = (i + 1).ToString(CultureInfo.InvariantCulture);
            if (i == 0)
            {
                AddMarkup(parser, "\r\n        <table class=\"tablepropertiesempty\" style=\"width:100%;max-width:400px\">\r\n            <tr>\r\n                <td style=\"width:50px\">URL" + number + "</td>\r\n                <td>\r\n                    ");
            }
            else
            {
                AddMarkup(parser, "\r\n                </td>\r\n            </tr>\r\n            <tr>\r\n                <td>URL" + number + "</td>\r\n                <td>\r\n                    ");
            }
            parser.AddParsedSubObject(urlBoxes[i]);
        }
        // Closes the cell and row of the last box (URL9) and the nested table. Without it, the
        // markup left open by the loop would be unbalanced.
        AddMarkup(parser, "\r\n                </td>\r\n            </tr>\r\n        </table>\r\n    ");
        return cell;
    }

    private HtmlTableRow BuildAdvancedLinksRow()
    {
        tr_advanced_links = new HtmlTableRow();
        tr_advanced_links.ID = "tr_advanced_links";
        tr_advanced_links.Attributes["style"] = "display:none";
        tr_advanced_links.Cells.Add(CreateBoldCaptionCell("CONFIG_PANEL_PANEL_X_ADDITIONAL_LINKS"));
        tr_advanced_links.Cells.Add(BuildUrlCell());
        return tr_advanced_links;
    }

    private HtmlTableCell BuildAutoBootCaptionCell()
    {
        return CreateBoldCaptionCell("CONFIG_PANEL_PANEL_X_AUTOMATIC_BOOT");
    }

    private Label BuildAutoBootActivatedLabel()
    {
        return CreateResourceLabel("ACTIVATED");
    }

    /// <summary>
    /// The item values are the strings "true" and "false", so page code reading SelectedValue gets
    /// text and must parse it. ON is added first.
    /// </summary>
    private ListBox BuildListBoxAutoBoot()
    {
        ListBoxAutoBoot = new ListBox();
        ListBoxAutoBoot.ApplyStyleSheetSkin(this);
        ListBoxAutoBoot.ID = "ListBoxAutoBoot";
        ListBoxAutoBoot.Rows = 1;
        ListBoxAutoBoot.SelectionMode = ListSelectionMode.Single;
        ListBoxAutoBoot.Width = Unit.Pixel(50);
        ListBoxAutoBoot.Items.Add(new ListItem(GetResourceText("CHOICE_ON"), "true"));
        ListBoxAutoBoot.Items.Add(new ListItem(GetResourceText("CHOICE_OFF"), "false"));
        return ListBoxAutoBoot;
    }

    private Label BuildAutoBootDaysLabel()
    {
        return CreateResourceLabel("CONFIG_PANEL_PANEL_X_AUTOMATIC_BOOT_DAYS");
    }

    /// <summary>
    /// The ID is what server code uses to find the box. The caption is a short day name looked up
    /// by resource key.
    /// </summary>
    private CheckBox CreateDayCheckBox(string id, string resourceKey)
    {
        CheckBox checkBox = new CheckBox();
        checkBox.ApplyStyleSheetSkin(this);
        checkBox.ID = id;
        checkBox.Text = GetResourceText(resourceKey);
        return checkBox;
    }

    /// <summary>
    /// Stores the Sunday box in its field so its Checked state can be read or set elsewhere on the
    /// page.
    /// </summary>
    private CheckBox BuildCheckBoxAutoBootSunday()
    {
        CheckBoxAutoBootSunday = CreateDayCheckBox("CheckBoxAutoBootSunday", "DAY_SHORT_SUNDAY");
        return CheckBoxAutoBootSunday;
    }

    /// <summary>
    /// Stores the Monday box in its field, in the same way as Sunday, using the same shared check
    /// box builder.
    /// </summary>
    private CheckBox BuildCheckBoxAutoBootMonday()
    {
        CheckBoxAutoBootMonday = CreateDayCheckBox("CheckBoxAutoBootMonday", "DAY_SHORT_MONDAY");
        return CheckBoxAutoBootMonday;
    }
}
