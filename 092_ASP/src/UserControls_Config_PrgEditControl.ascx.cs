/*
 * Edits a script program in a text box and can summarize it as a row of icons, one per statement.
 * Page_Load builds the assistant button's client script from the return type and the user's
 * rights. On the first load only, it lays out the default, test and buy parts. It then redraws the
 * icon panel. UpdateOverlay and CheckStatement fill the shared Images list and WebControl, and
 * UpdateImagePanel renders them into FunctionImages. The host sets Desc, DefaultProgram,
 * PrgReturnType and the other properties before Page_Load reads them.
 */
using System;
using Resources;
using HouseBaseData.Enum;
using System.Web.UI;
using System.Web.UI.WebControls;
using InterfacesAndClasses2.ScriptRunner;
using VBScriptParser;
using VBScriptParser.ParserLogic;
using System.Collections.Generic;
using ScriptRunner;
using XmlToFunctionMaper = InterfacesAndClasses2.ScriptRunner.XmlToFunctionMaper;

public partial class UserControls_Config_PrgEditControl : System.Web.UI.UserControl
{
    /// <summary>
    /// When true, Page_Load parses the posted program text on every request, so the icons follow
    /// the current contents of the text box.
    /// </summary>
    public bool ShowOverlayImages { get; set; }
    protected void Page_Load(object sender, EventArgs e)
    {
        // Without a Full subscription the test button is hidden, and NoSubscription switches the
        // first-load layout to the buy and delete variant.
        if (!SecurityHelper.HasSubscription(IXCodeExpireLevel.Full))
        {
            HideTestButton = true;
            NoSubscription = true;
        }

        // Turns off the browser's text helpers on the program box so they do not change the typed
        // script.
        Prg.Attributes["autocomplete"] = "false";
        Prg.Attributes["autocorrect"] = "false";
        Prg.Attributes["autocapitalize"] = "false";
        Prg.Attributes["spellcheck"] = "false";

        // The wizard on the top frame gets the program text box so it can write its result back.
        // If the top frame has no such function, an alert is shown instead. The message is
        // URL-encoded before it goes inside the quoted JavaScript string.
        var script = "if($.isFunction(top.showFunctionWizard)){ return top.showFunctionWizard(document.forms[0]." + Prg.ClientID + ");}else{altavioAlert('" + Visi2Helper.UrlEncode(Resource.CONFIG_ASSISTANT_MSG_DESKTOP_SITE_REQUIRED_FOR_ASSISTANT) + "');}";
        if (!string.IsNullOrEmpty(Desc))
        {
            // With a Desc, the same call also passes it to the wizard as a second argument.
            script = "if($.isFunction(top.showFunctionWizard)){return top.showFunctionWizard(document.forms[0]." + Prg.ClientID + ", '" + Desc + "');}else{altavioAlert('" + Visi2Helper.UrlEncode(Resource.CONFIG_ASSISTANT_MSG_DESKTOP_SITE_REQUIRED_FOR_ASSISTANT) + "');}";
        }

        if (PrgReturnType != null)
        {
            // A known return type swaps in a typed expression wizard. For example, "Int"
            // lowercases to "int" and gives showIntExpressionWizard. Any other value keeps the
            // general function wizard.
            switch (PrgReturnType.ToLower())
            {
                case "string": script = script.Replace("return top.showFunctionWizard", "return top.showStringExpressionWizard"); break;
                case "int": script = script.Replace("return top.showFunctionWizard", "return top.showIntExpressionWizard"); break;
                case "float": script = script.Replace("return top.showFunctionWizard", "return top.showFloatExpressionWizard"); break;
                case "bool": script = script.Replace("return top.showFunctionWizard", "return top.showBoolExpressionWizard"); break;
            }
        }

        try
        {
            // A missing right throws, and its message then replaces the whole client script, so
            // the assistant button only shows that error.
            SecurityHelper.CheckRight(HouseBaseData.Enum.Configuration.Script, false, UserRightCategory.Prg);
        }
        catch (Exception exception)
        {
            script = "altavioAlert('" + Visi2Helper.UrlEncode(exception.Message) + "');";
        }
        ((UserControls_Button)ButtonAssitant).OnClientClick = script;

        // This runs on every request, so DefaultDesc overrides the default button's caption each
        // time.
        if (!string.IsNullOrWhiteSpace(DefaultDesc))
        {
            ((UserControls_Button)ButtonDefault).Text = DefaultDesc;
        }

        // The layout below is set only on the first load and is not repeated on postbacks.
        if (!IsPostBack)
        {
            // The default block is shown only when a default program exists. The test block is
            // shown only when there is none and testing is allowed, so at most one of the two is
            // visible.
            DivDefault.Attributes["style"] = !string.IsNullOrWhiteSpace(DefaultProgram) ? "margin-top:10px" : "display:none";
            DivTest.Attributes["style"] = !string.IsNullOrWhiteSpace(DefaultProgram) || HideTestButton ? "display:none" : "margin-top:10px";

            if (NoSubscription)
            {
                ButtonAssitant.Visible = false;
                // Lays a translucent notice over the right panel that tells the user a
                // subscription is required.
                RightPanel.Controls.Add(new LiteralControl("<div style=\"min-height:100%;width:380px;background-color:rgba(30,30,30,0.5);position:absolute;top:5px;padding-top:10px;right:111px;z-index:999\"><span class=\"font-16\">" + Resource.SUBSCRIPTION_REQUIRED_FOR_PRG + "</span><div class=\"clearSmallSpace\" style=\"height:5px; width:100%\"></div><span class=\"font-22 text-alien text-center\">" + Resource.SUBSCRIPTION_PREMIUM_TITLE + "</span></div>"));
                ButtonBuy.Visible = true;
                ((UserControls_Button)ButtonDefault).Text = Resource.DELETE_PROGRAM;
                ((UserControls_Button)ButtonDefault).Color = "red";
                // With DefaultProgram emptied, the default button, now red and captioned as
                // delete, clears the program when clicked.
                DefaultProgram = string.Empty;
            }
            else
            {
                ButtonBuy.Visible = false;
            }
        }

        if (ShowOverlayImages)
        {
            // Builds the overlay from the posted text so the UpdateImagePanel call below can
            // render it.
            UpdateOverlay(Prg.Text);
        }

        // Runs even without an overlay. FunctionImages is then cleared and refilled from Images
        // and WebControl, which are null unless something filled them in this request.
        UpdateImagePanel();
    }

