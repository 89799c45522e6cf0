/*
 * Code-behind for one add point in the function wizard, holding a reference token (Token), its
 * parent (ParentToken) and flags for the last and if positions. The main add button passes these
 * token ids to the page's assistant and shows it. Each of the four insert buttons builds a fixed
 * sample token, inserts it through ParentToken.AddElement(Token, ...), registers a script that
 * forces a further postback and flips which buttons are visible.
 */
using System;
using System.Web.UI;

public class UserControls_FunctionWizard_AddControl : System.Web.UI.UserControl {
    
    protected ASP.usercontrols_button_ascx button;
    
    protected ASP.usercontrols_button_ascx AddFunction;
    
    protected ASP.usercontrols_button_ascx AddComment;
    
    protected ASP.usercontrols_button_ascx AddCode;
    
    protected ASP.usercontrols_button_ascx AddIf;
    
    protected System.Web.UI.WebControls.Button LastAddImageButton;
    
    protected System.Web.UI.WebControls.Panel LastAddPanel;
    
    protected System.Web.UI.WebControls.Panel AddPanel;
    
    /// <summary>
    /// When true, Page_Load hides the main button and shows the last-add panel instead.
    /// </summary>
    public bool IsLast;

    public bool IsIf;
    
    protected new System.Web.Profile.DefaultProfile Profile {
        get {
            return ((System.Web.Profile.DefaultProfile)(this.Context.Profile));
        }
    }
    
    protected new ASP.global_asax ApplicationInstance {
        get {
            return ((ASP.global_asax)(this.Context.ApplicationInstance));
        }
    }
    
    public VBScriptParser.VBToken AddToken { get; set; }

    public VBScriptParser.VBToken Token { get; set; }

    public VBScriptParser.VBToken ParentToken { get; set; }

    /// <summary>
    /// Runs on each request before Page_Load, so the four insert buttons start hidden and only the
    /// main button shows.
    /// </summary>
    protected override void OnInit(EventArgs e) {
        AddFunction.Visible = false;
        AddComment.Visible = false;
        AddCode.Visible = false;
        AddIf.Visible = false;
    }

    protected void Page_Load(object sender, EventArgs e) {
        if (IsLast) {
            button.Visible = false;
            LastAddPanel.Visible = true;
        }
    }

    protected void ButtonOnClick(object sender, EventArgs eventArgs) {
        // The session value IsReturn selects which picker type the assistant is cast to;
        // Boolean.Parse requires it to read True or False, in any letter case.
        var isReturn = Boolean.Parse(Session["IsReturn"].ToString());
        // Both branches pass the same three values, with the parent id as ReferenceTokenId and the
        // own id as TokenId, each int.MinValue when its token is null; for example, a null
        // ParentToken and a Token with Id 7 give ReferenceTokenId int.MinValue and TokenId 7.
        if (isReturn) {
            ((UserControls_FunctionWizard_ReturnMenuPicker)((FunctionWizard.IAssistant)Page).GetAssistant()).ReferenceTokenId =
                ParentToken != null ? ParentToken.Id : int.MinValue;
            ((UserControls_FunctionWizard_ReturnMenuPicker)((FunctionWizard.IAssistant)Page).GetAssistant()).TokenId =
                Token != null ? Token.Id : int.MinValue;
            ((UserControls_FunctionWizard_ReturnMenuPicker)((FunctionWizard.IAssistant)Page).GetAssistant()).IsIf = IsIf;
        }
        else {
            ((UserControls_FunctionWizard_FunctionPicker)((FunctionWizard.IAssistant)Page).GetAssistant()).
                ReferenceTokenId = ParentToken != null ? ParentToken.Id : int.MinValue;
            ((UserControls_FunctionWizard_FunctionPicker)((FunctionWizard.IAssistant)Page).GetAssistant()).TokenId =
                Token != null ? Token.Id : int.MinValue;
            ((UserControls_FunctionWizard_FunctionPicker)((FunctionWizard.IAssistant)Page).GetAssistant()).IsIf = IsIf;
        }
        ((FunctionWizard.IAssistant)Page).GetAssistant().Visible = true;
    }

    protected void NewCommentOnClick(object sender, EventArgs eventArgs) {
        var rand = new Random();
        // Random.Next(1000) yields 0 to 999, so the comment text runs from This is comment 0 to
        // This is comment 999.
        var commentNumber = rand.Next(1000);

        AddToken = new VBScriptParser.ParserLogic.Comment("This is comment " + commentNumber);
        // Placement relative to Token within ParentToken is left to AddElement; every insert
        // handler uses the same call.
        ParentToken.AddElement(Token, AddToken);

        // The script calls __doPostBack for ctl00_UpdatePanelMain once the response loads, so the
        // browser sends another request after the insert.
        ScriptManager.RegisterStartupScript(Page, typeof(string), "manualPostBack",
            "__doPostBack('ctl00_UpdatePanelMain', '');", true);
        ToggleButtonVisibility();
    }

    protected void NewFunctionOnClick(object sender, EventArgs eventArgs) {

        AddToken = new VBScriptParser.ParserLogic.BrickFunction(new VBScriptParser.ParserLogic.ID("SetDimmerValue"));
        ParentToken.AddElement(Token, AddToken);

        ScriptManager.RegisterStartupScript(Page, typeof(string), "manualPostBack",
            "__doPostBack('ctl00_UpdatePanelMain', '');", true);
        ToggleButtonVisibility();
    }

    protected void AddCodeOnClick(object sender, EventArgs eventArgs) {

        AddToken = new VBScriptParser.ParserLogic.AssignStatement(
            new VBScriptParser.ParserLogic.ID("p1"),
            new VBScriptParser.ParserLogic.StringLiteral("test"));
        ParentToken.AddElement(Token, AddToken);

        ScriptManager.RegisterStartupScript(Page, typeof(string), "manualPostBack",
            "__doPostBack('ctl00_UpdatePanelMain', '');", true);
        ToggleButtonVisibility();

    }

    protected void AddIf_OnClick(object sender, EventArgs e) {
        AddToken = new VBScriptParser.ParserLogic.IfStmt(
            expression:
            new VBScriptParser.ParserLogic.BinaryExpression(
                new VBScriptParser.ParserLogic.StringLiteral("Left"),
                new VBScriptParser.ParserLogic.BinaryOperator("="),
                new VBScriptParser.ParserLogic.StringLiteral("right")),
            belongsToIf: null,
            commentOptional: new VBScriptParser.ParserLogic.Optional<VBScriptParser.ParserLogic.Comment>(new VBScriptParser.ParserLogic.Comment("Comment")),
            trues:
            new VBScriptParser.ParserLogic.Sequence<VBScriptParser.ParserLogic.Statement>(),
            falses:
            new VBScriptParser.ParserLogic.ElseStmt());

        ParentToken.AddElement(Token, AddToken);

        ScriptManager.RegisterStartupScript(Page, typeof(string), "manualPostBack",
            "__doPostBack('ctl00_UpdatePanelMain', '');", true);
        ToggleButtonVisibility();
    }

    /// <summary>
    /// Inverts all five buttons; starting from the OnInit state (main shown, four hidden), one call
    /// shows the four and hides the main button.
    /// </summary>
    private void ToggleButtonVisibility() {
        button.Visible = !button.Visible;
        AddFunction.Visible = !AddFunction.Visible;
        AddComment.Visible = !AddComment.Visible;
        AddCode.Visible = !AddCode.Visible;
        AddIf.Visible = !AddIf.Visible;
    }
}
