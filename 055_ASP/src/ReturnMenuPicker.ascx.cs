/*
 * Builds a tabbed picker of script elements and inserts the clicked one into the program tree held
 * in session. Page_Init picks a language-specific function list. Page_Load keeps only Getter
 * functions and, steered by ActiveFilter, creates function, math, logic, number, word and concat
 * buttons in four placeholders, then selects or removes menu tabs. Each button ID is a numeric
 * index plus a kind suffix. Fun_OnClick reads that ID to choose which token to add. Buttons are
 * rebuilt on every request so their click events can fire on postback.
 */
using System;
using System.Collections.Generic;
using System.Globalization;
using System.Linq;
using System.Text.RegularExpressions;
using System.Web.UI;
using System.Web.UI.WebControls;
using FunctionWizard;

using InterfacesAndClasses2.ScriptRunner;
using InterfacesAndClasses2.ScriptRunner.XmlToFunctionMaper;
using VBScriptParser;
using VBScriptParser.ParserLogic;


public partial class UserControls_FunctionWizard_ReturnMenuPicker : System.Web.UI.UserControl
{
    /// <summary>
    /// Filled in Page_Init and narrowed to Getter functions in Page_Load. Fun_OnClick indexes it
    /// with the number at the start of a button ID, so the list must be built the same way on the
    /// postback that carries the click.
    /// </summary>
    private List<FunctionElement> _listOfFuntions;

    /// <summary>
    /// Aliases share values with the base members, so a switch case on a base member also handles
    /// every alias of it. For example, FunctionCall and ReturnCommands both behave as
    /// OnlyFunctions.
    /// </summary>
    public enum MenuFilter { NoFilter, NoBoolean, NoLiteral, NoCalculate, NoCompare, NoFunctions, OnlyFunctions, OnlyLiteralFunctions, OnlyBoolFunctions, NoFunctionNoLiteral, NoFunctionNoBool, NoMath,
        // The names the wizard page and its controls set the filter by.
        All = NoFilter, MathCompairing = NoFunctions, CompareToChange = NoFunctionNoLiteral, CompareStatement = NoFunctionNoBool, FunctionCall = OnlyFunctions, ReturnCommands = OnlyFunctions, Functions = OnlyBoolFunctions, ConcatLiterals = OnlyLiteralFunctions, BooleanStatements = NoLiteral, ConcatStatement = NoMath }

    /// <summary>
    /// Kept in ViewState so it survives postbacks. int.MinValue means unset, and Fun_OnClick does
    /// nothing while this is unset.
    /// </summary>
    public int ReferenceTokenId
    {
        get { return ViewState["referenceTokenId"] == null ? int.MinValue : (int)ViewState["referenceTokenId"]; }
        set { ViewState["referenceTokenId"] = value; }
    }
    /// <summary>
    /// Id of the token that the new element is added relative to. It is also stored in ViewState,
    /// with int.MinValue meaning unset.
    /// </summary>
    public int TokenId
    {
        get { return ViewState["TokenId"] == null ? int.MinValue : (int)ViewState["TokenId"]; }
        set { ViewState["TokenId"] = value; }
    }

    public bool IsIf { get; set; }
    public MenuFilter ActiveFilter { get; set; }
    /// <summary>
    /// Runs before Page_Load, so the function list exists when the buttons are built.
    /// </summary>
    protected void Page_Init(object sender, EventArgs e)
    {

        if (!IsPostBack)
            UserControlScriptAssistant.UserSelectedCommand("OnlyUsedForInit", "");

        Visi2Helper hh = new Visi2Helper(Request);

        // The language match ignores case. A missing parameter defaults to "DE", and any unlisted
        // value falls back to the English list.
        switch (hh.GetPanelParameter("ActualLanguage", "DE").ToLower())
        {
            case "de":
            case "de (schweiz)":
            case "de (switzerland)":
            case "de (deutschland)":
            case "german":
            case "german (schweiz)":
            case "german (switzerland)":
            case "german (germany)":
                _listOfFuntions = UserControlScriptAssistant.XmlToFunctionMaperDe.GetFunctionList();
                break;
            case "fr":
            case "fr (schweiz)":
            case "fr (switzerland)":
            case "fr (france)":
            case "french":
            case "french (schweiz)":
            case "french (switzerland)":
            case "french (france)":
                _listOfFuntions = UserControlScriptAssistant.XmlToFunctionMaperFr.GetFunctionList();
                break;
            default:
                _listOfFuntions = UserControlScriptAssistant.XmlToFunctionMaperEn.GetFunctionList();
                break;
        }

        // Menu styling is set here on every request, before the items are selected in Page_Load.
        ReturnMenuPicker.CssClass = "menuTabText flexcontainer UnselectedMenuStyle";
        ReturnMenuPicker.StaticMenuItemStyle.CssClass = "UnselectedMenuStyle";
        ReturnMenuPicker.StaticSelectedStyle.CssClass = "selectedMenuStyle";
        ReturnMenuPicker.StaticMenuItemStyle.ItemSpacing = new Unit(5);
        ReturnMenuPicker.StaticMenuItemStyle.HorizontalPadding = new Unit(20);
    }

