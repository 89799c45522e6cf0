/*
 * Lets the user change a calculation token's operator through a drop-down that is set from the
 * token at init, while the token and its parent go to the nested add and remove controls. A
 * selection change swaps the token in its parent for a new node and repoints both nested controls.
 * Load shows the add/remove panel, without add, only on a postback from this control.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using FunctionWizard;
using HouseBaseData;
using VBScriptParser;
using VBScriptParser.ParserLogic;

public partial class UserControls_FunctionWizard_CalculateControl : System.Web.UI.UserControl, FunctionWizard.IFunctionWizardControl
{
    /// <summary>
    /// For an unknown operator, FindByValue gives null and IndexOf then yields -1, which clears the
    /// selection instead of throwing.
    /// </summary>
    private void SetDropDown(string s)
    {
        CalculateDropDown.SelectedIndex = CalculateDropDown.Items.IndexOf(CalculateDropDown.Items.FindByValue(s));
    }

    protected void Page_Init(object sender, EventArgs e)
    {
        Add.ParentToken = ParentToken;
        Add.Token = Token;

        Remove.ParentToken = ParentToken;
        Remove.Token = Token;

        // The selection is set from the token before the posted value is loaded, so a postback
        // keeps the operator the user picked.
        SetDropDown(((Calculation)Token).Operator.ToString());
    }

    protected void Page_Load(object sender, EventArgs e)
    {
        if (!IsPostBack)
        {
            addRemove.Visible = false;
        }

        if (IsPostBack && Session["LastControlId"].ToString() == this.ClientID)
        {
            addRemove.Visible = true;
            Add.Visible = false;
        }
        else
        {
            addRemove.Visible = false;
        }
    }

    public VBToken Token { get; set; }
    public VBToken ParentToken { get; set; }

    protected void CalculateDropDown_OnSelectedIndexChanged(object sender, EventArgs e)
    {
        Assignment result = new Assignment(
            ((Calculation)Token).Left,
            (AssignmentOperator.BaseHackToBetterOperator(CalculateDropDown.SelectedValue)),
            ((Calculation)Token).Right);

        result.Id = Token.Id;
        // The old token is passed to AddElement and removed only afterwards, so it is still in the
        // parent for that call; the copied Id keeps the node's identity.
        ParentToken.AddElement(Token, result);
        ParentToken.RemoveElement(Token);
        Token = result;

        Add.Token = result;
        Remove.Token = result;
    }
}
