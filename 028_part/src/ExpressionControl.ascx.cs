/*
 * Builds the editor for one parsed VBScript expression token inside the function wizard and writes
 * the user's edits back into that same token. Page_Init hands Token and ParentToken to the default
 * code block and sets the exchange button from session state. CreateChildControls first flattens a
 * brick expression whose arguments contain binary elements into one binary expression, then picks
 * a view: a comparison editor (left text, operator list, right text or slider), an embedded
 * function control, or the default code block. The change and click handlers then mutate the
 * current binary expression through Be. The exchange button puts that expression in session state
 * and forces a postback to open the return-command picker.
 */
using System;
using System.Globalization;
using System.Web.UI;
using System.Web.UI.WebControls;
using FunctionWizard;
using VBScriptParser;
using VBScriptParser.ParserLogic;
using InterfacesAndClasses2.ScriptRunner;
using XmlToFunctionMaper = InterfacesAndClasses2.ScriptRunner.XmlToFunctionMaper;

public partial class UserControls_FunctionWizard_ExpressionControl : UserControl, IFunctionWizardControl
{

    public VBToken ParentToken { get; set; }
    public VBToken Token { get; set; }

    /// <summary>
    /// A direct cast, so reading this throws InvalidCastException whenever Token is not an
    /// Expression.
    /// </summary>
    private Expression Expression => (Expression) Token;
    /// <summary>
    /// Returns null instead of throwing when Token is not a BinaryExpression, and the catch also
    /// absorbs a failing cast inside Expression; the handlers below dereference it directly, so
    /// they need Token to be binary.
    /// </summary>
    private BinaryExpression Be
    {
        get
        {
            try
            {
                return (BinaryExpression) Expression;

            }
            catch
            {
                return null;
            }
        }
    }

    /// <summary>
    /// True for commands in a "Shutter" category, so slider positions and stored values mirror
    /// around 255: a stored 200 shows as 55. It is set again by each CreateChildControls run.
    /// </summary>
    bool _valueInverted;

    protected void Page_Init(object sender, EventArgs e)
    {

            DefaultCodeBlock.Token = Token;
            DefaultCodeBlock.ParentToken = ParentToken;
            // Session["isReturn"] must be set and hold "True" or "False"; otherwise ToString or
            // bool.Parse throws.
            exchangeBtn.Visible = bool.Parse(Session["isReturn"].ToString());
        
        
    }

    protected override void CreateChildControls()
    {
            // For each binary element, its Left is added to an argument list built across the
            // loop. A new BinaryExpression of brick(identifier, collected arguments) with that
            // element's operator and right side replaces Token in the parent and keeps Token's Id.
            if (Token is BrickExpression && ((BrickExpression)Token).ExprList != null)
            {
                var sequence = Token as BrickExpression;
                Sequence<Expression> concSequence = null;
                if (sequence.ExprList != null)
                {
                    foreach (var expr in sequence.ExprList)
                    {
                        if (expr is BinaryExpression)
                        {
                            if (concSequence == null)
                            {
                            concSequence = new Sequence<Expression>(
                                ((BinaryExpression) expr).Left);
                            }
                            else
                            {
                            concSequence.AddElement(null, ((BinaryExpression) expr).Left);
                            }
                            var mergedExpression = new BinaryExpression(
                                new BrickExpression(sequence.Identifier, concSequence), 
                                ((BinaryExpression) expr).Op, 
                                ((BinaryExpression) expr).Right) {Id = Token.Id};

                             var binExpr = mergedExpression;

                        // Token is then reassigned, so later checks in this method see the merged
                        // binary expression; the loop itself keeps walking the original brick's
                        // list through the local variable.
                        ParentToken.AddElement(Token,binExpr);

                        Token = binExpr;
                        }
                        else if (expr is Literals)
                        {
                            // A literal element is combined with the argument list collected so
                            // far instead of creating a new expression.
                            concSequence =
                                new Sequence<Expression>(expr, concSequence);
                        }
                        else
                        {
                        // Any other element kind switches to the plain code block, and the loop
                        // still goes on.
                        CreateDefaultControl();
                        }


                    }
            }
        }
            // Checked after the flattening above, so a brick merged into a binary expression gets
            // the comparison editor.
            if (Expression is BinaryExpression)
            {
                  
                CreateBinaryControl((BinaryExpression)Expression);
            }
        else if (Token is BrickExpression && !(Token is BinaryExpression))
        {
                //Hide Return menu
                exchangeBtn.Visible = false;

                BrickExpression sender = (BrickExpression) Token;
                // The command is looked up by the identifier's text; a null FunctionName means no
                // matching function.
                XmlToFunctionMaper.FunctionElement selectedCommand =
                UserControlScriptAssistant.UserSelectedCommand(
                    sender.Identifier.ToString(),
                    "");

            // If no function is found, this branch builds no view at all.
            if (selectedCommand.FunctionName != null)
            {
                // The new function token reuses Token's Id so that edits in the function control
                // map back to the original token.
                BrickFunction tokenFunction = CreateFunctionToken(sender.Identifier, sender.ExprList, Token.Id);
            CreateFunctionControl(tokenFunction, sender);
            HideStandardControls();
        }

        }
        else
        {
            CreateDefaultControl();
        }

    }