    protected void Page_Load(object sender, EventArgs e)
    {

        // Selects the menu tab that matches the active view. Filters that exclude functions force
        // tab and view 2. Function-only filters and NoMath move away from index 2, because
        // Page_Load later removes tab 2 for them.
        switch (ActiveFilter)
        {
            case MenuFilter.NoFilter:
                ReturnMenuPicker.Items[MultiView1.ActiveViewIndex].Selected = true;
                break;
            case MenuFilter.NoFunctions:
            case MenuFilter.NoFunctionNoLiteral:
            case MenuFilter.NoFunctionNoBool:
                ReturnMenuPicker.Items[2].Selected = true;
                MultiView1.ActiveViewIndex = 2;
                break;
            case MenuFilter.OnlyFunctions:
            case MenuFilter.OnlyLiteralFunctions:
            case MenuFilter.OnlyBoolFunctions:
            case MenuFilter.NoMath:
                if (MultiView1.ActiveViewIndex == 2)
                {
                    ReturnMenuPicker.Items[0].Selected = true;
                    MultiView1.ActiveViewIndex = 0;
                }
                else
                    ReturnMenuPicker.Items[MultiView1.ActiveViewIndex].Selected = true;
                break;
            default:
                ReturnMenuPicker.Items[MultiView1.ActiveViewIndex].Selected = true;
                break;
        }

        // After this filter every entry is a Getter. As a result, the isGetter argument passed
        // below is always true.
        _listOfFuntions = _listOfFuntions.Where(s => s.Categories.Contains("Getter")).ToList();

        // The loop index i becomes the button ID prefix, so skipped entries keep later IDs aligned
        // with list positions.
        for (var i = 0; i < _listOfFuntions.Count; i++)
        {
            try
            {
                // For the no-function filters, tabs 1 and 0 are removed and the loop exits on its
                // first pass, so no function buttons are created. Tab 1 is removed first so that
                // index 0 still points at the original first tab.
                if (ActiveFilter == MenuFilter.NoFunctions || ActiveFilter == MenuFilter.NoFunctionNoLiteral || ActiveFilter == MenuFilter.NoFunctionNoBool)
                {
                    ReturnMenuPicker.Items.Remove(ReturnMenuPicker.Items[1]);
                    ReturnMenuPicker.Items.Remove(ReturnMenuPicker.Items[0]);
                    break;
                }
                // With NoBoolean or OnlyLiteralFunctions, functions whose return type mentions
                // bool or bit are skipped.
                if ((ActiveFilter == MenuFilter.NoBoolean || ActiveFilter == MenuFilter.OnlyLiteralFunctions) && ((_listOfFuntions[i].ReturnType.ToLower().Contains("bool")) || (_listOfFuntions[i].ReturnType.ToLower().Contains("bit"))))
                    continue;
                // With NoLiteral or OnlyBoolFunctions, functions returning int, string or byte
                // types are skipped. If an exception is raised here, for example from a null
                // ReturnType, the catch swallows it and the function still gets its buttons.
                if ((ActiveFilter == MenuFilter.NoLiteral || ActiveFilter == MenuFilter.OnlyBoolFunctions) && ((_listOfFuntions[i].ReturnType.ToLower().Contains("int")) || (_listOfFuntions[i].ReturnType.ToLower().Contains("string")) || (_listOfFuntions[i].ReturnType.ToLower().Contains("byte"))))
                    continue;
            }
            catch
            {/* ignored */}

            // Difficulty 1 or lower goes to the simple tab. Difficulty 2 or higher goes to the
            // advanced tab. Entries in the Exclude category are left out of both.
            if (_listOfFuntions[i].Difficulty <= 1)
            {
                if (!_listOfFuntions[i].Categories.Contains("Exclude"))
                {
                    UserControls_Button button = FunctionButton(_listOfFuntions[i].Caption, i, _listOfFuntions[i].Difficulty, _listOfFuntions[i].ReturnType, _listOfFuntions[i].Categories.Contains("Getter"));
                    button.ID = button.ID + "Simple";
                    Panel panel = new Panel { CssClass = "menuButton" };
                    panel.Controls.Add(button);
                    PlaceHolderForSimple.Controls.Add(panel);
                }
            }
            // The suffix keeps this ID distinct from the simple button's ID, while the numeric
            // prefix still points at the same list entry.
            if (_listOfFuntions[i].Difficulty >= 2)
            {
                if (!_listOfFuntions[i].Categories.Contains("Exclude"))
                {
                    UserControls_Button button = FunctionButton(_listOfFuntions[i].Caption, i, _listOfFuntions[i].Difficulty, _listOfFuntions[i].ReturnType, _listOfFuntions[i].Categories.Contains("Getter"));
                    button.ID = button.ID + "Advanced";
                    Panel panel = new Panel { CssClass = "menuButton" };
                    panel.Controls.Add(button);
                    PlaceHolderForAdvanced.Controls.Add(panel);
                }
            }

            // Functions whose name contains "iff" also get an extra IFF button on the advanced
            // tab. The Exclude check does not apply to it.
            if (_listOfFuntions[i].FunctionName.ToLower().Contains("iff"))
            {
                UserControls_Button button = FunctionButton(_listOfFuntions[i].Caption, i, _listOfFuntions[i].Difficulty, _listOfFuntions[i].ReturnType, _listOfFuntions[i].Categories.Contains("Getter"));
                button.ID = button.ID + "IFF";
                button.Symbol = "Assistant/roadsign45x45.png";
                Panel panel = new Panel { CssClass = "menuButton" };
                panel.Controls.Add(button);
                PlaceHolderForAdvanced.Controls.Add(panel);
            }
        }

        // Numbering for the remaining buttons continues after the placeholder counts. Their
        // suffixes, not the numbers, identify them in Fun_OnClick.
        var index = PlaceHolderForSimple.Controls.Count + PlaceHolderForAdvanced.Controls.Count;

        // The calculate button is hidden for NoCalculate, NoLiteral, NoFunctionNoLiteral and the
        // function-only filters.
        if (ActiveFilter != MenuFilter.NoCalculate && ActiveFilter != MenuFilter.OnlyFunctions && ActiveFilter != MenuFilter.NoLiteral && ActiveFilter != MenuFilter.OnlyBoolFunctions && ActiveFilter != MenuFilter.OnlyLiteralFunctions && ActiveFilter != MenuFilter.NoFunctionNoLiteral)
            MathButton("Rechnen", ++index, 1, "calculate", "Assistant/math45x45.png");
        // The compare button is hidden for NoCompare, NoBoolean, NoFunctionNoBool and the
        // function-only filters.
        if (ActiveFilter != MenuFilter.NoCompare && ActiveFilter != MenuFilter.OnlyFunctions && ActiveFilter != MenuFilter.NoBoolean && ActiveFilter != MenuFilter.OnlyBoolFunctions && ActiveFilter != MenuFilter.OnlyLiteralFunctions && ActiveFilter != MenuFilter.NoFunctionNoBool)
            MathButton("Vergleichen", ++index, 1, "compare", "Assistant/compare45x45.png");
        // The And, Or and Xor buttons appear unless a function-only filter is active.
        if (ActiveFilter != MenuFilter.OnlyFunctions && ActiveFilter != MenuFilter.OnlyBoolFunctions && ActiveFilter != MenuFilter.OnlyLiteralFunctions)
        {
            MathButton("Und (Wenn Oben und Unten)", ++index, 4, "and", "Assistant/and45x45.png");
            MathButton("Oder (Wenn Oben oder Unten)", ++index, 4, "or", "Assistant/or45x45.png");
            MathButton("Xor (Wenn nur Oben oder nur Unten)", ++index, 4, "xor", "Assistant/xor45x45.png");
        }
        // Removes the third tab for the function-only filters and NoMath. Page_Load has already
        // moved the selection off index 2 for these filters.
        if (ActiveFilter == MenuFilter.OnlyFunctions || ActiveFilter == MenuFilter.OnlyBoolFunctions || ActiveFilter == MenuFilter.OnlyLiteralFunctions || ActiveFilter == MenuFilter.NoMath)
            ReturnMenuPicker.Items.Remove(ReturnMenuPicker.Items[2]);

        // The number and word literal buttons are created only for the filters listed here. They
        // use difficulty 4, which gives them the orange non-getter style.
        if (ActiveFilter == MenuFilter.OnlyFunctions || ActiveFilter == MenuFilter.OnlyBoolFunctions || ActiveFilter == MenuFilter.OnlyLiteralFunctions || ActiveFilter == MenuFilter.NoFilter || ActiveFilter == MenuFilter.NoLiteral || ActiveFilter == MenuFilter.NoBoolean || ActiveFilter == MenuFilter.NoMath)
        {
            var button = FunctionButton("Zahl", ++index, 4, "Int");
            button.ID = button.ID + "number";
            button.Symbol = "Assistant/math45x45.png";
            Panel panel = new Panel { CssClass = "menuButton" };
            panel.Controls.Add(button);
            PlaceHolderForText.Controls.Add(panel);

            button = FunctionButton("Wort", ++index, 4, "string");
            button.ID = button.ID + "word";
            panel = new Panel { CssClass = "menuButton" };
            panel.Controls.Add(button);
            PlaceHolderForText.Controls.Add(panel);
        }

        // The concat button appears for every filter except NoMath.
        if (ActiveFilter != MenuFilter.NoMath)
        {
            var button = FunctionButton("& (Verbinden)", ++index, 4, "none");
            button.ID = button.ID + "concat";
            var panel = new Panel { CssClass = "menuButton" };
            panel.Controls.Add(button);
            PlaceHolderForText.Controls.Add(panel);
        }

    }

