using System;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;

namespace ASP {
    
    
    /// <summary>
    /// panels_computer_assistants_importexport_csvimport_aspx class.
    /// </summary>
    /// <remarks>
    /// Auto-generated class.
    /// </remarks>
    public partial class panels_computer_assistants_importexport_csvimport_aspx: global::Panels_Computer_Assistants_ImportExport_CSVImport, System.Web.IHttpHandler {

        private void SetUpTextBox(TextBox textBox, int idKey, int width) {
            textBox.ApplyStyleSheetSkin(this);
            textBox.ID = PageStrings.Get(idKey);
            textBox.Width = Unit.Pixel(width);
        }

        private void SetUpSingleRowList(ListBox list, int idKey, int width, int attributeKey, int attributeValueKey) {
            list.ApplyStyleSheetSkin(this);
            list.ID = PageStrings.Get(idKey);
            list.Rows = 1;
            list.SelectionMode = ListSelectionMode.Single;
            list.Width = Unit.Pixel(width);
            list.Attributes[PageStrings.Get(attributeKey)] = PageStrings.Get(attributeValueKey);
        }

        private TextBox BuildTextBoxCondition8() {
            TextBox textBox = new TextBox();
            TextBoxCondition8 = textBox;
            SetUpTextBox(textBox, 14236, 120);
            return textBox;
        }

        private ListBox BuildListBoxConditionCategory8() {
            ListBox list = new ListBox();
            ListBoxConditionCategory8 = list;
            SetUpSingleRowList(list, 14274, 160, 14328, 14342);
            list.AutoPostBack = true;
            list.SelectedIndexChanged += new EventHandler(ListBoxConditionCategory_SelectedIndexChanged);
            return list;
        }

        private ListBox BuildListBoxConditionDevice8() {
            ListBox list = new ListBox();
            ListBoxConditionDevice8 = list;
            SetUpSingleRowList(list, 14380, 160, 14430, 14444);
            list.AutoPostBack = true;
            list.SelectedIndexChanged += new EventHandler(ListBoxConditionDevice_SelectedIndexChanged);
            return list;
        }

        private ListBox BuildListBoxCondition8() {
            ListBox list = new ListBox();
            ListBoxCondition8 = list;
            SetUpSingleRowList(list, 14482, 200, 14520, 14534);
            list.AutoPostBack = true;
            list.SelectedIndexChanged += new EventHandler(ListBoxConditionTemplate_SelectedIndexChanged);
            return list;
        }

        private HtmlGenericControl BuildDivConditionalTemplate() {
            HtmlGenericControl div = new HtmlGenericControl(PageStrings.Get(14572));
            DivConditionalTemplate = div;
            div.ID = PageStrings.Get(14582);
            div.Attributes[PageStrings.Get(14630)] = PageStrings.Get(14644);

            // eight condition rows: text box, category, device and condition lists
            Func<Control>[] builders = {
                BuildTextBoxCondition1, BuildListBoxConditionCategory1, BuildListBoxConditionDevice1, BuildListBoxCondition1,
                BuildTextBoxCondition2, BuildListBoxConditionCategory2, BuildListBoxConditionDevice2, BuildListBoxCondition2,
                BuildTextBoxCondition3, BuildListBoxConditionCategory3, BuildListBoxConditionDevice3, BuildListBoxCondition3,
                BuildTextBoxCondition4, BuildListBoxConditionCategory4, BuildListBoxConditionDevice4, BuildListBoxCondition4,
                BuildTextBoxCondition5, BuildListBoxConditionCategory5, BuildListBoxConditionDevice5, BuildListBoxCondition5,
                BuildTextBoxCondition6, BuildListBoxConditionCategory6, BuildListBoxConditionDevice6, BuildListBoxCondition6,
                BuildTextBoxCondition7, BuildListBoxConditionCategory7, BuildListBoxConditionDevice7, BuildListBoxCondition7,
                BuildTextBoxCondition8, BuildListBoxConditionCategory8, BuildListBoxConditionDevice8, BuildListBoxCondition8
            };
            int[] literalsAfter = {
                14792, 14852, 14908, 14964,
                15088, 15148, 15204, 15260,
                15384, 15444, 15500, 15556,
                15680, 15740, 15796, 15852,
                15976, 16036, 16092, 16148,
                16272, 16332, 16388, 16444,
                16568, 16628, 16684, 16740,
                16904, 16964, 17020, 17076
            };

            IParserAccessor parser = div;
            parser.AddParsedSubObject(new LiteralControl(PageStrings.Get(14672)));
            for (int i = 0; i < builders.Length; i++) {
                parser.AddParsedSubObject(builders[i]());
                parser.AddParsedSubObject(new LiteralControl(PageStrings.Get(literalsAfter[i])));
            }
            return div;
        }

