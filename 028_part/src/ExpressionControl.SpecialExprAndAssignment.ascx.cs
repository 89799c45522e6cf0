/*
 * Binds a parsed token (a binary expression, a special expression or an assignment) to a left text
 * box, an operator drop-down and a right text box. Page_Load fills the controls from whichever of
 * the three kinds Token holds. The change handlers write user edits back into that same token,
 * reparsing text with ToExpression. exchangeBtn_OnClick asks FunctionWizardControlMapper for
 * another control and creates it for the same token and parent holder.
 */
using FunctionWizard;
using VBScriptParser;
using VBScriptParser.ParserLogic;
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;

/// <summary>
///	Steuerelementklasse, die ein ExpresstionControl ausf√ºllt
/// </summary>
public partial class UserControls_FunctionWizard_ExpressionControl : System.Web.UI.UserControl, IFunctionWizardControl 
{
    /// <summary>
    /// Lade das Control
    /// </summary>
    protected void Page_Load(object sender, EventArgs e)
    {
        // The else-if chain below checks BinaryExpression first, so that branch wins if Token
        // matches more than one type. A token matching none of the three leaves every control
        // untouched.
        var expression = Token as BinaryExpression;
        var exprSpecial = Token as SpecialExpr;
        var assign = Token as AssignStatement;

        if (expression != null)
        {
            // Each OrFind is tried in turn and the first non-null text is used. An identifier
            // beats a number, and a number beats a string literal. If none yields text, Left.Text
            // receives null.
            Left.Text = expression.Left.OrFind<ID>(op => op.Identifier.ToString()) ??
                        expression.Left.OrFind<NumberLiteral>(op => op.Value.ToString()) ??
                        expression.Left.OrFind<StringLiteral>(op => op.Value);

            // The operator identifier is used directly as the drop-down value, so it has to match
            // one of the item values.
            DropDown.SelectedValue = expression.Op.Identifier;

            Right.Text = expression.Right.OrFind<ID>(op => op.Identifier.ToString()) ??
                         expression.Right.OrFind<NumberLiteral>(op => op.Value.ToString()) ??
                         expression.Right.OrFind<StringLiteral>(op => op.Value);
        }
        else if (exprSpecial != null)
        {
            Left.Text = exprSpecial.Left.OrFind<ID>(op => op.Identifier.ToString()) ??
                        exprSpecial.Left.OrFind<NumberLiteral>(op => op.Value.ToString()) ??
                        exprSpecial.Left.OrFind<StringLiteral>(op => op.Value);

            Right.Text = exprSpecial.Right.OrFind<ID>(op => op.Identifier.ToString()) ??
                         exprSpecial.Right.OrFind<NumberLiteral>(op => op.Value.ToString()) ??
                         exprSpecial.Right.OrFind<StringLiteral>(op => op.Value);

            // The keyword id is shown by value here, but DropDown_OnSelectedIndexChanged stores
            // the selected index back as the id. The item values and positions must therefore
            // agree: id 2 expects the item "2" at index 2.
            DropDown.SelectedValue = exprSpecial.KeywordToken.Id.ToString();

        }
        else if (assign != null)
        {
            Left.Text = assign.Id1.OrFind<ID>(op => op.Identifier.ToString()) ??
                        assign.Id1.OrFind<NumberLiteral>(op => op.Value.ToString()) ??
                        assign.Id1.OrFind<StringLiteral>(op => op.Value);

            Right.Text = assign.Expression.OrFind<ID>(op => op.Identifier.ToString()) ??
                         assign.Expression.OrFind<NumberLiteral>(op => op.Value.ToString()) ??
                         assign.Expression.OrFind<StringLiteral>(op => op.Value);

            // An assignment has no operator to choose, so the drop-down is left as is and only the
            // exchange button's tooltip is set.
            exchangeBtn.Tooltip = (String)GetGlobalResourceObject("Resource", "ASSISTANT_CONTROL_ASSIGN_EXCHANGE_FUNCTION");

        }

    }

