/*
 * Edits one binary-operator token of the function wizard. Page_Init hands the token and its parent
 * to the Add and Remove child controls and preselects the dropdown entry whose value equals the
 * operator. Choosing another entry writes the new value back to the token.
 */
using System;
using FunctionWizard;
using System.Web.UI.WebControls;
using VBScriptParser.ParserLogic;
using VBScriptParser;



public partial class UserControls_FunctionWizard_CalculateControl : System.Web.UI.UserControl, IFunctionWizardControl
{
    public VBToken Token { set; get; }
    public VBToken ParentToken { set; get; }

    protected void Page_Init(object sender, EventArgs e)
    {
        Add.ParentToken = ParentToken;
        Add.Token = Token;
        Remove.ParentToken = ParentToken;
        Remove.Token = Token;

        for (int i = 0; i < CalculateDropDown.Items.Count; i++)
        {
            ListItem a = CalculateDropDown.Items[i];
            // Token must be a BinaryOperator or the cast throws; the first matching entry wins,
            // and if none matches the default selection stays.
            if (a.Value.Equals(((BinaryOperator) Token).Operator))
            {
                CalculateDropDown.SelectedIndex = i;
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
            // Add stays hidden even on the clicked control, so of the two only Remove can show.
            Add.Visible = false;
        }
        else
        {
            addRemove.Visible = false;
        }
    }

    protected void CalculateDropDown_OnSelectedIndexChanged(object sender, EventArgs e)
    {
        ((BinaryOperator)Token).Operator = CalculateDropDown.SelectedValue;
    }
}