    /// <summary>
    /// Wraps a FunctionButton in a menuButton panel on the math tab. The id suffix is what
    /// Fun_OnClick matches on.
    /// </summary>
    protected void MathButton(string buttonTxt, int index, int difficulty, string id, string symbol)
    {
        UserControls_Button button = FunctionButton(buttonTxt, index, difficulty, string.Empty);
        button.ID = button.ID + id;
        button.Symbol = symbol;
        var panel = new Panel { CssClass = "menuButton" };
        panel.Controls.Add(button);
        PlaceHolderForMath.Controls.Add(panel);
    }

    /// <summary>
    /// The sender is an inner control of the button user control, so its Parent is cast to get the
    /// ID. Nothing changes unless the session tree exists and ReferenceTokenId resolves to the root
    /// or to a token within it.
    /// </summary>
    private void Fun_OnClick(object sender, EventArgs e)
    {
        var button = (UserControls_Button)((Control)sender).Parent;

        VBToken program = null;
        VBToken token = null;

        var prgSession = Session["PrgTree"];
        if (prgSession != null)
        {
            var root = (Sequence<Statement>)Session["PrgTree"];
            // TokenId is looked up separately. If it is not found, token stays null and is passed
            // to AddElement as null.
            if (root != null && ReferenceTokenId != int.MinValue)
            {
                var token2 = root.FindToken(TokenId);
                if (token2 != null)
                    token = token2;

                if (root.Id == ReferenceTokenId)
                {
                    program = root;
                }
                else
                {
                    var token1 = root.FindToken(ReferenceTokenId);
                    if (token1 != null)
                        program = token1;
                }
            }
        }

        if (program == null)
            return;

        // Suffix checks run in a fixed order. "word" and "xor" both contain "or", so they must be
        // tested before the "or" branch.
        if (button.ID.Contains("calculate"))
        {
            program.AddElement(token, new BinaryOperator("+"));
        }
        else if (button.ID.Contains("compare"))
        {
            program.AddElement(token, new BinaryOperator("="));
        }
        else if (button.ID.Contains("number"))
        {
            program.AddElement(token, new LiteralStatement(new IntLiteral("0")));
        }
        else if (button.ID.Contains("word"))
        {
            program.AddElement(token, new LiteralStatement(new StringLiteral(" ")));
        }
        else if (button.ID.Contains("concat"))
        {
            program.AddElement(token, new BinaryOperator("&"));
        }
        else if (button.ID.Contains("and"))
        {
            program.AddElement(token, new AndOrXorStmt("AND"));
        }
        else if (button.ID.Contains("xor"))
        {
            // Placed ahead of the "or" branch so that an ID ending in "xor" does not produce OR.
            program.AddElement(token, new AndOrXorStmt("XOR"));
        }
        else if (button.ID.Contains("or"))
        {
            program.AddElement(token, new AndOrXorStmt("OR"));
        }
        else
        {
            // Any other ID is a function button, and its leading digits index the function list.
            // For example, "3Advanced" matches "3", which selects the fourth entry.
            var m = Regex.Match(button.ID, @"\d*");
            program.AddElement(token, CreateFunctionFromXml(_listOfFuntions[int.Parse(m.Value)]));
        }

        ((IAssistant)Page).GetAssistant().Visible = false;
        // Hides the assistant, as Cancel_OnClick does, then queues a client postback of
        // UpdatePanelMain so the edited tree is redrawn.
        Session["ExchangeFunction"] = false;
        ScriptManager.RegisterStartupScript(Page, typeof(string), "manualPostBack", "__doPostBack('UpdatePanelMain', '');", true);
    }