    /// <summary>
    /// Wechsel zu in ein anderes Control
    /// </summary>
    protected void exchangeBtn_OnClick(object sender, EventArgs e)
    {                   
        // Only binary and special expressions are exchanged; for any other token the click does
        // nothing.
        var expression = Token as BinaryExpression;
        var exprSpecial = Token as SpecialExpr;

        if (expression != null)
        {
            // The operator id is saved so it can be restored after the mapper has inspected the
            // token.
            int operatorid = expression.Op.Id;
            // The replacement is attached to the generic parent holder, or to DefaultCodeBlock
            // when there is none.
            FunctionWizardControlHolder result = this.GetGenericParent() == null ? DefaultCodeBlock : this.GetGenericParent();

            // While the mapper chooses and builds the replacement control, the token carries
            // operator id -1.
            expression.Op.Id = -1;
            var opType = FunctionWizardControlMapper.GetControlByToken(expression);
            UserControls_FunctionWizard_DefaultControl cntrl =
                (UserControls_FunctionWizard_DefaultControl)
                FunctionWizardControlMapper.CreateControlByFunctionWizardControlType(opType, this.Parent, this.Parent, result,
                                                                                        true);

            // The new control keeps a reference back to this control through ExchangeParent.
            cntrl.ExchangeParent = this;

            // The original id is restored, so the token's operator is unchanged once the exchange
            // is done.
            expression.Op.Id = operatorid;
        }
        else if (exprSpecial !=null)
        {
            int operatorid = exprSpecial.KeywordToken.Id;
            FunctionWizardControlHolder result = this.GetGenericParent() == null ? DefaultCodeBlock : this.GetGenericParent();
            exprSpecial.KeywordToken.Id=-1;
            var opType = FunctionWizardControlMapper.GetControlByToken(exprSpecial);
            UserControls_FunctionWizard_DefaultControl cntrl =
                (UserControls_FunctionWizard_DefaultControl)
                FunctionWizardControlMapper.CreateControlByFunctionWizardControlType(opType, this.Parent, this.Parent, result,
                                                                                        true);

            cntrl.ExchangeParent = this;

            // As in the binary branch, the keyword id goes back to its saved value.
            exprSpecial.KeywordToken.Id = operatorid;
        }            
    }

    /// <summary>
    /// Aktualisiert die Tokeninhalte bei √Ñnderung des Textinhaltes
    /// </summary>
    /// <param name="sender"> Abgeleitete Klasse von TextBox</param>
    /// <param name="e"> EventArgs</param>
    protected void Left_OnTextChanged(object sender, EventArgs e)
    {
        var expr = Token as BinaryExpression;
        var exprSpecial = Token as SpecialExpr;
        var assign = Token as AssignStatement;

        if (expr != null) 
        { 
            // The typed text is parsed into a fresh expression that replaces the left operand.
            expr.Left = ((TextBox)sender).Text.ToExpression();
        }
        else if (exprSpecial != null)
        {
            exprSpecial.Left = ((TextBox)sender).Text.ToExpression();
        }
        else if (assign != null)
        {
            // For an assignment, the left box edits the assigned target Id1.
            assign.Id1 = ((TextBox)sender).Text.ToExpression();
        }
    }

    /// <summary>
    /// Aktualisiert die Tokeninhalte bei √Ñnderung der ausgew√§hlten index im DropDownliste
    /// </summary>
    /// <param name="sender"> Abgeleitete Klasse von DropDownliste</param>
    /// <param name="e"> EventArgs</param>
    protected void DropDown_OnSelectedIndexChanged(object sender, EventArgs e)
    {
        var expr = Token as BinaryExpression;
        var exprSpecial = Token as SpecialExpr;

        if (expr != null)
        {

            // A binary operator is stored by its identifier string, taken from the selected value.
            expr.Op.Identifier = DropDown.SelectedValue;
        }
        else if (exprSpecial != null)
        {
            // A special expression stores the selected position as the keyword id, not the item
            // value.
            exprSpecial.KeywordToken.Id = DropDown.SelectedIndex;
        }
    }

    /// <summary>
    /// Aktualisiert die Tokeninhalte bei √Ñnderung des Textinhaltes im rechten Feld
    /// </summary>
    protected void Right_OnTextChanged(object sender, EventArgs e)
    {
        var expr = Token as BinaryExpression;
        var exprSpecial = Token as SpecialExpr;
        var assign = Token as AssignStatement;

        if (expr != null)
        {
            expr.Right = ((TextBox)sender).Text.ToExpression();
        }
        else if (exprSpecial != null)
        {
            exprSpecial.Right = ((TextBox)sender).Text.ToExpression();
        }
        else if (assign != null)
        {
            // For an assignment, the right box replaces the assigned expression.
            assign.Expression = ((TextBox)sender).Text.ToExpression();
        }
    }
}
