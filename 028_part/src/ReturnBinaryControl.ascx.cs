using FunctionWizard;
using VBScriptParser;
using VBScriptParser.ParserLogic;
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;

/// <summary>
///	Steuerelementklasse, die im Returnstatement enthaltene Ausdr√ºcke verwaltet
/// </summary>
public partial class UserControls_FunctionWizard_ReturnBinaryControl : System.Web.UI.UserControl, IFunctionWizardControl
{
    /// <summary>
    /// Vom Control dargestelltes Token
    /// </summary>
    public VBToken Token { get; set; }

    /// <summary>
    /// Übergeordnetes Token
    /// </summary>
    public VBToken ParentToken { get; set; }

    /// <summary>
    /// Lade das Control
    /// </summary>

    protected void Page_Load(object sender, EventArgs e) 
    {
        //check, what kind of Expression there is to display in the return statement
        var returnexpression = Token as BinaryExpression;
        var returnSpecialExpression = Token as SpecialExpr;
        var returnAssign = Token as AssignStatement;

        //Add the needed controls to return Placeholder
        RetunPlaceHolder.Controls.Add(returnAssign != null ? CreateSideControl(returnAssign.Id1 ?? returnAssign.LeftExpression) : CreateSideControl(returnexpression != null ? returnexpression.Left : returnSpecialExpression != null ? returnSpecialExpression.Left : null));

        if (returnexpression != null)
        {
            RetunPlaceHolder.Controls.Add((UserControl)FunctionWizardControlMapper.CreateControl(returnexpression.Op, this, Token, true));
        }
        else if (returnSpecialExpression != null)
        {
            // An And/Or/Xor token, when present, is shown as the operator in place of the keyword
            // token.
            if(returnSpecialExpression.AndOrXor != null)
            {
                RetunPlaceHolder.Controls.Add((UserControl)FunctionWizardControlMapper.CreateControl(returnSpecialExpression.AndOrXor, this, Token, true));
            }
            else
            {
                RetunPlaceHolder.Controls.Add((UserControl)FunctionWizardControlMapper.CreateControl(returnSpecialExpression.KeywordToken, this, Token, true));
            }
        }
        else if (returnAssign !=null)
        {
            // An assignment carries no operator token, so a "=" operator is created only for
            // display.
            RetunPlaceHolder.Controls.Add((UserControl)FunctionWizardControlMapper.CreateControl(new BinaryOperator("="), this, Token, true));
        }

        RetunPlaceHolder.Controls.Add(returnAssign != null ? CreateSideControl(returnAssign.Expression) : CreateSideControl(returnexpression !=null ? returnexpression.Right : returnSpecialExpression !=null ?  returnSpecialExpression.Right : null));
    }

    /// <summary>
    ///Erzeugt ein Usercontrol f√ºr die link und rechte Seite in returnstatement
    /// </summary>
    /// <param name="tokenToCheck"> VB-Token</param>
    /// <returns>Usercontrol</returns>
    private Control CreateSideControl(VBToken tokenToCheck)
    {
        var returnIsAssign = tokenToCheck as AssignStatement;
        var returnIsBrickexpr = tokenToCheck as BrickExpression;

        if (returnIsAssign != null)
        {
            // Assignments and all other non-brick tokens go to the mapper directly, with the token
            // of this control as parent token.
            return (Control)FunctionWizardControlMapper.CreateControl(tokenToCheck, this, Token, true);
        }
        else if (returnIsBrickexpr != null)
        {
            // A BrickExpression is shown as a function control, using a BrickFunction built from
            // its identifier, argument list and id.
            var tokenFunction = CreateFunctionToken(returnIsBrickexpr.Identifier, returnIsBrickexpr.ExprList, returnIsBrickexpr.Id);
            return CreateFunctionControl(tokenFunction, returnIsBrickexpr);
        }
        else // if return != Assign/Brick
        {
            return (Control)FunctionWizardControlMapper.CreateControl(tokenToCheck, this, Token, true);
        }
    }

    /// <summary>
    /// Erstellt ein Function Token
    /// </summary>
    /// <param name="identifyer">Bezeichner</param>
    /// <param name="expressions">Expressions</param>
    /// <param name="id">ID</param>
    /// <returns></returns>
    private static BrickFunction CreateFunctionToken(ID identifyer, Sequence<Expression> expressions, int id)
    {
        var Token = new BrickFunction(identifyer, expressions);
        Token.Id = id;
        return Token;
    }

    /// <summary>
    /// Erstellt ein BrickFunction Control
    /// </summary>
    /// <param name="tokenFunction">Funktiontoken</param>
    /// <param name="referenceToken">referenzierter Ausdruck</param>
    /// <returns> FunctionControl</returns>
    private Control CreateFunctionControl(BrickFunction tokenFunction, BrickExpression referenceToken)
    {
        // Passing false here differs from the other CreateControl calls. The original
        // BrickExpression is attached afterwards so that edits can reach it.
        var controlParent = (Control)FunctionWizardControlMapper.CreateControl(tokenFunction, this, Token, false);
        ((UserControls_FunctionWizard_FunctionControl)controlParent).BrickExpr = referenceToken;

        return controlParent;
    }
 
}