    /// <summary>
    /// Loads a fresh Button.ascx for each call. It sets the ID to the index in invariant culture,
    /// so that Fun_OnClick's digit match can read it back, and wires the click to Fun_OnClick.
    /// </summary>
    protected UserControls_Button FunctionButton(string caption, int index, int difficulty, string returnType, bool isGetter = false)
    {
        var button = (UserControls_Button)LoadControl("~/UserControls/Button.ascx");
        button.TextColor = "Color.White";
        button.Width = 220;
        button.TextSize = "14";
        button.Opaque = "80";
        button.Attributes["style"] = "margin-top:10px;padding-bot:5px;";
        // Captions are run through ScriptHelper.CreateButtonCaption and then
        // Visi2Helper.UrlEncode. A null caption gets a fixed fallback text instead.
        button.Text = caption != null ? Visi2Helper.UrlEncode(ScriptHelper.CreateButtonCaption(caption)) : "Fehler bei der Text-ausgabe.";
        button.ID = index.ToString(CultureInfo.InvariantCulture);
        button.Click += Fun_OnClick;

        button.TextX = 50;
        button.TextAlign = "1";

        button.SymbolX = 2;
        // Getter buttons are styled only for difficulties 1 to 3. Any other difficulty leaves the
        // getter's color and SymbolY at their Button.ascx defaults.
        if (isGetter)
        {
            switch (difficulty)
            {
                case 1:
                    button.SymbolY = 4;
                    button.Color = "0096FF";
                    break;
                case 2:
                case 3:
                    button.SymbolY = 5;
                    button.Color = "003366";
                    break;
            }
        }
        else
        {
            // Non-getter buttons start green. Difficulties 1 to 4 then override the shade and
            // symbol row.
            button.Color = "00FF00";
            switch (difficulty)
            {
                case 1:
                    button.SymbolY = 3;
                    button.Color = "00FF00";
                    break;
                case 2:
                    button.SymbolY = 4;
                    button.Color = "009000";
                    break;
                case 3:
                    button.SymbolY = 5;
                    button.Color = "003000";
                    break;
                case 4:
                    button.SymbolY = 4;
                    button.Color = "ffa500";
                    break;
            }
        }

        if (!string.IsNullOrEmpty(returnType) && returnType.ToLower().Contains("bool"))
        {
            button.Symbol = "Assistant/function45x45.png";
        }
        else
        {
            button.Symbol = "Assistant/function45x45.png";
        }

        return button;
    }