    /// <summary>
    /// Hides the whole comparison editor, frame included, for when the function control alone
    /// stands for the token.
    /// </summary>
    private void HideStandardControls()
    {
        Left.Visible = false;
        LeftPanel.Visible = false;
        DropDown.Visible = false;
        Right.Visible = false;
        DefaultCodeBlock.Visible = false;
        Vergleichen.Visible = false;
        border.Visible = false;
    }

    /// <summary>
    /// Unlike HideStandardControls, this leaves Vergleichen and border as they are.
    /// </summary>
    private void CreateDefaultControl()
    {
        Left.Visible = false;
        LeftPanel.Visible = false;
        DropDown.Visible = false;
        Right.Visible = false;
        DefaultCodeBlock.Visible = true;
    }

    private static BrickFunction CreateFunctionToken(ID identifyer, Sequence<Expression> expressions, int id)
    {
        return new BrickFunction(identifyer, expressions) {Id = id};
    }

    private void CreateFunctionControl(BrickFunction tokenFunction, BrickExpression referenceToken)
    {
        // CreateControl must return a FunctionControl for a BrickFunction, or this cast throws.
        var source = (UserControls_FunctionWizard_FunctionControl) FunctionWizardControlMapper.CreateControl(tokenFunction, this, Token, false);


        source.HideAddRemove = true;
        source.BrickExpr = referenceToken;

        // Inserts at position 2 of Controls, which needs at least two existing child controls.
        Controls.AddAt(2, source);
    }


