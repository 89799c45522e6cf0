/*
 * Edits a binary-operator token through a dropdown. Page_Init passes the token and its parent to
 * Add and Remove and selects the matching entry. Page_Load toggles the add/remove panel and pads
 * the dropdown, and a new selection is written back to the token.
 */
using System;
using FunctionWizard;
using System.Web.UI.WebControls;
using VBScriptParser.ParserLogic;
using VBScriptParser;


public partial class UserControls_FunctionWizard_CompareControl : System.Web.UI.UserControl, IFunctionWizardControl
{
    public VBToken Token { get; set; }
    public VBToken ParentToken { get; set; }

    protected void Page_Init(object sender, EventArgs e)
    {
        Add.ParentToken = ParentToken;
        Add.Token = Token;
        Remove.ParentToken = ParentToken;
        Remove.Token = Token;

        for (int i = 0; i < DropDown.Items.Count; i++)
        {
            ListItem a = DropDown.Items[i];
            // The cast requires Token to be a BinaryOperator; without a matching value the default
            // selection stays.
            if (a.Value.Equals(((BinaryOperator) Token).Operator))
            {
                DropDown.SelectedIndex = i;
                return;
            }

        }
    }

    protected void Page_Load(object sender, EventArgs e)
    {
       
        // hide add and remove on start
        if (!IsPostBack)
        {
            addRemove.Visible = false;
        }
        else if (IsPostBack && Session["LastControlId"].ToString() == ClientID)
        {
            // only make this add/remove visible which was clicked before
            addRemove.Visible = true;
            // The panel shows only on the postback whose LastControlId session value equals this
            // ClientID, and Add stays hidden.
            Add.Visible = false;
        }
        else
        {
            addRemove.Visible = false;
        }

        // Padding is 83px when the selected value is one character long and 75px otherwise,
        // appended to any style text already set.
        if (DropDown.SelectedValue.Length != 1)
        {
            DropDown.Attributes["style"] = DropDown.Attributes["style"] + "padding-left : 75px;";
        }
        else
        {
            DropDown.Attributes["style"] = DropDown.Attributes["style"] + "padding-left : 83px;";
        }
    }

    protected void DropDown_OnSelectedIndexChanged(object sender, EventArgs e)
    {
        ((BinaryOperator)Token).Operator = DropDown.SelectedValue;
    }
}