    /// <summary>
    /// Builds the token that is inserted when a function button is clicked.
    /// </summary>
    protected VBToken CreateFunctionFromXml(FunctionElement xmlFunctionElement)
    {
        // Only the text before the first "<Br>" and before its first "(" becomes the function
        // identifier. For example, "Left(text, n)<Br>…" gives "Left".
        var functionName = Regex.Split(xmlFunctionElement.FunctionName, "<Br>");
        string x;
        try
        {
            // With no "(", IndexOf returns -1 and Substring throws. The catch then uses the whole
            // first segment.
            x = functionName[0].Substring(0, functionName[0].IndexOf('('));
        }
        catch (System.Exception)
        {
            x = functionName[0];
        }

        // Names containing "iff" produce an IffStmt whose condition and both branches are
        // empty-string literals.
        if (xmlFunctionElement.FunctionName.ToLower().Contains("iff"))
        {
            return new IffStmt(new BinaryExpression(new StringLiteral(""), new BinaryOperator("="), new StringLiteral("")),
                               new StringLiteral(""), new StringLiteral(""));
        }
        // Other functions become a BrickFunction with a single empty-string argument.
        return new BrickFunction(new ID(x), new Sequence<Expression>(new StringLiteral("")), new VBToken(), null);
    }

    /// <summary>
    /// A menu item's Value is parsed as the index of the view to show.
    /// </summary>
    protected void Menu1_MenuItemClick(object sender, MenuEventArgs e)
    {
        MultiView1.ActiveViewIndex = int.Parse(e.Item.Value);
    }

    /// <summary>
    /// Hides the assistant and resets the ExchangeFunction flag without touching the program tree.
    /// </summary>
    protected void Cancel_OnClick(object sender, EventArgs e)
    {
        ((IAssistant)Page).GetAssistant().Visible = false;
        Session["ExchangeFunction"] = false;
    }

}