    /// <summary>
    /// Creates the interface-Elements for the given BinaryExpression and fill them with the corresponding Values.
    /// </summary>
    /// <param name="binaryExpression"></param>
    private void CreateBinaryControl(BinaryExpression binaryExpression, ID id = null)
    {
        // A left side that is a known function call is shown as an embedded function control, not
        // as text.
        if (binaryExpression.Left is BrickExpression)
        {
            BrickExpression sender = (BrickExpression)binaryExpression.Left;
            XmlToFunctionMaper.FunctionElement selectedCommand = UserControlScriptAssistant.UserSelectedCommand(sender.Identifier.ToString(), "");

            if (selectedCommand.FunctionName != null)
            {
                BrickFunction tokenFunction = CreateFunctionToken(((BrickExpression)binaryExpression.Left).Identifier, ((BrickExpression)binaryExpression.Left).ExprList, ((BrickExpression)binaryExpression.Left).Id);
                CreateFunctionControl(tokenFunction, (BrickExpression)binaryExpression.Left);
                Left.Visible = false;


                //Hide Return menu
                exchangeBtn.Visible = false;

                // Quotes and spaces are stripped, so "\"Byte\"" compares equal to "Byte".
                var returnType = selectedCommand.ReturnType != null? selectedCommand.ReturnType.Replace("\"", "").Trim() : string.Empty;

                // The slider is used for Byte results or "%" captions, except when the return
                // description contains both "1" and "0" (for example "0 = off, 1 = on"). Caption
                // and ReturnDescription must not be null.
                if ((string.Equals(returnType, "Byte",
                    StringComparison.CurrentCultureIgnoreCase)                    
                    || selectedCommand.Caption.Contains("%")) && (!selectedCommand.ReturnDescription.Contains("1") || !selectedCommand.ReturnDescription.Contains("0"))

                    )
                {
                    Right.Visible = false;
                    // The slider is loaded again on each request with a fixed ID, so its postback
                    // events reach the new instance.
                    var Slider = (UserControls_Slider)LoadControl("~/UserControls/Slider.ascx");
                    Slider.ID = "ExpressionSlider";

                    if (selectedCommand.Categories.Contains("Shutter"))
                    {
                        _valueInverted = true;
                    }

                    // An empty or non-integer right side resets the slider to 0 and the stored
                    // value to 0, or to 255 when inverted. For example, a right side of 100 with
                    // inversion puts the slider at 155.
                    var restOnErrorOccred = false;
                    try
                    {
                        if (!string.IsNullOrWhiteSpace(Be.Right.ToString()))
                        {
                            Slider.ActualVal = (float)(_valueInverted ? 255 - int.Parse(Be.Right.ToString()) : int.Parse(Be.Right.ToString()));

                        }
                        else
                        {
                            restOnErrorOccred = true;
                        }

                    }
                    catch (Exception)
                    {
                        restOnErrorOccred = true;
                    }
                    finally
                    {
                        if (restOnErrorOccred)
                        {
                            Slider.ActualVal = 0f;
                            Be.Right = _valueInverted ? new IntLiteral("255") : new IntLiteral("0");
                            
                        }
                    }
                    // Sliders setzen
                    Slider.Width = 250;
                    Slider.Height = 30;
                    Slider.MaxVal = 255f;
                    Slider.MinVal = (float)0.0;
                    Slider.Click += SliderOnClick;   

                    PanelForSlider.Controls.Add(Slider);
                }


            }
            else
            {
                Left.Text = ((object)id) != null && !string.IsNullOrEmpty(id.ToString())
                    ? id.ToString() + binaryExpression.Left
                    : "" + binaryExpression.Left;
                Left.Visible = true;
                border.Style["margin-top"] = "40px";




            }

            // Boolean-like results need no comparison, so Op and Right are cleared and the
            // expression becomes just its left call. Returning here matters because the operator
            // and right-value code below would dereference the null Op and Right.
            if (selectedCommand.ReturnType != null)
            {
                selectedCommand.ReturnType = selectedCommand.ReturnType.Replace("\"", "").Trim();

                if (string.Equals(selectedCommand.ReturnType, "bool",
                        StringComparison.CurrentCultureIgnoreCase) ||
                    string.Equals(selectedCommand.ReturnType, "Boolean",
                        StringComparison.CurrentCultureIgnoreCase) ||
                    string.Equals(selectedCommand.ReturnType, "Bit",
                        StringComparison.CurrentCultureIgnoreCase))
                {
                    binaryExpression.Op = null;
                    binaryExpression.Right = null;

                    DropDown.Visible = false;
                    Right.Visible = false;
                    Vergleichen.Visible = false;
                    border.Visible = false;

                    return;
                }
            }


        }
        else
        {
            Left.Text = ((object) id) != null && !string.IsNullOrEmpty(id.ToString())
                ? id.ToString() + binaryExpression.Left
                : "" + binaryExpression.Left;
            Left.Visible = true;
            border.Style["margin-top"] = "40px";


        }

        // Selects the list item whose Value equals the operator's text; with no match the
        // selection stays as it was.
        for (var index = 0; index < DropDown.Items.Count; index++)
        {
            var item = DropDown.Items[index];
            if (item.Value.Equals(binaryExpression.Op.ToString()))
            {
                DropDown.SelectedIndex = index;
                break;
            }

        }

        // An empty string literal shows as blank; other values lose all quotes, so "\"abc\"" shows
        // as abc.
        Right.Text = binaryExpression.Right.ToString() == "\"\""
            ? ""
            : binaryExpression.Right.ToString().Replace("\"", "");




    }