        private ListBox BuildListBoxAssignmentRow1() {
            ListBox list = new ListBox();
            ListBoxAssignmentRow1 = list;
            SetUpSingleRowList(list, 17200, 180, 17246, 17260);
            return list;
        }

        private ListBox BuildListBoxAssignmentAttr1() {
            ListBox list = new ListBox();
            ListBoxAssignmentAttr1 = list;
            SetUpSingleRowList(list, 17298, 180, 17346, 17360);
            list.AutoPostBack = true;
            list.SelectedIndexChanged += new EventHandler(ListBoxAssignmentAttribut_SelectedIndexChanged);
            return list;
        }

        private TextBox BuildTextBoxAssignmentAttr1() {
            TextBox textBox = new TextBox();
            TextBoxAssignmentAttr1 = textBox;
            SetUpTextBox(textBox, 17398, 120);
            return textBox;
        }

        private HtmlGenericControl BuildDivAssignment1() {
            HtmlGenericControl div = new HtmlGenericControl(PageStrings.Get(17446));
            div_assignment1 = div;
            div.ID = PageStrings.Get(17456);
            div.Attributes[PageStrings.Get(17490)] = PageStrings.Get(17504);
            IParserAccessor parser = div;
            parser.AddParsedSubObject(new LiteralControl(PageStrings.Get(17554)));
            parser.AddParsedSubObject(BuildTextBoxAssignmentAttr1());
            parser.AddParsedSubObject(new LiteralControl(PageStrings.Get(17622)));
            return div;
        }

        private TextBox BuildTextBoxAssignmentSuffix1() {
            TextBox textBox = new TextBox();
            TextBoxAssignmentSuffix1 = textBox;
            SetUpTextBox(textBox, 17670, 100);
            return textBox;
        }

        private ListBox BuildListBoxAssignmentRow2() {
            ListBox list = new ListBox();
            ListBoxAssignmentRow2 = list;
            SetUpSingleRowList(list, 17722, 180, 17768, 17782);
            return list;
        }

        private ListBox BuildListBoxAssignmentAttr2() {
            ListBox list = new ListBox();
            ListBoxAssignmentAttr2 = list;
            SetUpSingleRowList(list, 17820, 180, 17868, 17882);
            list.AutoPostBack = true;
            list.SelectedIndexChanged += new EventHandler(ListBoxAssignmentAttribut_SelectedIndexChanged);
            return list;
        }

        private TextBox BuildTextBoxAssignmentAttr2() {
            TextBox textBox = new TextBox();
            TextBoxAssignmentAttr2 = textBox;
            SetUpTextBox(textBox, 17920, 120);
            return textBox;
        }

        private HtmlGenericControl BuildDivAssignment2() {
            HtmlGenericControl div = new HtmlGenericControl(PageStrings.Get(17968));
            div_assignment2 = div;
            div.ID = PageStrings.Get(17978);
            div.Attributes[PageStrings.Get(18012)] = PageStrings.Get(18026);
            IParserAccessor parser = div;
            parser.AddParsedSubObject(new LiteralControl(PageStrings.Get(18076)));
            parser.AddParsedSubObject(BuildTextBoxAssignmentAttr2());
            parser.AddParsedSubObject(new LiteralControl(PageStrings.Get(18144)));
            return div;
        }

        private TextBox BuildTextBoxAssignmentSuffix2() {
            TextBox textBox = new TextBox();
            TextBoxAssignmentSuffix2 = textBox;
            SetUpTextBox(textBox, 18192, 100);
            return textBox;
        }

        private ListBox BuildListBoxAssignmentRow3() {
            ListBox list = new ListBox();
            ListBoxAssignmentRow3 = list;
            SetUpSingleRowList(list, 18244, 180, 18290, 18304);
            return list;
        }

        private ListBox BuildListBoxAssignmentAttr3() {
            ListBox list = new ListBox();
            ListBoxAssignmentAttr3 = list;
            SetUpSingleRowList(list, 18342, 180, 18390, 18404);
            list.AutoPostBack = true;
            list.SelectedIndexChanged += new EventHandler(ListBoxAssignmentAttribut_SelectedIndexChanged);
            return list;
        }

        private TextBox BuildTextBoxAssignmentAttr3() {
            TextBox textBox = new TextBox();
            TextBoxAssignmentAttr3 = textBox;
            SetUpTextBox(textBox, 18442, 120);
            return textBox;
        }
    }
}