    /// <summary>
    /// Clears the previous result first, so a failed or empty parse never leaves icons from earlier
    /// text. Each top-level statement gives at most one icon. For a top-level If, the statements in
    /// its true blocks and in its else chain are checked instead of the If itself. Statements
    /// deeper than those blocks are not visited.
    /// </summary>
    public void UpdateOverlay(string prgText)
    {
        WebControl = null;
        Images = null;
        var sequenceStart = VBParser.Parse(prgText, false);
        // A null parse result goes to the branch below.
        if (sequenceStart != null)
        {
            Images = new List<Image>();

            foreach (var first in sequenceStart)
            {
                var ifStmt = first as IfStmt;
                if (ifStmt != null)
                {
                    foreach (var trueBlock in ifStmt.TrueBlocks)
                    {
                        CheckStatement(trueBlock);
                    }

                    // FalseBlocks holds an else node with its own FalseBlocks and an ElseStatement
                    // link. The loop follows that chain to its end and skips links that have no
                    // blocks.
                    var elseStmt = ifStmt.FalseBlocks;
                    if (elseStmt != null && elseStmt.FalseBlocks != null)
                    {
                        foreach (var falseBlock in elseStmt.FalseBlocks)
                        {
                            CheckStatement(falseBlock);
                        }

                        while (elseStmt.ElseStatement != null)
                        {
                            elseStmt = elseStmt.ElseStatement;
                            if (elseStmt.FalseBlocks == null)
                            {
                                continue;
                            }
                            foreach (var falseBlock in elseStmt.FalseBlocks)
                            {
                                CheckStatement(falseBlock);
                            }
                        }
                    }
                }
                else
                {
                    CheckStatement(first);
                }
            }
        }
        else if (!string.IsNullOrEmpty(prgText))
        {
            // Non-empty text that cannot be parsed gets a single False icon and a label asking for
            // editing in professional mode. Empty text leaves both Images and WebControl null, so
            // the panel renders nothing.
            Images = new List<Image>
            {
                new Image
                {
                    ImageUrl = "~/Theme/Symbols/Assistant/False40x40.png",
                    CssClass = "imagetooltip centerChildren picture ",
                    ToolTip = Resource.PROGRAM_PRO_ONLY
                }
            };
            WebControl = new System.Web.UI.Control();
            var label = new Label();
            label.Text = Resource.CONFIG_MSG_PROGRAM_NEEDS_TO_BE_EDITED_IN_PROFESSIONAL_MODE;
            label.Attributes["style"] = "position: absolute; left:70px; top:25px;";
            WebControl.Controls.Add(label);
        }

        // Renders the result right away for event handlers. Page_Load calls UpdateImagePanel
        // again, so the panel may be built twice in one request.
        UpdateImagePanel();
    }