    /// <summary>
    /// Save the modified Value into the Token.Left
    /// </summary>
    /// <param name="sender"></param>
    /// <param name="e"></param>
    protected void Left_OnTextChanged(object sender, EventArgs e)
    {
        // Replaces the whole left side, even a function call, with a string literal of the typed
        // text.
        Be.Left = new StringLiteral(Left.Text);


    }

    /// <summary>
    /// Save the modified Value into the Token.Op
    /// </summary>
    /// <param name="sender"></param>
    /// <param name="e"></param>
    protected void DropDown_OnSelectedIndexChanged(object sender, EventArgs e)
    {
        Be.Op = new BinaryOperator(DropDown.SelectedItem.Value);
    }

    /// <summary>
    /// Save the modified Value into the Token.Right
    /// </summary>
    /// <param name="sender"></param>
    /// <param name="e"></param>
    protected void Right_OnTextChanged(object sender, EventArgs e)
    {
        int value;
        // Integers are stored as IntLiteral in normalized form ("007" becomes 7). Any other text
        // is quoted once: abc becomes "abc", while "abc" stays as it is.
        if (int.TryParse(Right.Text, out value))
        {
            Be.Right = new IntLiteral(value.ToString());
        }
        else
        {
            Be.Right = new StringLiteral((Right.Text.StartsWith("\"") ? Right.Text : "\"" + Right.Text) + (Right.Text.EndsWith("\"") ? "" : "\""));

        }
    }


    private void SliderOnClick(object sender, EventArgs eventArgs)
    {
        UserControls_Slider slider = sender as UserControls_Slider;
        // Inverted values are required for the shutter commands
        if (slider != null)
        {
            // Rounds the slider value up before any inversion: 55.2 becomes 56, and inverted it
            // stores 199.
            Right.Text = _valueInverted ? (255 - (int) Math.Ceiling(slider.ActualVal)).ToString() : ((int) Math.Ceiling(slider.ActualVal)).ToString(CultureInfo.InvariantCulture);
        }
        // Stored as a StringLiteral of the digits without quotes, unlike typed integers, which
        // become IntLiteral.
        Be.Right = new StringLiteral(Right.Text);
    }

    /// <summary>
    /// Startet den Austausch und somit die Suche nach einem Rückgabewert
    /// </summary>
    /// <param name="sender"></param>
    /// <param name="e"></param>
    protected void exchangeBtn_OnClick(object sender, EventArgs e)
    {
        ((UserControls_FunctionWizard_ReturnMenuPicker)((IAssistant)Page).GetAssistant()).ReferenceTokenId = Be.Id;
        ((UserControls_FunctionWizard_ReturnMenuPicker)((IAssistant)Page).GetAssistant()).TokenId = Be.Left.Id;
        ((IAssistant)Page).GetAssistant().Visible = true;

        ((UserControls_FunctionWizard_ReturnMenuPicker)((IAssistant)Page).GetAssistant()).ActiveFilter = UserControls_FunctionWizard_ReturnMenuPicker.MenuFilter.ReturnCommands;

        // Keeps the flag, the binary expression and its left operand in session state for the
        // request that follows.
        Session["ExchangeFunction"] = true;
        Session["ReferenceToken"] = Be;
        Session["Token"] = Be.Left;
        


        // Registers client script that posts back as 'UpdatePanelMain' once the response loads, so
        // the page makes a new request with the picker visible.
        ScriptManager.RegisterStartupScript(this.Page, typeof(string), "manualPostBack", "__doPostBack('UpdatePanelMain', '');",
                    true);
    }
}
