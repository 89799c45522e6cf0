/*
 * Renders one VBScript If statement as an editable block in the function wizard. The statement
 * lives in Token, and IfStmt reads it back as an IfStmt. Page_Init hands ParentToken and Token to
 * the add and remove controls. CreateChildControls then builds the condition, its optional
 * comment, the true branch and each else or else-if branch. CreateStatementPanel writes every
 * branch into PlaceHolder as a header panel followed by an icon panel holding the branch
 * statements and a trailing add control. TruePanel and FalsePanel serve only as style and ID
 * templates.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using FunctionWizard;
using HouseBaseData;
using VBScriptParser;
using VBScriptParser.ParserLogic;
using System.Web.Profile;

/// <summary>
/// Acts as an IFunctionWizardControl, so the wizard can give it a parent token and the If statement
/// token before it is initialised.
/// </summary>
public class UserControls_FunctionWizard_IfControl : System.Web.UI.UserControl, IFunctionWizardControl
{
    protected UserControls_FunctionWizard_AddControl Add;
    protected UserControls_FunctionWizard_RemoveControl Remove;
    protected Panel leftImage;
    protected Button ButtonShowHide;
    protected Button ButtonComment;
    protected Panel Expression;
    protected Panel TrueGreen;
    protected Panel TrueRed;
    /// <summary>
    /// Never receives children here; CreateStatementPanel copies its colours, border and CSS class,
    /// and matches its ID to choose the green tick icon and the divider.
    /// </summary>
    protected Panel TruePanel;
    protected Panel FalsePanel;
    /// <summary>
    /// Receives all generated branch panels in call order: the true branch first, then the false
    /// chain.
    /// </summary>
    protected Panel PlaceHolder;
    protected Panel MainPanel;
    protected Panel OverPanel;

    new protected DefaultProfile Profile
    {
        get
        {
            return (DefaultProfile)Context.Profile;
        }
    }

    new protected ASP.global_asax ApplicationInstance
    {
        get
        {
            return (ASP.global_asax)Context.ApplicationInstance;
        }
    }

    protected void Page_Init(object sender, EventArgs e)
    {

        var iconleft = new Panel
        {
            CssClass = "centerChildren tmi-question",
            Width = 45
        };
        iconleft.Attributes["style"] = "font-size:24px;margin-top:10px;";
        leftImage.Controls.Add(iconleft);
        leftImage.ToolTip = Resources.Resource.ASSISTANT_CONTROL_IF_SYMBOL_TOOLTIP;
        leftImage.Controls.Add(iconleft);
        // The tokens are copied at Init, so reassigning Token or ParentToken later does not update
        // these two child controls.
        Add.ParentToken = ParentToken;
        Add.Token = Token;
        Remove.ParentToken = ParentToken;
        Remove.Token = Token;
    }

    protected override void CreateChildControls()
    {

        // The condition control is created with the IfStmt as its parent token.
        var expression = (Control)(FunctionWizardControlMapper.CreateControl(IfStmt.Expression, this, IfStmt, false));
        Expression.Controls.Add(expression);
        // A comment is shown only when the Optional exists and holds a value; its own add button
        // is hidden so it cannot add siblings.
        if (!(null == IfStmt.OptionalComment) && IfStmt.OptionalComment.HasValue)
        {
            var comment = (Control)(FunctionWizardControlMapper.CreateControl(IfStmt.OptionalComment.Value, this, IfStmt, false));
            ((UserControls_FunctionWizard_CommentControl)comment).HideAdd = true;
            Expression.Controls.Add(comment);
        }


        //IS TRUE
        if (IfStmt.TrueBlocks != null)
        {
            CreateStatementPanel(TruePanel, null, IfStmt.TrueBlocks);
        }

        //IS FALSE
        if (IfStmt.FalseBlocks != null)
        {
            // The else chain is drawn only when the first else block has a statement sequence; if
            // it is null, no false branch or else-if panels are built.
            if (IfStmt.FalseBlocks.FalseBlocks != null)
            {
                // The first false panel shows FalseBlocks' own expression when it has one, or else
                // the FalsePanel tooltip text.
                CreateStatementPanel(FalsePanel, null, IfStmt.FalseBlocks.FalseBlocks, IfStmt.FalseBlocks.Expression);

                var elseStmt = IfStmt.FalseBlocks;
                // Each linked ElseStmt adds one panel that shows its successor's expression and
                // statements. Example: for If a, ElseIf b, Else, the loop calls once per non-null
                // ElseStatement link.
                while (elseStmt.ElseStatement != null)
                {
                    CreateStatementPanel(FalsePanel, elseStmt);
                    elseStmt = elseStmt.ElseStatement;
                }
             
            }
        }
        //Comment
        ButtonComment.Attributes["Style"] = "float:right";
        ButtonComment.Visible = false;
        //ShowHide
        ButtonShowHide.Attributes["Style"] = "float:right";
    }

    private UserControls_Button CreateToogleButton(string id)
    {
        var b = (UserControls_Button)(LoadControl("~/UserControls/Button.ascx"));
        b.Width = 30;
        b.Height = 20;
        b.Attributes["style"] = "float:right";
        b.Text = "-";
        b.Visible = false;
        // JS
        b.OnClientClick = "$('#" + id + "').toggle(1000); return false;";
        return b;
    }

    /// <summary>
    /// Statements come from sequence when given, otherwise from elseStmt.ElseStatement.FalseBlocks;
    /// with neither, the branch is drawn empty apart from its add control.
    /// </summary>
    private void CreateStatementPanel(Panel templatePanel, ElseStmt elseStmt = null, Sequence<Statement> sequence = null, Expression expression = null)
    {
        var panel = new Panel
        {
            BackColor = templatePanel.BackColor,
            BorderWidth = templatePanel.BorderWidth,
            BorderStyle = templatePanel.BorderStyle,
            BorderColor = templatePanel.BorderColor
        };
        var iconpanel = new Panel
        {
            CssClass = "picture-box ifStatement",
        };
        Panel icon;
        if (templatePanel.ID == "TruePanel")
        {
            icon = new Panel
            {
                CssClass = "picture tmi-ok",
            };
            icon.Attributes["style"] = "margin-left: 10px;background-color:#" + GlobalParameters.DefaultGreenColorAsHex + ";text-align: center;font-size: 22px;padding-left: 9px;padding-top: 10px;margin-top:30px;";
            icon.Controls.Add(new LiteralControl("&nbsp;"));
            icon.ToolTip = Resources.Resource.ASSISTANT_CONTROL_IF_SYMBOL_TRUE_TOOLTIP;

            iconpanel.Controls.Add(icon);

        }
        else if (templatePanel.ID == "FalsePanel")
        {
            icon = new Panel
            {
                CssClass = "picture tmi-cancel",
            };
            icon.Attributes["style"] = "margin-left: 10px;background-color:#" + GlobalParameters.DefaultRedColorAsHex + ";text-align: center;font-size: 20px;padding-left: 7px;padding-top: 10px;margin-top:30px;";
            // An else-if link gets the green tick instead of the red cross, because its successor
            // carries a condition.
            if (elseStmt != null && elseStmt.ElseStatement != null && elseStmt.ElseStatement.Expression != null)
            {
                icon.CssClass = "picture tmi-ok";
                icon.Attributes["style"] = "margin-left: 10px;background-color:#" + GlobalParameters.DefaultGreenColorAsHex + ";text-align: center;font-size: 22px;padding-left: 9px;padding-top: 10px;margin-top:30px;";
            }
            icon.Controls.Add(new LiteralControl("&nbsp;"));
            icon.ToolTip = Resources.Resource.ASSISTANT_CONTROL_IF_SYMBOL_FALSE_TOOLTIP;

            iconpanel.Controls.Add(icon);
        }

        var content = new Panel
        {
            CssClass = templatePanel.CssClass
        };
        // Header text is chosen in order: the successor's condition, then the passed expression,
        // then the template tooltip as plain text.
        if ((elseStmt != null) && (elseStmt.ElseStatement != null) && (elseStmt.ElseStatement.Expression != null))
        {
            panel.Controls.Add((Control)(FunctionWizardControlMapper.CreateControl(elseStmt.ElseStatement.Expression, this,
                                                                          Token)));
        }
        else if (expression != null)
        {
            panel.Controls.Add((Control)(FunctionWizardControlMapper.CreateControl(expression, this,
                                                                          Token)));
        }
        else
        {
            panel.Controls.Add(new LiteralControl(" " + templatePanel.ToolTip));

        }


        //CreateControl
        if ((elseStmt != null) && (elseStmt.OptionalComment != null) && (expression != null) && elseStmt.OptionalComment.HasValue)
        {
            var b = (Control)(FunctionWizardControlMapper.CreateControl(elseStmt.OptionalComment.Value, this,
                                                                          elseStmt));
            ((UserControls_FunctionWizard_CommentControl)b).HideAdd = true;


            panel.Controls.Add(b);
        }

        PlaceHolder.Controls.Add(panel);

        // The same fallback picks the statements to render; a null FalseBlocks on the successor
        // makes foreach throw, while a missing elseStmt or successor gives an empty sequence.
        foreach (var statement in sequence ?? (elseStmt != null ? (elseStmt.ElseStatement != null ? elseStmt.ElseStatement.FalseBlocks : new Sequence<Statement>()) : new Sequence<Statement>()))
        {
            // Each statement control is parented to the sequence it belongs to; this is null when
            // there is no sequence.
            Control c = (Control)(FunctionWizardControlMapper.CreateControl(statement, this, sequence ?? (elseStmt != null ? (elseStmt.ElseStatement != null ? elseStmt.ElseStatement.FalseBlocks : null) : null)));
            content.Controls.Add(c);
        }
        // An empty branch gets extra top margin to line up with the icon, whose margin-top is also
        // 30px.
        if (content.Controls.Count == 0)
        {
            content.Attributes["style"] += ";margin-top:30px;";
        }
        var addEl = (UserControls_FunctionWizard_AddControl)(LoadControl("~/UserControls/FunctionWizard/AddControl.ascx"));
        content.Controls.Add(addEl);
        // The trailing add control targets the branch sequence with no token, so new statements
        // are appended at its end.
        addEl.ParentToken = sequence ?? (elseStmt != null ? (elseStmt.ElseStatement != null ? elseStmt.ElseStatement.FalseBlocks : null) : null);
        addEl.Token = null;
        addEl.IsLast = true;
        addEl.IsIf = true;

        iconpanel.Controls.Add(content);

        PlaceHolder.Controls.Add(iconpanel);

        //TRUE condition
        if (templatePanel.ID == "TruePanel")
        {
            // An empty text box styled as a border line separates the true branch from the false
            // branches that follow.
            var divider = new TextBox
            {
                CssClass = "borderline borderDivider",
                Text = ""
            };
            PlaceHolder.Controls.Add(divider);
        }

        // Content is already inside PlaceHolder here, so its ClientID matches the rendered
        // element; the toggle is inserted first in the header but starts hidden.
        panel.Controls.AddAt(0, CreateToogleButton(content.ClientID));

    }


    //## FUNCTIONWIZARD PROPERTIES

    public IfStmt IfStmt
    {
        get
        {
            // The cast assumes Token holds an IfStmt; any other token type throws
            // InvalidCastException.
            return (IfStmt)Token;
        }

    }





    public bool HasOptionalComment
    {
        get
        {
            // True only when the Optional wrapper exists and has a value.
            return (null != IfStmt.OptionalComment) && IfStmt.OptionalComment.HasValue;
        }
    }

    #region IFunctionWizardControl implementation
    public VBToken ParentToken { get; set; }
    public VBToken Token { get; set; }
    #endregion

    protected void ButtonComment_OnClick(object sender, EventArgs e)
    {
        // Overwrites any existing comment on the statement with a new one carrying fixed text.
        var c = new Comment("This Comment is used to clearify the If condition");
        IfStmt.OptionalComment = new Optional<Comment>(c);
    }
}