    /// <summary>
    /// A statement that is not a BrickFunction gets a question icon. A function gets a category
    /// icon only when its lookup has categories. The first function that carries a ChainComment
    /// sets WebControl to the chain icon, and the null check keeps that first one for later
    /// statements.
    /// </summary>
    public void CheckStatement(Statement statement)
    {
        var brickFunction = statement as BrickFunction;
        if (brickFunction == null)
        {
            Images.Add(new Image { ImageUrl = "~/Theme/Symbols/Assistant/Question60x60.png" });
            return;
        }

        // Looks up the function description by its identifier text, with an empty second argument.
        var functionXmlElement = UserControlScriptAssistant.UserSelectedCommand(brickFunction.Identifier.ToString(), "");
        if (functionXmlElement.Categories != null)
        {
            Images.Add(SelectImageBasedOncategory(functionXmlElement));
        }
        if (brickFunction.ChainComment != null && WebControl == null)
        {
            var image = new System.Web.UI.WebControls.Image() { ImageUrl = "~/Theme/Symbols/Bt-30x20-Relation.png" };
            image.Attributes["style"] = "position:absolute; left:0;top:0;";
            image.Attributes["title"] = Resource.PROGRAM_CHAIN_MODE;
            WebControl = image;
        }
    }

    /// <summary>
    /// Takes the first category in this fixed order that Categories contains. For example, an
    /// element with both "Shutter" and "Time" gets the shutter icon. No match falls back to the
    /// question icon.
    /// </summary>
    private static System.Web.UI.WebControls.Image SelectImageBasedOncategory(XmlToFunctionMaper.FunctionElement functionXmlElement)
    {
        var image = new System.Web.UI.WebControls.Image();
        if (functionXmlElement.Categories.Contains("Dimmer"))
        {
            image.ImageUrl = "~/Theme/Symbols/Assistant/Dimmer60x60.png";
        }
        else if (functionXmlElement.Categories.Contains("Shutter"))
        {
            image.ImageUrl = "~/Theme/Symbols/Assistant/Shutter60x60.png";
        }
        else if (functionXmlElement.Categories.Contains("Audio"))
        {
            image.ImageUrl = "~/Theme/Symbols/Assistant/Audio60x60.png";
        }
        else if (functionXmlElement.Categories.Contains("Meteo"))
        {
            image.ImageUrl = "~/Theme/Symbols/Assistant/Temp60x60.png";
        }
        else if (functionXmlElement.Categories.Contains("Relais"))
        {
            image.ImageUrl = "~/Theme/Symbols/Assistant/Relais60x60.png";
        }
        else if (functionXmlElement.Categories.Contains("Access"))
        {
            image.ImageUrl = "~/Theme/Symbols/Assistant/Access60x60.png";
        }
        else if (functionXmlElement.Categories.Contains("Alarm"))
        {
            image.ImageUrl = "~/Theme/Symbols/Assistant/Alarm60x60.png";
        }
        else if (functionXmlElement.Categories.Contains("Time"))
        {
            image.ImageUrl = "~/Theme/Symbols/Assistant/time60x60.png";
        }
        else if (functionXmlElement.Categories.Contains("Log"))
        {
            image.ImageUrl = "~/Theme/Symbols/Assistant/log60x60.png";
        }
        else if (functionXmlElement.Categories.Contains("Device"))
        {
            image.ImageUrl = "~/Theme/Symbols/Assistant/whiteware60x60.png";
        }
        else if (functionXmlElement.Categories.Contains("Special"))
        {
            image.ImageUrl = "~/Theme/Symbols/Assistant/special60x60.png";
        }
        else if (functionXmlElement.Categories.Contains("Operation"))
        {
            image.ImageUrl = "~/Theme/Symbols/Assistant/switch60x60.png";
        }
        else if (functionXmlElement.Categories.Contains("Video"))
        {
            image.ImageUrl = "~/Theme/Symbols/Assistant/video60x60.png";
        }
        else if (functionXmlElement.Categories.Contains("Camera"))
        {
            image.ImageUrl = "~/Theme/Symbols/Assistant/camera60x60.png";
        }
        else if (functionXmlElement.Categories.Contains("Message"))
        {
            image.ImageUrl = "~/Theme/Symbols/Assistant/message60x60.png";
        }
        else
        {
            image.ImageUrl = "~/Theme/Symbols/Assistant/Question60x60.png";
        }

        // A new Image starts with an empty CssClass, so after += it holds exactly these two
        // classes.
        image.CssClass += "centerChildren imagetooltip";
        image.Attributes["style"] = "border-color: #2a2a2a; border:solid 1px;";
        // The tooltip is the function caption, formatted by the same helper that formats button
        // captions.
        image.Attributes["title"] = ScriptHelper.CreateButtonCaption(functionXmlElement.Caption);
        return image;
    }



