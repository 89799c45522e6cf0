/*
 * Builds part of the import page's control tree in code. One method assembles the hidden second
 * step of the assistant by interleaving raw HTML fragments with controls returned by separate
 * builder methods. Small builders create individual literals and a label. Each builder creates its
 * control, stores it in the page field of the same name where there is one, sets its ID and
 * returns it, and the caller adds it to a parent collection. The order of additions matters,
 * because the HTML fragments open and close table cells and divs that only balance when controls
 * are added in exactly this sequence.
 */
using System;
using System.Globalization;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;

namespace ASP
{
    public partial class panels_computer_assistants_importexport_csvimport_aspx : global::Panels_Computer_Assistants_ImportExport_CSVImport, System.Web.IHttpHandler
    {
        // Step 2 of the assistant: column assignment, templates and delete options
        private HtmlGenericControl __BuildControldiv_step2()
        {
            HtmlGenericControl step2 = new HtmlGenericControl("div");
            // The div is kept in the page field so other page code can reach the step container.
            div_step2 = step2;
            // Setting TemplateControl makes this page the owner against which the div resolves
            // relative paths and resources.
            step2.TemplateControl = this;
            step2.ID = "div_step2";
            // The inline display:none renders the whole step hidden until something changes that
            // style.
            step2.Attributes.Add("style", "display:none");

            ControlCollection content = step2.Controls;
            // Wraps each markup fragment in a LiteralControl, so static HTML and server controls
            // sit in one collection in render order.
            Action<string> addHtml = html => content.Add(new LiteralControl(html));

            // Data preview and filter
            addHtml("\r\n<table class=\"tableproperties\" cellspacing=\"2\" cellpadding=\"10\" style=\"width:900px\">\r\n<tr>\r\n<td><b>\r\n");
            content.Add(__BuildControl__control9());
            addHtml(" \r\n</b></td>\r\n<td>\r\n<div style=\"font-family:Courier New\">\r\n");
            // The preview literal is placed inside a Courier New div, so its text renders in a
            // monospaced font.
            content.Add(__BuildControlLiteralData());
            addHtml("\r\n</div>\r\n</td>\r\n</tr>\r\n\r\n<tr>\r\n<td><b>\r\n");
            content.Add(__BuildControl__control10());
            addHtml(" \r\n</b></td>\r\n<td>\r\n");
            // The filter checkbox, column list, filter text box and the controls between them all
            // share one table cell, in this order.
            content.Add(__BuildControlCheckBoxFilter());
            addHtml("\r\n");
            content.Add(__BuildControlListBoxFilterColumn());
            addHtml("\r\n");
            content.Add(__BuildControl__control11());
            addHtml(" \r\n");
            content.Add(__BuildControlTextBoxFilterText());
            addHtml("\r\n");
            content.Add(__BuildControl__control12());

            // Node name
            addHtml(" \r\n</td>\r\n</tr>\r\n<tr>\r\n<td><b>\r\n");
            content.Add(__BuildControl__control13());
            addHtml("   \r\n</b></td>\r\n<td>\r\n");
            content.Add(__BuildControlListBoxNodeName());
            addHtml("<br/>\r\n<div style=\"font-size:smaller\">\r\n");
            content.Add(__BuildControl__control14());

            // Node creation and templates
            addHtml("   \r\n</div>\r\n</td>\r\n</tr>\r\n<tr>\r\n<td><b>\r\n");
            content.Add(__BuildControl__control15());
            addHtml(" \r\n</b></td>\r\n<td>\r\n");
            content.Add(__BuildControlCheckBoxCreateNodeIfNotExist());
            addHtml("\r\n<br /><br />\r\n");
            content.Add(__BuildControlCheckBoxIfExistOverwrite());
            addHtml("\r\n<br /><br />\r\n\r\n");
            content.Add(__BuildControlRadioButtonStandardTemplate());
            addHtml(":\r\n");
            content.Add(__BuildControlListBoxStandardTemplate());
            addHtml("\r\n<br /><br />\r\n\r\n");
            content.Add(__BuildControlRadioButtonConditionalTemplate());
            addHtml(":\r\n");
            content.Add(__BuildControlListBoxConditionalColumn());
            addHtml("\r\n<br /><br />\r\n\r\n");
            content.Add(__BuildControlDivConditionalTemplate());
            addHtml("\r\n</td>\r\n</tr>\r\n<tr>\r\n<td><b>\r\n");
            content.Add(__BuildControl__control16());

            // Twelve assignment rows: column >> attribute, name suffix
            Func<Control>[] assignmentRows =
            {
                __BuildControlListBoxAssignmentRow1, __BuildControlListBoxAssignmentRow2, __BuildControlListBoxAssignmentRow3,
                __BuildControlListBoxAssignmentRow4, __BuildControlListBoxAssignmentRow5, __BuildControlListBoxAssignmentRow6,
                __BuildControlListBoxAssignmentRow7, __BuildControlListBoxAssignmentRow8, __BuildControlListBoxAssignmentRow9,
                __BuildControlListBoxAssignmentRow10, __BuildControlListBoxAssignmentRow11, __BuildControlListBoxAssignmentRow12
            };
            Func<Control>[] assignmentAttributes =
            {
                __BuildControlListBoxAssignmentAttr1, __BuildControlListBoxAssignmentAttr2, __BuildControlListBoxAssignmentAttr3,
                __BuildControlListBoxAssignmentAttr4, __BuildControlListBoxAssignmentAttr5, __BuildControlListBoxAssignmentAttr6,
                __BuildControlListBoxAssignmentAttr7, __BuildControlListBoxAssignmentAttr8, __BuildControlListBoxAssignmentAttr9,
                __BuildControlListBoxAssignmentAttr10, __BuildControlListBoxAssignmentAttr11, __BuildControlListBoxAssignmentAttr12
            };
            Func<Control>[] assignmentDivs =
            {
                __BuildControldiv_assignment1, __BuildControldiv_assignment2, __BuildControldiv_assignment3,
                __BuildControldiv_assignment4, __BuildControldiv_assignment5, __BuildControldiv_assignment6,
                __BuildControldiv_assignment7, __BuildControldiv_assignment8, __BuildControldiv_assignment9,
                __BuildControldiv_assignment10, __BuildControldiv_assignment11, __BuildControldiv_assignment12
            };
            // Holds 24 builders, two per assignment row: row n uses entries 2n and 2n+1, so row 0
            // takes control17 and control18 and row 11 takes control39 and control40.
            Func<Control>[] assignmentLabels =
            {
                __BuildControl__control17, __BuildControl__control18, __BuildControl__control19, __BuildControl__control20,
                __BuildControl__control21, __BuildControl__control22, __BuildControl__control23, __BuildControl__control24,
                __BuildControl__control25, __BuildControl__control26, __BuildControl__control27, __BuildControl__control28,
                __BuildControl__control29, __BuildControl__control30, __BuildControl__control31, __BuildControl__control32,
                __BuildControl__control33, __BuildControl__control34, __BuildControl__control35, __BuildControl__control36,
                __BuildControl__control37, __BuildControl__control38, __BuildControl__control39, __BuildControl__control40
            };
            Func<Control>[] assignmentSuffixes =
            {
                __BuildControlTextBoxAssignmentSuffix1, __BuildControlTextBoxAssignmentSuffix2, __BuildControlTextBoxAssignmentSuffix3,
                __BuildControlTextBoxAssignmentSuffix4, __BuildControlTextBoxAssignmentSuffix5, __BuildControlTextBoxAssignmentSuffix6,
                __BuildControlTextBoxAssignmentSuffix7, __BuildControlTextBoxAssignmentSuffix8, __BuildControlTextBoxAssignmentSuffix9,
                __BuildControlTextBoxAssignmentSuffix10, __BuildControlTextBoxAssignmentSuffix11, __BuildControlTextBoxAssignmentSuffix12
            };

            // The first prefix closes the bold heading cell opened before control16, opens the
            // value cell and starts the first row div.
            string rowPrefix = " \r\n</b></td> \r\n<td>\r\n<div style=\"clear:both;float:left\">\r\n";
            // The five arrays must stay aligned. The loop runs assignmentRows.Length times (12)
            // and indexes the other arrays with the same row, so an array shorter than that throws
            // IndexOutOfRangeException.
            for (int row = 0; row < assignmentRows.Length; row++)
            {
                addHtml(rowPrefix);
                content.Add(assignmentRows[row]());
                addHtml(" >>\r\n");
                content.Add(assignmentAttributes[row]());
                addHtml("\r\n</div>\r\n");
                content.Add(assignmentDivs[row]());
                // This opens a second left-floating div holding the row's two labels and its
                // suffix box; the loop leaves it open.
                addHtml("\r\n<div style=\"float:left;font-size:smaller\">\r\n&nbsp;\r\n");
                content.Add(assignmentLabels[row * 2]());
                addHtml("\r\n");
                content.Add(assignmentLabels[row * 2 + 1]());
                addHtml("\r\n");
                content.Add(assignmentSuffixes[row]());

                // After the first row, the prefix instead closes the previous row's open div and
                // adds a line break. clear:both then starts the next row div on its own line.
                rowPrefix = " \r\n</div>\r\n<br />\r\n\r\n<div style=\"clear:both;float:left\">\r\n";
            }

            // Closes the last row's open div, then opens a cleared div for the ignore-empty
            // checkbox below all rows.
            addHtml("\r\n</div>\r\n<div style=\"clear:both;float:left\">\r\n<br />\r\n");
            content.Add(__BuildControlCheckBoxIgnoreEmptyValue());

            // Delete node
            addHtml("\r\n</div>\r\n</td>\r\n</tr>\r\n<tr>\r\n<td>\r\n<b>\r\n");
            // The delete options row follows the same heading-cell and value-cell layout as the
            // rows above.
            content.Add(__BuildControl__control41());
            addHtml(" \r\n</b> \r\n</td>\r\n<td>\r\n");
            content.Add(__BuildControlCheckBoxDeleteNode());
            addHtml("\r\n");
            content.Add(__BuildControlListBoxDeleteNode());
            addHtml("\r\n");
            content.Add(__BuildControl__control42());
            addHtml("  ");
            content.Add(__BuildControlTextBoxDeleteNode());
            addHtml(" \r\n");
            content.Add(__BuildControl__control43());
            addHtml(" \r\n</td>\r\n</tr>\r\n");
            // The validation row is added as a control between the delete row and the button row,
            // outside any literal tr markup.
            content.Add(__BuildControltr_validation());

            // Buttons
            addHtml("\r\n<tr>\r\n<td>\r\n</td>\r\n<td>\r\n");
            content.Add(__BuildControlButton1());
            addHtml("\r\n");
            content.Add(__BuildControlButton2());
            // Closes the button row and the table opened at the start of the step.
            addHtml("\r\n</td>\r\n</tr>\r\n</table>\r\n");

            return step2;
        }

