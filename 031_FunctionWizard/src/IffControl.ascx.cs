/*
 * Renders one IIf-style conditional from the parsed script as a wizard block: a condition control
 * plus separate true and false branch panels, each with its own icon. CreateChildControls reads
 * the statement through the IffStmt property, so Token must hold an IffStmt before child controls
 * are built. Page_Init passes Token and ParentToken on to the Add and Remove controls. Page_Load
 * shows the add/remove panel on a postback only when the session's last control id matches this
 * control's ClientID. Each branch is built by CreateStatementPanel, which picks the icon and the
 * nested wizard control for that branch.
 */
using System;
using System.Web.Security;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Web.UI.HtmlControls;
using VBScriptParser.ParserLogic;
using FunctionWizard;
using System.Web.UI;
using System.Web.UI.WebControls;
using HouseBaseData;
using VBScriptParser;

public partial class UserControls_FunctionWizard_IffControl : System.Web.UI.UserControl, IFunctionWizardControl
{
    protected void Page_Init(object sender, EventArgs e)
    {
        // Question-mark icon shown beside the condition; it is added on every init, so it exists
        // again on postback.
        var leftImageMinus = new Panel {CssClass = "centerChildren tmi-question", Width = Unit.Pixel(45)};
        leftImageMinus.Attributes["style"] = "font-size:24px;margin-top:10px;";
        leftImage.Controls.Add(leftImageMinus);

        // Add and Remove are handed the same token pair, so both act on this conditional within
        // its parent.
        Add.ParentToken = ParentToken;
        Add.Token = Token;
        Remove.ParentToken = ParentToken;
        Remove.Token = Token;
        
        TrueGreen.CssClass = "picture tmi-ok";
        TrueGreen.Attributes["style"] = "background-color:#" + GlobalParameters.DefaultGreenColorAsHex + ";";
    }

    protected void Page_Load(object sender, EventArgs e)
    {
        // User hides controls, when hes done with cursor over green or red icon
        if (!IsPostBack)
            AddRemove.Visible = false;

        // If is a postback because of clicking add/remove - then the plus/minus image shoul always be visible
        if (IsPostBack && Session["LastControlId"].ToString() == ClientID)
        {
            // Add is hidden while the panel stays open, leaving only the remove action visible
            // after an add/remove postback.
            AddRemove.Visible = true;
            Add.Visible = false;
        }
        // Postback caused by button other than add/remove in older add/remove panel,
        // so make sure it's hidden on next "show".
        else
            AddRemove.Visible = false;


    }

    protected override void CreateChildControls()
    {
        var expression = IffStmt.Expression as BinaryExpression;
        BrickExpression left = null;

        if (expression != null)
        {
            left = expression.Left as BrickExpression;
        }

        // Together with the inner test, the rewrite runs only when FunctionId is set and the
        // condition's left side is not a BrickExpression with an Identifier. Example: FunctionId
        // set and left a plain literal gives a new left BrickExpression(FunctionId,
        // FunctionexExpression).
        if (IffStmt.FunctionId != null || (left != null && left.Identifier != null))
        {
            if ((left == null || left.Identifier == null))
            {
                // The operator and right operand of the existing binary expression are kept; only
                // the left side is replaced.
                IffStmt.Expression = new BinaryExpression(new BrickExpression(IffStmt.FunctionId, IffStmt.FunctionexExpression), ((BinaryExpression)IffStmt.Expression).Op,
                                                          ((BinaryExpression)IffStmt.Expression).Right);
                
            }
        }

        // The condition control receives the IffStmt itself as its token, and false as the last
        // argument, whereas branch controls pass true.
        var control = FunctionWizardControlMapper.CreateControl(IffStmt.Expression, this, IffStmt, false);
        var expControl = (Control)control;

        Expression.Controls.Add(expControl);

        // True is built before false, so the divider added after the true branch ends up between
        // the two.
        if (IffStmt.Trues != null)
        {
            CreateStatementPanel(TruePanel, IffStmt.Trues);
        }
        if (IffStmt.Falses != null)
        {
            CreateStatementPanel(FalsePanel, IffStmt.Falses);
        }
    }

    /// <summary>
    /// Builds one branch from a template panel: it copies the template's colours and border, and
    /// picks the icon by the template's ID.
    /// </summary>
    private void CreateStatementPanel(Panel templatePanel, Expression expression)
    {
        var main = new Panel
        {
            BackColor = templatePanel.BackColor,
            BorderWidth = templatePanel.BorderWidth,
            BorderStyle = templatePanel.BorderStyle,
            BorderColor = templatePanel.BorderColor
        };

        var picture = new Panel {CssClass = "picture-box ifStatement"};
        if (templatePanel.ID == "TruePanel")
        {
            var pic = new Panel();
            pic.CssClass = "picture tmi-ok";
            pic.Attributes["style"] = "margin-left: 10px;background-color:#" + GlobalParameters.DefaultGreenColorAsHex +
                                      ";text-align: center;font-size: 22px;padding-left: 9px;padding-top: 10px;margin-top:30px;";
            pic.Controls.Add(new LiteralControl("&nbsp;"));
            pic.ToolTip = Resources.Resource.ASSISTANT_CONTROL_IF_SYMBOL_TRUE_TOOLTIP;
            picture.Controls.Add(pic);
        }
        else if (templatePanel.ID == "FalsePanel")
        {
            var pic = new Panel();
            pic.CssClass = "picture tmi-cancel";
            pic.Attributes["style"] = "margin-left: 10px;background-color:#" + GlobalParameters.DefaultRedColorAsHex +
                                      ";text-align: center;font-size: 20px;padding-left: 7px;padding-top: 10px;margin-top:30px;";
            pic.Controls.Add(new LiteralControl("&nbsp;"));
            
            picture.Controls.Add(pic);
        }
        
        var mainContent = new Panel {CssClass = templatePanel.CssClass};
        // Literals are passed themselves as token; any other expression is passed this control's
        // Token instead.
        if (expression is IntLiteral)
        {
            mainContent.Controls.Add((Control)FunctionWizardControlMapper.CreateControl((IntLiteral)expression, this, expression, true));
        }
        else if (expression is BoolLiteral)
        {
            mainContent.Controls.Add((Control)FunctionWizardControlMapper.CreateControl((BoolLiteral)expression, this, expression, true));
        }
        else if (expression is StringLiteral)
        {
            mainContent.Controls.Add((Control)FunctionWizardControlMapper.CreateControl((StringLiteral)expression, this, expression, true));
        }
        else if (expression != null)
        {
            mainContent.Controls.Add((Control)FunctionWizardControlMapper.CreateControl(expression, this, Token, true));
        }
        else
            mainContent.Controls.Add(new LiteralControl(" " + templatePanel.ToolTip));

        // main is added empty, ahead of the picture box that holds the branch content.
        PlaceHolder.Controls.Add(main);
        picture.Controls.Add(mainContent);
        PlaceHolder.Controls.Add(picture);

        if (templatePanel.ID == "TruePanel")
        {
            var dividerLine = new TextBox
                {
                    CssClass = "borderline borderDivider",
                    Text = ""
                };
            PlaceHolder.Controls.Add(dividerLine);
        }
    }
    

    /// <summary>
    /// Casting Token means any non-IffStmt token fails here with an InvalidCastException.
    /// </summary>
    public IffStmt IffStmt { get { return (IffStmt)Token; } }

    public VBToken ParentToken { get; set; }
    public VBToken Token { get; set; }


}