    /// <summary>
    /// Empties FunctionImages before refilling it, so calling this more than once in a request does
    /// not duplicate the icons. The whole panel is hidden in debug mode.
    /// </summary>
    public void UpdateImagePanel()
    {
        ImagePanel.Visible = !Visi2Helper.IsDebug;

        FunctionImages.Controls.Clear();
        if (Images != null && Images.Count > 0)
        {
            foreach (var image in Images)
            {
                // Set through Style: the panel is updated more than once, and Mono's style parser refuses a
                // property that stands twice in the text.
                image.Style["margin-top"] = "20px";
                image.Style["margin-left"] = "20px";
                FunctionImages.Controls.Add(image);
            }

            // The two line breaks are added only after icons, to push WebControl below the icon
            // row.
            FunctionImages.Controls.Add(new LiteralControl("<BR/>"));
            FunctionImages.Controls.Add(new LiteralControl("<BR/>"));
        }

        if (WebControl != null)
        {
            FunctionImages.Controls.Add(WebControl);
        }
    }


    /// <summary>
    /// For string, int, float or bool, the program is evaluated as an expression and its value is
    /// shown. Any other return type runs it as a script and treats a non-empty return as error
    /// text.
    /// </summary>
    protected void ButtonTestClicked(object sender, EventArgs e)
    {
        if (PrgReturnType != null)
        {
            if (PrgReturnType.Equals("string", StringComparison.CurrentCultureIgnoreCase) || 
                PrgReturnType.Equals("int", StringComparison.CurrentCultureIgnoreCase) ||
                PrgReturnType.Equals("float", StringComparison.CurrentCultureIgnoreCase) ||
                PrgReturnType.Equals("bool", StringComparison.CurrentCultureIgnoreCase))
            {
                string result;
                // The check above already limits the type to these four cases.
                switch (PrgReturnType.ToLower())
                {
                    case "string": 
                        result = ScriptRunnerWrapper.EvalString(Program);
                        break;
                    case "int": 
                        var intResult = ScriptRunnerWrapper.EvalInt(Program);
                        result = intResult.ToString();
                        break;
                    case "float": 
                        var floatResult = ScriptRunnerWrapper.EvalFloat(Program);
                        result = floatResult.ToString();
                        break;
                    case "bool":
                        var boolResult = ScriptRunnerWrapper.EvalBool(Program);
                        result = boolResult.ToString();
                        break;
                    default: 
                        result = ScriptRunnerWrapper.RunScript(Program);
                        break;
                }
                
                // Any empty value is reported with the script error message in both alert
                // arguments.
                if (!string.IsNullOrEmpty(result))
                {
                    // The fixed key "alert" registers at most one such startup script per control
                    // type in a request.
                    ScriptManager.RegisterStartupScript(this.Page, this.GetType(), "alert", "altavioAlert('" + Visi2Helper.UrlEncode(result) + "', '" + Visi2Helper.UrlEncode(Resource.CONFIG_MSG_SUCCESS_SCRIPT_OK) +"');", true);                    
                }
                else
                {
                    ScriptManager.RegisterStartupScript(this.Page, this.GetType(), "alert", "altavioAlert('" + Visi2Helper.UrlEncode(Resource.CONFIG_MSG_ERR_SCRIPT_ERROR) + "', '" + Visi2Helper.UrlEncode(Resource.CONFIG_MSG_ERR_SCRIPT_ERROR) +"');", true);
                }
                return;
            }
        }
        // Without a typed return type, an empty return means success and anything else is the
        // error shown to the user.
        var err = ScriptRunnerWrapper.RunScript(Program);
        if (!string.IsNullOrEmpty(err))
        {
            ScriptManager.RegisterStartupScript(this.Page, this.GetType(), "alert", "altavioAlert('" + Visi2Helper.UrlEncode(err) + "', '" + Visi2Helper.UrlEncode(Resource.CONFIG_MSG_ERR_SCRIPT_ERROR) + "');", true);
        }
        else
        {
            ScriptManager.RegisterStartupScript(this.Page, this.GetType(), "alert", "altavioAlert('" + Visi2Helper.UrlEncode(Resource.MSG_INFO_SCRIPT_OK) +
                                                                                 "', '" + Visi2Helper.UrlEncode(Resource.CONFIG_MSG_SUCCESS_SCRIPT_OK) + "');", true);
        }
    }
    public string Filename { get; set; }
    /// <summary>
    /// Reads and writes the text box directly, so it works only once the child controls exist.
    /// </summary>
    public string Program { get { return Prg.Text; } set { Prg.Text = value; } }
    public string Desc { get; set; }
    public string DefaultProgram { get; set; }
    public string DefaultDesc { get; set; }
    public bool HideTestButton { get; set; }
    public bool NoSubscription { get; set; }
    public string PrgReturnType { get; set; }