        /// <summary>
        /// Creates the literal, stores it in its page field and sets its ID; no text is set here,
        /// so it renders empty unless page code fills it.
        /// </summary>
        private Literal __BuildControlLiteralSummaryError()
        {
            Literal literal = new Literal();
            LiteralSummaryError = literal;
            literal.ID = "LiteralSummaryError";
            return literal;
        }

        private Literal __BuildControlLiteralSummaryErrorMessage()
        {
            Literal literal = new Literal();
            LiteralSummaryErrorMessage = literal;
            literal.ID = "LiteralSummaryErrorMessage";
            return literal;
        }

        /// <summary>
        /// Follows the same pattern as the other literal builders. The field and ID keep the
        /// spelling LiteralSummery, and both must match wherever page code refers to them.
        /// </summary>
        private Literal __BuildControlLiteralSummery()
        {
            Literal literal = new Literal();
            LiteralSummery = literal;
            literal.ID = "LiteralSummery";
            return literal;
        }

        // Caption for the created file
        private Label __BuildControl__control47()
        {
            Label label = new Label();
            // Applies the page's stylesheet-theme skin for Label before the text is assigned.
            label.ApplyStyleSheetSkin(this);
            // The caption comes from the global resource class Resource under key
            // CONFIG_CSV_CREATED in the current culture. A missing resource gives null, which
            // Convert.ToString turns into an empty string.
            label.Text = Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_CSV_CREATED"), CultureInfo.CurrentCulture);
            // This label gets no ID and no page field, so page code can reach it only through the
            // collection it is added to.
            return label;
        }

        /// <summary>
        /// Creates the literal for the created-file output, stores it in LiteralCreated and sets
        /// its ID; its text is left for page code to set.
        /// </summary>
        private Literal __BuildControlLiteralCreated()
        {
            Literal literal = new Literal();
            LiteralCreated = literal;
            literal.ID = "LiteralCreated";
            return literal;
        }
    }
}