    /// <summary>
    /// Images and WebControl are plain auto-properties, so they do not survive postbacks. They are
    /// rebuilt in each request that asks for the overlay.
    /// </summary>
    public List<Image> Images { get; set; }
    public System.Web.UI.Control WebControl { get; set; }

    public System.Web.UI.HtmlControls.HtmlControl Container { get { return DivContainer; } }
    public System.Web.UI.WebControls.TextBox ProgramTextBox { get { return Prg; } }

    /// <summary>
    /// Set by ButtonDefault_Click so the host can tell, later in the same request, that the default
    /// was applied.
    /// </summary>
    public bool DefaultClicked { get; set; }

    protected void ButtonDefault_Click(object sender, EventArgs e)
    {
        // Replaces the program text with DefaultProgram, which the subscription check may have set
        // to empty on the first load.
        Program = DefaultProgram;
        DefaultClicked = true;
    }

    /// <summary>
    /// When ShowOverlayImages is set, Page_Load has already drawn the overlay, so this change draws
    /// it a second time from the same text.
    /// </summary>
    protected void Prg_OnTextChanged(object sender, EventArgs e)
    {
        UpdateOverlay(Prg.Text);
    }

    protected void UpdateOverlayButton_OnClick(object sender, EventArgs e)
    {
        // UpdateOverlay already rendered the panel, so the next call rebuilds it with the same
        // content.
        UpdateOverlay(Prg.Text);
        UpdateImagePanel();
    }

    protected void ButtonBuy_OnClick(object sender, EventArgs e)
    {
        // Resolves the assistant page against the application root.
        Response.Redirect(Page.ResolveUrl("~") + "Panels/Computer/FunctionWizards/NewAssistant.aspx");
    }
}
