using System;
using System.Collections.Generic;
using System.Globalization;
using System.Linq;
using System.Threading;
using System.Web;
using System.Web.Profile;
using System.Web.Services;
using System.Web.SessionState;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using FunctionWizard;
using HouseBaseData;
using HouseBaseData.Enum;
using Resources;
using VBScriptParser;
using VBScriptParser.ParserLogic;
using global::ScriptRunner;
using InterfacesAndClasses2.ScriptRunner;
using Newtonsoft.Json.Linq;


public class Panels_Computer_FunctionWizards_NewAssistant : Visi2PageBase, IRequiresSessionState, IAssistant
{
    private const bool Dodebug = false;
    /// <summary>
    /// Server controls declared in the page markup and bound by ID; in the code below Prg is the
    /// pro-mode text editor, PlaceHolderControls holds the tree view's statement controls, and
    /// CategoryPages holds one help view per function category.
    /// </summary>
    protected ScriptManager MainScriptManager;
    protected HiddenField hidScroll;
    protected HtmlImage AniamtedLoading;
    protected HtmlImage Img1;
    protected Label TitleLabel;
    protected Label TimeLabel;
    protected HtmlGenericControl popup_title;
    protected Menu DualView;
    protected ASP.usercontrols_functionwizard_functionpicker_ascx FunctionPicker;
    protected ASP.usercontrols_functionwizard_returnmenupicker_ascx ReturnFunctionPicker;
    protected PlaceHolder PlaceHolderControls;
    protected ASP.usercontrols_functionwizard_addcontrol_ascx LastAdd;
    protected TextBox InputMultiline;
    protected TextBox outputPrg;
    protected Panel Backpanel;
    protected View Tab1;
    protected Menu ProfiCategories;
    protected TextBox Prg;
    protected Panel divtextarea;
    protected ASP.usercontrols_functionwizard_functionpagecontrol_ascx dimmerfunctions;
    protected View ProDimmer;
    protected ASP.usercontrols_functionwizard_functionpagecontrol_ascx relaisfunctions;
    protected View ProRelais;
    protected ASP.usercontrols_functionwizard_functionpagecontrol_ascx shutterfunctions;
    protected View ProShutter;
    protected ASP.usercontrols_functionwizard_functionpagecontrol_ascx tempfunctions;
    protected View Protemp;
    protected ASP.usercontrols_functionwizard_functionpagecontrol_ascx devicefunctions;
    protected View ProDevices;
    protected ASP.usercontrols_functionwizard_functionpagecontrol_ascx operationfunctions;
    protected View Prooperation;
    protected ASP.usercontrols_functionwizard_functionpagecontrol_ascx audiofunctions;
    protected View ProAudio;
    protected ASP.usercontrols_functionwizard_functionpagecontrol_ascx videofunctions;
    protected View ProVideo;
    protected ASP.usercontrols_functionwizard_functionpagecontrol_ascx timefunctions;
    protected View ProTime;
    protected ASP.usercontrols_functionwizard_functionpagecontrol_ascx alarmfunctions;
    protected View ProAlarm;
    protected ASP.usercontrols_functionwizard_functionpagecontrol_ascx camerafunctions;
    protected View ProCamera;
    protected ASP.usercontrols_functionwizard_functionpagecontrol_ascx accessfunctions;
    protected View ProAccess;
    protected ASP.usercontrols_functionwizard_functionpagecontrol_ascx messagefunctions;
    protected View ProMessage;
    protected ASP.usercontrols_functionwizard_functionpagecontrol_ascx logfunctions;
    protected View ProLog;
    protected ASP.usercontrols_functionwizard_functionpagecontrol_ascx specialfunctions;
    protected View ProSpecial;
    protected ASP.usercontrols_functionwizard_functionpagecontrol_ascx ScriptRunner;
    protected View ProOld;
    protected MultiView CategoryPages;
    protected UpdatePanel functions;
    protected Panel divscript;
    protected UpdatePanel ProCategoryUpdatePanel;
    protected ASP.usercontrols_button_ascx ButtonUp;
    protected ASP.usercontrols_button_ascx ButtonDown;
    protected Panel UpDown;
    protected CheckBox CheckBoxAlwaysProfi;
    protected ASP.usercontrols_button_ascx Check;
    protected ASP.usercontrols_button_ascx ButtonRun;
    protected ASP.usercontrols_button_ascx ButtonEval;
    protected Panel TestPanel;
    protected ASP.usercontrols_button_ascx CloseEcho;
    protected Label TestEchoLabel;
    protected Panel EchoPanel;
    protected Panel OverEchoPanel;
    protected TextBox Warning;
    protected TextBox WarningText;
    protected TextBox OutputPreviewText;
    protected PlaceHolder LiteralOutput;
    protected ASP.usercontrols_button_ascx IgnoreWarning;
    protected ASP.usercontrols_button_ascx CloseWarning;
    protected Panel WarnPanel;
    protected ASP.usercontrols_button_ascx CloseCheck;
    protected TextBox ParseOutput;
    protected Panel CheckPanel;
    protected UpdatePanel ProView;
    protected ASP.panels_computer_functionwizards_helperpopup_ascx HelperPopUp;
    protected UpdatePanel UpdatePanelHelperPopUp;
    protected View Tab2;
    protected MultiView MultiView1;
    protected ASP.usercontrols_button_ascx ButtonScratch;
    protected ASP.usercontrols_button_ascx ButtonRestore;
    protected ASP.usercontrols_button_ascx ButtonSave;
    protected ASP.usercontrols_button_ascx ButtonCancel;
    protected ASP.usercontrols_button_ascx ButtonPreview;
    protected Panel content;
    protected HtmlGenericControl popup_frameDual;
    protected UpdatePanel UpdatePanelMain;
    protected HtmlForm MainForm;
    /// <summary>
    /// Current parse tree; restored from Session["PrgTree"] on postbacks and null when the last
    /// parse failed.
    /// </summary>
    private Sequence<Statement> _list;
    /// <summary>
    /// Script text loaded on the first request, or reloaded by the restore and FixIt paths.
    /// </summary>
    private string _prg;
    /// <summary>
    /// Mirror of Session["IsReturn"]; true when the script is an expression whose result is
    /// assigned to value.
    /// </summary>
    private bool _isReturn;
    /// <summary>
    /// Decoded TargetType query value; "bool", "boolean", "int", "float" and "string" each narrow
    /// the return picker's filter in CreateChildControls.
    /// </summary>
    private string _returnType;
    /// <summary>
    /// Read from Session["ExchangeFunction"] only in return mode; when true it forces the
    /// MathCompairing filter last.
    /// </summary>
    private bool _isExchangeFunction;
    /// <summary>
    /// Set by the category menu handler so the rest of that request skips reloading category pages;
    /// Page_Init clears it on every request.
    /// </summary>
    private bool _cancelLoadingPage;
    protected ASP.global_asax ApplicationInstance => (ASP.global_asax)this.Context.ApplicationInstance;

    protected DefaultProfile Profile => (DefaultProfile)this.Context.Profile;

    /// <summary>
    /// Returns the picker that matches the mode, read from Session["IsReturn"], so it needs that
    /// key set, as Page_Init and ClearPreviousSessions do.
    /// </summary>
    public Control GetAssistant() => !bool.Parse(((Page)this).Session["IsReturn"].ToString()) ? FunctionPicker : (Control)ReturnFunctionPicker;

    /// <summary>
    /// Runs before view state is applied, so each choice of view, button visibility and mode made
    /// here is the starting point that the later handlers build on.
    /// </summary>
    protected void Page_Init(object sender, EventArgs e)
    {
        // The edit right is checked before any session state is read or changed.
        SecurityHelper.CheckRight(Configuration.Script, false, UserRightCategory.Edit);
        _cancelLoadingPage = false;
        _returnType = Visi2Helper.UrlDecode(((Page)this).Request.QueryString["TargetType"]);
        // The appended return false stops the button's own postback on click, so whether the
        // action goes ahead is left to the client-side confirm call.
        ButtonScratch.OnClientClick = ButtonScratch.OnClientClick + "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resource.CONFIG_ASSISTANT_MSG_CONFIRM_DELETE_ALL_RESTART) + "'); return false;";
        ButtonCancel.OnClientClick = ButtonCancel.OnClientClick + "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resource.CONFIG_ASSISTANT_MSG_CONFIRM_QUIT) + "'); return false;";
        // First request: old working keys are wiped, the script is loaded and the starting view is
        // chosen.
        if (!((Page)this).IsPostBack)
        {
            try
            {
                this.ClearPreviousSessions();
                string id = Visi2Helper.UrlDecode(((Page)this).Request.QueryString["TargetId"]);
                this.SetInitialPrg(id);
                // When the saved preference asks for pro mode the method ends here;
                // StartInProfimode sets return mode itself, and the parse and the return setup
                // below are skipped.
                if (this.StartInProfimode()) return;
            }
            catch (Exception)
            {
                this._prg = string.Empty;
            }

            if (!string.IsNullOrEmpty(this._returnType))
            {
                this._isReturn = true;
                ((Page)this).Session["IsReturn"] = true;
                this.ButtonEval.Visible = true;
                this.ButtonRun.Visible = false;
            }
            else
            {
                ((Page)this).Session["IsReturn"] = false;
                this.ButtonEval.Visible = false;
                this.ButtonRun.Visible = true;
            }

            // The tree is stored in the session because every later postback rebuilds the page
            // from Session["PrgTree"] and not from the text.
            this._list = this.GenerateParseTree(this._prg, this._isReturn);
            ((Page)this).Session["PrgTree"] = this._list;

            // If the parse fails, or the regenerated text differs from the source once whitespace
            // and case are ignored, the tree would alter the script, so the page opens in text
            // view with the raw script; for example, "If a  = 1 Then" and "If a = 1 Then" compare
            // equal and stay in tree view.
            if (this._list == null || !CheckParseResult(this._prg, this._list.Aggregate(string.Empty, (current, stmt) => current + stmt)))
            {
                this.AssistantMenu_OnMenuItemClick(this.DualView.Items[1], new MenuEventArgs(this.DualView.Items[1]));
                this.DualView.Items[1].Selected = true;
                this.Prg.Text = this._prg;
            }

            // Both pickers start hidden; Page_Load shows the right one only when the tree is
            // empty.
            this.FunctionPicker.Visible = false;
            this.ReturnFunctionPicker.Visible = false;
        }
        else
        {
            // Postback: the tree comes from the session, and an unreadable IsReturn value is reset
            // to false in both the session and the field.
            this._list = (Sequence<Statement>)((Page)this).Session["PrgTree"];
            try
            {
                this._isReturn = bool.Parse(((Page)this).Session["IsReturn"].ToString());
            }
            catch
            {
                ((Page)this).Session["IsReturn"] = false;
                this._isReturn = false;
            }
        }

        // Start-from-scratch is hidden by default; Page_Load shows it again in return mode when
        // the tree view is active.
        this.ButtonScratch.Visible = false;
        this.TitleLabel.Text = Resource.ASSISTANT_TITLE;
        this.LoadMenuStyling(this.CategoryPages.ActiveViewIndex);
        // Return mode swaps Run for Eval, hides the syntax check and adds CSS classes for the
        // narrower layout.
        if (this._isReturn)
        {
            this.Backpanel.CssClass += " returnBackPanel";
            this.TestPanel.CssClass += " returnTestPanel";
            this.ButtonEval.Visible = true;
            this.ButtonRun.Visible = false;
            this.Check.Visible = false;
            // TryParse leaves the field false when the stored value is not a boolean.
            bool.TryParse(((Page)this).Session["ExchangeFunction"].ToString(), out this._isExchangeFunction);
        }

        // With a TargetId the setup is done; without one the page serves as a direct script
        // console with no Save or Cancel, both Eval and Run shown, and text view forced on the
        // first request.
        if (!string.IsNullOrEmpty(Visi2Helper.UrlDecode(((Page)this).Request.QueryString["TargetId"]))) return;
        this.Backpanel.CssClass += " returnBackPanelWidth";
        this.CheckBoxAlwaysProfi.Visible = false;
        this.TitleLabel.Text = Resource.DIRECT_SCRIPT_TITLE;
        if (!((Page)this).IsPostBack)
        {
            this.AssistantMenu_OnMenuItemClick(this.DualView.Items[1], new MenuEventArgs(this.DualView.Items[1]));
            this.DualView.Items[1].Selected = true;
        }

        this.ButtonSave.Visible = false;
        this.ButtonCancel.Visible = false;
        this.ButtonEval.Visible = true;
        this.ButtonRun.Visible = true;
    }

    /// <summary>
    /// Reads the script from the session slot whose key is the TargetId value and copies it to
    /// OrigionalScript, the baseline for restore and for the unchanged checks, and to EditedScript,
    /// the working copy.
    /// </summary>
    private void SetInitialPrg(string sessionIdForPrg)
    {
        this._prg = ((Page)this).Session[sessionIdForPrg].ToString();
        ((Page)this).Session["OrigionalScript"] = this._prg;
        ((Page)this).Session["EditedScript"] = this._prg;
    }

    /// <summary>
    /// Reads the PrgProfiMode panel parameter, which CheckBoxAlwaysProfi_OnCheckedChanged writes,
    /// and when it is "true" in any case opens text view with the raw script and ticks the
    /// checkbox. It returns true whether or not return mode applies, so the caller skips its own
    /// setup.
    /// </summary>
    private bool StartInProfimode()
    {
        Visi2Helper visi2Helper = new Visi2Helper(((Page)this).Request);
        string panelParameter = visi2Helper.GetPanelParameter("PrgProfiMode", string.Empty);
        if (!(panelParameter.ToLower() == "true")) return false;
        this.AssistantMenu_OnMenuItemClick(this.DualView.Items[1], new MenuEventArgs(this.DualView.Items[1]));
        this.DualView.Items[1].Selected = true;
        this.CheckBoxAlwaysProfi.Checked = true;
        this.Prg.Text = this._prg;
        if (string.IsNullOrEmpty(this._returnType)) return true;
        this._isReturn = true;
        ((Page)this).Session["IsReturn"] = true;
        this.ButtonEval.Visible = true;
        this.ButtonRun.Visible = false;
        return true;
    }

    /// <summary>
    /// Styles the top view menu and the category menu and marks the active category item as
    /// selected; activeIndex must be a valid index into ProfiCategories.Items.
    /// </summary>
    private void LoadMenuStyling(int activeIndex)
    {
        this.DualView.CssClass = "menuTab flexcontainer UnselectedMenuStyle";
        this.DualView.StaticMenuItemStyle.CssClass = "UnselectedMenuStyle";
        this.DualView.StaticSelectedStyle.CssClass = "selectedMenuStyle";
        this.DualView.StaticMenuItemStyle.ItemSpacing = new Unit(5);
        this.DualView.StaticMenuItemStyle.HorizontalPadding = new Unit(20);
        this.ProfiCategories.Items[activeIndex].Selected = true;
        this.ProfiCategories.StaticMenuItemStyle.CssClass = "menuTab";
        this.ProfiCategories.StaticMenuItemStyle.BorderColor = System.Drawing.Color.Gray;
        this.ProfiCategories.StaticMenuItemStyle.ForeColor = System.Drawing.Color.Gray;
        this.ProfiCategories.StaticMenuItemStyle.Height = 40;
        this.ProfiCategories.StaticMenuItemStyle.ItemSpacing = 500;
        this.ProfiCategories.StaticSelectedStyle.CssClass = "menuTabSelected";
        this.ProfiCategories.StaticSelectedStyle.BorderColor = GlobalParameters.DefaultBlueColor;
        this.ProfiCategories.StaticSelectedStyle.ForeColor = System.Drawing.Color.Black;
        this.ProfiCategories.StaticSelectedStyle.BackColor = System.Drawing.Color.Black;
    }

    /// <summary>
    /// Compares two scripts after removing spaces, CRLF, LF and CR, ignoring case under the current
    /// culture. It also accepts a parsed text that equals "value=" followed by the original, which
    /// covers the value assignment in return mode: "a &gt; 1" against "value = a &gt; 1" reduces to
    /// "a&gt;1" against "value=a&gt;1" and matches. Tabs are not removed, so a tab difference
    /// counts as a mismatch.
    /// </summary>
    private static bool CheckParseResult(string origPrg, string parsedPrg)
    {
        string[] strArray = new string[5]
        {
            " ",
            string.Empty,
            Environment.NewLine,
            "\n",
            "\r"
        };
        string source = origPrg.Replace(strArray[0], string.Empty).Replace(strArray[2], string.Empty).Replace(strArray[3], string.Empty).Replace(strArray[4], string.Empty);
        string b = parsedPrg.Replace(strArray[0], string.Empty).Replace(strArray[2], string.Empty).Replace(strArray[3], string.Empty).Replace(strArray[4], string.Empty);
        return string.Equals(source, b, StringComparison.CurrentCultureIgnoreCase) || string.Equals("value=" + source, b, StringComparison.CurrentCultureIgnoreCase);
    }

    /// <summary>
    /// In text view only the scroll script is registered. In tree view one control per statement is
    /// built through FunctionWizardControlMapper, given the page, the whole list and the mode, and
    /// then the return picker's filter is chosen from the last control and the target type.
    /// </summary>
    protected override void CreateChildControls()
    {
        if (this.MultiView1.ActiveViewIndex == 1)
        {
            // Both branches use the key SetScrollPos, so at most one scroll script is registered
            // per request.
            ScriptManager.RegisterStartupScript(((Control)this).Page, this.GetType(), "SetScrollPos", "fScrollMove('divscript');", true);
        }
        else
        {
            ScriptManager.RegisterStartupScript(((Control)this).Page, this.GetType(), "SetScrollPos", "fScrollMove('Backpanel');", true);
            if (this._list == null)
            {
                // A null tree means the last parse failed; ErrorHandling shows the failing script
                // instead of controls.
                this.ErrorHandling();
            }
            else
            {
                foreach (Statement statement in this._list)
                    this.PlaceHolderControls.Controls.Add((Control)FunctionWizardControlMapper.CreateControl(statement, (System.Web.UI.TemplateControl)this, this._list, this._isReturn));
                // On return-mode postbacks the ClientID of the last statement control is kept
                // under LastControlId.
                if (((Page)this).IsPostBack && this._isReturn && ((Control)this.PlaceHolderControls).Controls.Count > 0)
                    ((Page)this).Session["LastControlId"] = this.PlaceHolderControls.Controls[((Control)this.PlaceHolderControls).Controls.Count - 1].ClientID;
                ((UserControls_FunctionWizard_AddControl)this.LastAdd).ParentToken = (VBToken)this._list;
                ((UserControls_FunctionWizard_AddControl)this.LastAdd).Token = (VBToken)null;
                ((UserControls_FunctionWizard_AddControl)this.LastAdd).IsLast = true;
                base.CreateChildControls();
            }

            // The last control's type sets a base filter, which the target type then narrows; for
            // example, target "bool" with a final FunctionControl gives FunctionCall and then
            // Functions, while target "int" with a final CompareControl stays MathCompairing. A
            // type matched by none of the checks keeps the picker's current filter.
            if (this._isReturn && ((Control)this.PlaceHolderControls).Controls.Count > 0)
            {
                int index = ((Control)this.PlaceHolderControls).Controls.Count - 1;
                if (this.PlaceHolderControls.Controls[index] is UserControls_FunctionWizard_CompareControl || this.PlaceHolderControls.Controls[index] is UserControls_FunctionWizard_CalculateControl || this.PlaceHolderControls.Controls[index] is UserControls_FunctionWizard_AndOrXorControl)
                    this.ReturnFunctionPicker.ActiveFilter = UserControls_FunctionWizard_ReturnMenuPicker.MenuFilter.MathCompairing;
                if (this.PlaceHolderControls.Controls[index] is UserControls_FunctionWizard_FunctionControl || this.PlaceHolderControls.Controls[index] is UserControls_FunctionWizard_ReturnLiteralControl || this.PlaceHolderControls.Controls[index] is UserControls_FunctionWizard_ReturnBinaryControl)
                    this.ReturnFunctionPicker.ActiveFilter = UserControls_FunctionWizard_ReturnMenuPicker.MenuFilter.FunctionCall;
                if (this.PlaceHolderControls.Controls[index] is UserControls_FunctionWizard_ConcatControl)
                    this.ReturnFunctionPicker.ActiveFilter = UserControls_FunctionWizard_ReturnMenuPicker.MenuFilter.ConcatStatement;
                string returnType = this._returnType;
                // A return type outside the listed strings, or none at all, skips the narrowing
                // and leaves the filter from the control checks.
                if (returnType != null)
                {
                    switch (returnType)
                    {
                        case "boolean":
                        case "bool":
                            switch (this.ReturnFunctionPicker.ActiveFilter)
                            {
                                case UserControls_FunctionWizard_ReturnMenuPicker.MenuFilter.CompareToChange:
                                case UserControls_FunctionWizard_ReturnMenuPicker.MenuFilter.MathCompairing:
                                    this.ReturnFunctionPicker.ActiveFilter = UserControls_FunctionWizard_ReturnMenuPicker.MenuFilter.MathCompairing;
                                    break;
                                case UserControls_FunctionWizard_ReturnMenuPicker.MenuFilter.FunctionCall:
                                    this.ReturnFunctionPicker.ActiveFilter = UserControls_FunctionWizard_ReturnMenuPicker.MenuFilter.Functions;
                                    break;
                                case UserControls_FunctionWizard_ReturnMenuPicker.MenuFilter.ConcatStatement:
                                    break;
                                default:
                                    this.ReturnFunctionPicker.ActiveFilter = UserControls_FunctionWizard_ReturnMenuPicker.MenuFilter.BooleanStatements;
                                    break;
                            }
                            break;
                        case "int":
                        case "float":
                        case "string":
                            switch (this.ReturnFunctionPicker.ActiveFilter)
                            {
                                case UserControls_FunctionWizard_ReturnMenuPicker.MenuFilter.CompareStatement:
                                case UserControls_FunctionWizard_ReturnMenuPicker.MenuFilter.MathCompairing:
                                    this.ReturnFunctionPicker.ActiveFilter = UserControls_FunctionWizard_ReturnMenuPicker.MenuFilter.MathCompairing;
                                    break;
                                case UserControls_FunctionWizard_ReturnMenuPicker.MenuFilter.FunctionCall:
                                    this.ReturnFunctionPicker.ActiveFilter = UserControls_FunctionWizard_ReturnMenuPicker.MenuFilter.ConcatLiterals;
                                    break;
                                case UserControls_FunctionWizard_ReturnMenuPicker.MenuFilter.ConcatStatement:
                                    break;
                                default:
                                    this.ReturnFunctionPicker.ActiveFilter = UserControls_FunctionWizard_ReturnMenuPicker.MenuFilter.All;
                                    break;
                            }
                            break;
                    }
                }

                // For an exchange function the type-based choice is overridden by MathCompairing.
                if (this._isExchangeFunction)
                    this.ReturnFunctionPicker.ActiveFilter = UserControls_FunctionWizard_ReturnMenuPicker.MenuFilter.MathCompairing;
            }
            else if (this._isReturn)
            {
                this.ReturnFunctionPicker.ActiveFilter = UserControls_FunctionWizard_ReturnMenuPicker.MenuFilter.ConcatStatement;
            }
        }
    }

    /// <summary>
    /// Shows the original input next to the regenerated output, with the preview button, for
    /// side-by-side comparison.
    /// </summary>
    private void Debug()
    {
        this.InputMultiline.Text = "INPUT:" + Environment.NewLine + Environment.NewLine;
        InputMultiline.Text += ((Page)this).Session["OrigionalScript"];
        this.outputPrg.Attributes["Style"] = "margin-left:auto;flex:right;";
        this.InputMultiline.Attributes["Style"] = "margin-right:auto;flex:left;";
        this.UpdateOutput();
        ((WebControl)this.outputPrg).Visible = true;
        ((WebControl)this.InputMultiline).Visible = true;
        ((Control)this.ButtonPreview).Visible = true;
    }

    /// <summary>
    /// Runs VBParser.CheckError on the editor text and shows the result; Item2 of -1 means no
    /// error, and any other value is the index of the failing line in the text split on "\n".
    /// </summary>
    private void CheckByParse()
    {
        Tuple<string, int> tuple = VBParser.CheckError(this.Prg.Text, true);
        if (tuple.Item2 == -1)
        {
            this.ParseOutput.Text = Environment.NewLine + Resource.ASSISTANT_MSG_SUCCESS_PARSE;
            this.ParseOutput.ForeColor = System.Drawing.Color.LightGreen;
            this.ParseOutput.Rows = 2;
        }
        else
        {
            this.ParseOutput.ForeColor = System.Drawing.Color.Red;
            this.ParseOutput.Rows = 7;
            this.ParseOutput.Height = Unit.Pixel(150);
            // With an empty message the panel keeps its previous text but is styled as a failure.
            if (string.IsNullOrEmpty(tuple.Item1)) return;
            string[] strArray = this.Prg.Text.Split(new string[1] { "\n" }, StringSplitOptions.None);
            // The failing line is appended to the message only for an index of zero or more; for
            // example, Item2 of 2 appends the third line.
            this.ParseOutput.Text = tuple.Item1 + (tuple.Item2 >= 0 ? strArray[tuple.Item2] : string.Empty);
            // Angle brackets are shown as parentheses in the message text.
            this.ParseOutput.Text = this.ParseOutput.Text.Replace("<", "(").Replace(">", ")");
        }
    }

    /// <summary>
    /// Checks the edited script, falling back to the original when the edited copy is empty and
    /// gave no error. Without an error message it does nothing. On the first request it switches to
    /// text view; on a postback it replaces the tree with an overlay and a numbered, read-only copy
    /// of the script.
    /// </summary>
    private void ErrorHandling()
    {
        Tuple<string, int> tuple = VBParser.CheckError(((Page)this).Session["EditedScript"].ToString(), false);
        this.InputMultiline.Text = ((Page)this).Session["EditedScript"].ToString();
        if (string.IsNullOrEmpty(tuple.Item1) && string.IsNullOrEmpty(((Page)this).Session["EditedScript"].ToString()))
        {
            tuple = VBParser.CheckError(((Page)this).Session["OrigionalScript"].ToString(), false);
            this.InputMultiline.Text = ((Page)this).Session["OrigionalScript"].ToString();
        }

        if (string.IsNullOrEmpty(tuple.Item1))
            return;
        if (!((Page)this).IsPostBack)
        {
            this.AssistantMenu_OnMenuItemClick(this.DualView.Items[1], new MenuEventArgs(this.DualView.Items[1]));
            this.DualView.Items[1].Selected = true;
        }
        else
        {
            this.ButtonSave.Visible = false;
            this.FunctionPicker.Visible = false;
            var errorConsole = new TextBox()
            {
                CssClass = "errorConsole",
                ID = "errorConsole",
                TextMode = TextBoxMode.MultiLine,
                Rows = 20,
                ReadOnly = true,
                Wrap = false
            };
            string[] scriptLines = this.InputMultiline.Text.Split(new string[1] { "\n" }, StringSplitOptions.None);
            int lineNumber = 0;
            string numberedScript = string.Empty;
            foreach (string line in scriptLines)
                numberedScript = numberedScript + ++lineNumber + (lineNumber < 10 ? " : " : ": ") + line + (line.EndsWith("\n") || line.EndsWith("\r") ? string.Empty : Environment.NewLine);
            errorConsole.Text = numberedScript;
            try
            {
                // This only tests whether Item2 + 1 is a valid line index. When it is not (for
                // example Item2 of 2 on a three-line script), a normal script goes to FixIt, which
                // appends a line break and reparses, while a return-mode script falls through to
                // the overlay.
                _ = scriptLines[tuple.Item2 + 1];
            }
            catch (Exception)
            {
                if (!this._isReturn)
                {
                    this.FixIt();
                    return;
                }
            }

            // Semi-transparent overlay placed ahead of the console that covers the whole editing
            // area and tells the user to switch to pro mode.
            var errorContainer = new Panel();
            errorContainer.Attributes["style"] = "z-index:100;position:absolute;left:0px;top:0px;background-color:rgba(20,20,20,0.85);width:100%;height:100%;";

            var icon = new Image { ImageUrl = "~/Theme/Symbols/Assistant/False40x40.png", ToolTip = Resource.ASSISTANT_MSG_PRG_NEEDS_PRO_MODE };
            icon.Attributes["style"] = "margin-top:100px;margin-left:200px;";
            errorContainer.Controls.Add(icon);

            var label = new Label { Text = Resource.ASSISTANT_MSG_SWITCH_TO_PRO_MODE_TO_EDIT };
            errorContainer.Controls.Add(label);

            PlaceHolderControls.Controls.Add(errorContainer);
            PlaceHolderControls.Controls.Add(errorConsole);
            // The add control and both pickers are hidden so the tree cannot be edited while the
            // error is shown.
            this.LastAdd.Visible = false;
            this.FunctionPicker.Visible = false;
            this.ReturnFunctionPicker.Visible = false;
        }
    }

    /// <summary>
    /// Skipped in text view. For an empty or missing tree it shows the picker for the current mode
    /// bound to the list's Id, or to int.MinValue when there is no list, unless an error console is
    /// already in place.
    /// </summary>
    protected void Page_Load(object sender, EventArgs e)
    {
        if (this._cancelLoadingPage || this.MultiView1.ActiveViewIndex == 1) return;
        if (this._list == null || !this._list.Any())
        {
            foreach (Control control in this.PlaceHolderControls.Controls)
            {
                // An error console means ErrorHandling has already hidden the pickers; returning
                // here also skips the rest of this method.
                if (control.ID != null && control.ID.Contains("errorConsole")) return;
            }

            this.FunctionPicker.ReferenceTokenId = this._list != null ? this._list.Id : int.MinValue;
            this.ReturnFunctionPicker.ReferenceTokenId = this._list != null ? this._list.Id : int.MinValue;
            this.ReturnFunctionPicker.Visible = this._isReturn;
            this.FunctionPicker.Visible = !this._isReturn;
        }

        // int.MinValue serves as the "no reference" value; it is replaced by the list's Id so new
        // statements attach to the root sequence.
        if (this._isReturn && this.ReturnFunctionPicker.ReferenceTokenId == int.MinValue)
            this.ReturnFunctionPicker.ReferenceTokenId = this._list != null ? this._list.Id : int.MinValue;
        else if (!this._isReturn && this.FunctionPicker.ReferenceTokenId == int.MinValue)
            this.FunctionPicker.ReferenceTokenId = this._list != null ? this._list.Id : int.MinValue;
        // Save is shown only where Cancel is, which is not the case in the direct script console.
        if (this.ButtonCancel.Visible)
            this.ButtonSave.Visible = true;
        this.ButtonScratch.Visible = this._isReturn;
        // The regenerated text of the original script is computed once and cached; any failure,
        // including a null parse result, caches an empty string.
        if (((Page)this).Session["OrigOutputScript"] == null || string.IsNullOrEmpty(((Page)this).Session["OrigOutputScript"].ToString()))
        {
            try
            {
                ((Page)this).Session["OrigOutputScript"] = this.GenerateParseTree(((Page)this).Session["OrigionalScript"].ToString(), this._isReturn).Aggregate(string.Empty, (current, statement) => current + statement);
            }
            catch
            {
                ((Page)this).Session["OrigOutputScript"] = string.Empty;
            }
        }

        // If the tree still regenerates the original output, Cancel closes without asking;
        // otherwise it asks for confirmation first.
        if (this._list != null && this._list.Aggregate(string.Empty, (current, statement) => current + statement) == ((Page)this).Session["OrigOutputScript"].ToString())
        {
            this.ButtonCancel.OnClientClick = string.Empty;
        }
        else if (this._list != null)
        {
            this.ButtonCancel.OnClientClick = "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resource.ASSISTANT_MSG_CONFIRM_QUIT) + "'); return false;";
        }

        Visi2Helper.SetLastAccessed(((Control)this).Page, ((Page)this).Session);
    }

    /// <summary>
    /// Runs only in text view and when no category switch is pending in this request; it loads the
    /// help page for the active category in the UI language and sets the Cancel confirmation.
    /// </summary>
    protected void Page_PreRender(object sender, EventArgs e)
    {
        if (this._cancelLoadingPage || this.MultiView1.ActiveViewIndex != 1) return;
        this.ButtonScratch.Visible = false;
        this.ProfiCategories.StaticSelectedStyle.BackColor = System.Drawing.Color.Black;
        // The first two letters of the UI culture name select the language, for example "de-DE"
        // gives "de".
        var language = Thread.CurrentThread.CurrentUICulture.ToString().ToLower().Substring(0, 2);
        this.SetSelectedPage(this.CategoryPages.ActiveViewIndex, language);
        if (!this.ButtonCancel.Visible) return;
        // When the edited and original scripts are equal, Cancel keeps the click handler it
        // already has.
        if (((Page)this).Session["EditedScript"] != null && ((Page)this).Session["OrigionalScript"] != null && ((Page)this).Session["EditedScript"].ToString() == ((Page)this).Session["OrigionalScript"].ToString()) return;
        this.ButtonCancel.OnClientClick = "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resource.ASSISTANT_MSG_CONFIRM_QUIT) + "'); return false;";
    }

    /// <summary>
    /// Languages other than de, en and fr fall back to "en". Indexes 0 to 14 load
    /// "&lt;category&gt;_&lt;language&gt;" into the matching category control, 15 loads
    /// "Allfunctions_&lt;language&gt;", and any other index loads nothing; for example, 3 and "fr"
    /// load "tempfunctions_fr".
    /// </summary>
    private void SetSelectedPage(int selectedPage, string language)
    {
        if (!language.Equals("de", StringComparison.CurrentCultureIgnoreCase) && !language.Equals("en", StringComparison.InvariantCultureIgnoreCase) && !language.Equals("fr", StringComparison.InvariantCultureIgnoreCase))
            language = "en";
        switch (selectedPage)
        {
            case 0:
                this.dimmerfunctions.LoadPage("dimmerfunctions_" + language);
                break;
            case 1:
                this.relaisfunctions.LoadPage("relaisfunctions_" + language);
                break;
            case 2:
                this.shutterfunctions.LoadPage("shutterfunctions_" + language);
                break;
            case 3:
                this.tempfunctions.LoadPage("tempfunctions_" + language);
                break;
            case 4:
                this.devicefunctions.LoadPage("devicefunctions_" + language);
                break;
            case 5:
                this.operationfunctions.LoadPage("operationfunctions_" + language);
                break;
            case 6:
                this.audiofunctions.LoadPage("audiofunctions_" + language);
                break;
            case 7:
                this.videofunctions.LoadPage("videofunctions_" + language);
                break;
            case 8:
                this.timefunctions.LoadPage("timefunctions_" + language);
                break;
            case 9:
                this.alarmfunctions.LoadPage("alarmfunctions_" + language);
                break;
            case 10:
                this.camerafunctions.LoadPage("camerafunctions_" + language);
                break;
            case 11:
                this.accessfunctions.LoadPage("accessfunctions_" + language);
                break;
            case 12:
                this.messagefunctions.LoadPage("messagefunctions_" + language);
                break;
            case 13:
                this.logfunctions.LoadPage("logfunctions_" + language);
                break;
            case 14:
                this.specialfunctions.LoadPage("specialfunctions_" + language);
                break;
            case 15:
                this.ScriptRunner.LoadPage("Allfunctions_" + language);
                this.ProfiCategories.StaticSelectedStyle.BackColor = System.Drawing.Color.Black;
                this.ProfiCategories.StaticSelectedStyle.ForeColor = System.Drawing.Color.Black;
                break;
            default:
                break;
        }
    }

    /// <summary>
    /// Joins each statement's ToString after an "output:" header into the output box; does nothing
    /// when there is no tree.
    /// </summary>
    public void UpdateOutput()
    {
        if (this._list == null)
            return;
        this.outputPrg.Visible = true;
        string str = "output:" + Environment.NewLine + Environment.NewLine;
        this.outputPrg.Text = this._list.Aggregate(str, (current, stmt) => current + stmt);
    }

    /// <summary>
    /// Resets every working key; IsReturn and ExchangeFunction are set to false rather than null so
    /// later bool.Parse of their ToString still works.
    /// </summary>
    private void ClearPreviousSessions()
    {
        ((Page)this).Session["OrigionalScript"] = null;
        ((Page)this).Session["EditedScript"] = null;
        ((Page)this).Session["PrgTree"] = null;
        ((Page)this).Session["ReferenceToken"] = null;
        ((Page)this).Session["Token"] = null;
        ((Page)this).Session["IsReturn"] = false;
        ((Page)this).Session["ExchangeFunction"] = false;
        ((Page)this).Session["OrigOutputScript"] = null;
    }

    /// <summary>
    /// Joins the statements into text and adds a trailing line break when the text is not blank. In
    /// return mode line breaks become spaces and "value =" is removed, so only the expression is
    /// stored; with Environment.NewLine as "\r\n", "value = a &gt; 1" becomes " a &gt; 1 ".
    /// </summary>
    public void Save(
        Sequence<Statement> listToSave)
    {
        string textToSave = listToSave.Aggregate(string.Empty, (current, statement) => current + statement);
        if (!string.IsNullOrEmpty(textToSave) && !string.IsNullOrEmpty(textToSave.Trim()))
            textToSave += Environment.NewLine;
        if (!string.IsNullOrEmpty(textToSave))
        {
            textToSave = this._isReturn ? textToSave.Replace("\r\n", " ").Replace("value =", string.Empty) : textToSave;
            ((Page)this).Session[((Page)this).Request.QueryString["TargetId"]] = textToSave;
        }
        else
            ((Page)this).Session[((Page)this).Request.QueryString["TargetId"]] = "";
        // Working keys are cleared only after the result is written; the script then shows the
        // loading overlay and asks the top window to save and close, with TargetId encoded as a
        // JavaScript string.
        this.ClearPreviousSessions();
        string script = "$('.AssiatantLoadingDiv').show();top.saveAndHideFunctionWizard('" + HttpUtility.JavaScriptStringEncode(((Page)this).Request.QueryString["TargetId"]) + "');";
        ScriptManager.RegisterStartupScript(((Control)this).Page, this.GetType(), "saveAndClose", script, true);
    }

    /// <summary>
    /// Stores the editor text as typed; in return mode, for non-blank text, the escaped text
    /// backslash-r-backslash-n (not real line breaks) is replaced by a space and "value =" is
    /// removed.
    /// </summary>
    public void Save(string textToSave)
    {
        if (!string.IsNullOrEmpty(textToSave) && !string.IsNullOrEmpty(textToSave.Trim()))
            textToSave = this._isReturn ? textToSave.Replace("\\r\\n", " ").Replace("value =", string.Empty) : textToSave;
        ((Page)this).Session[((Page)this).Request.QueryString["TargetId"]] = textToSave;
        this.ClearPreviousSessions();
        string script = "$('.AssiatantLoadingDiv').show();top.saveAndHideFunctionWizard('" + HttpUtility.JavaScriptStringEncode(((Page)this).Request.QueryString["TargetId"]) + "');";
        ScriptManager.RegisterStartupScript(((Control)this).Page, this.GetType(), "saveAndClose", script, true);
    }

    /// <summary>
    /// Text view saves the editor contents; tree view saves the tree kept in the session, since the
    /// field may not hold the latest edits from the wizard controls.
    /// </summary>
    protected void ButtonSave_OnClick(object sender, EventArgs e)
    {
        if (this.MultiView1.ActiveViewIndex == 1)
        {
            this.Save(this.Prg.Text);
        }
        else
        {
            this._list = ((Page)this).Session["PrgTree"] as Sequence<Statement>;
            this.Save(this._list);
        }
    }

    /// <summary>
    /// Closes without writing anything back, so the TargetId slot keeps the value it had before the
    /// wizard opened.
    /// </summary>
    protected void ButtonCancel_OnClick(object sender, EventArgs e)
    {
        this.ClearPreviousSessions();
        string script = "$('.AssiatantLoadingDiv').show();top.hideFunctionWizard('" + HttpUtility.JavaScriptStringEncode(((Page)this).Request.QueryString["TargetId"]) + "');";
        ScriptManager.RegisterStartupScript(((Control)this).Page, this.GetType(), "close", script, true);
    }

    /// <summary>
    /// Resets the working copy and the stored tree to the original script; the page shows them on
    /// its next rebuild.
    /// </summary>
    protected void ButtonRestore_OnClick(object sender, EventArgs e)
    {
        this._prg = ((Page)this).Session["OrigionalScript"].ToString();
        ((Page)this).Session["EditedScript"] = this._prg;
        ((Page)this).Session["PrgTree"] = VBParser.Parse(this._prg, false);
    }

    /// <summary>
    /// Reparses the edited script, or the original when the edited copy is empty, after appending a
    /// line break, then requests a partial postback so the tree is rebuilt from the new PrgTree.
    /// </summary>
    protected void FixIt()
    {
        this._prg = ((Page)this).Session["EditedScript"].ToString();
        if (string.IsNullOrEmpty(this._prg))
            this._prg = ((Page)this).Session["OrigionalScript"].ToString();
        if (string.IsNullOrEmpty(this._prg))
            return;
        this._prg += Environment.NewLine;
        ((Page)this).Session["EditedScript"] = this._prg;
        ((Page)this).Session["PrgTree"] = VBParser.Parse(this._prg, false);
        this.ReloadMainPanel();
    }

    /// <summary>
    /// Shows the regenerated output beside the original input for comparison.
    /// </summary>
    protected void ButtonPreview_OnClick(object sender, EventArgs e)
    {
        this.UpdateOutput();
        this.outputPrg.Text += Environment.NewLine;
        this.InputMultiline.Text = "INPUT:" + Environment.NewLine + Environment.NewLine;
        this.InputMultiline.Text += ((Page)this).Session["OrigionalScript"].ToString();
        ((WebControl)this.outputPrg).Visible = true;
        ((WebControl)this.InputMultiline).Visible = true;
    }

    /// <summary>
    /// Handles the view menu and is also called from code with item 1 to force text view. It acts
    /// on the view active before the switch, then sets the new view from the item's value. Leaving
    /// the tree turns it into editor text; leaving the text parses it and may stop with a warning
    /// so the view stays on text.
    /// </summary>
    protected void AssistantMenu_OnMenuItemClick(object sender, MenuEventArgs e)
    {
        string script = "$('.AssiatantLoadingDiv').fadeOut(2000);";
        ScriptManager.RegisterStartupScript(((Control)this).Page, this.GetType(), "showAnimation", script, true);
        ScriptManager.RegisterStartupScript(((Control)this).Page, this.GetType(), "ResetScrollToZero", "ResetScroll();", true);
        if (this.MultiView1.ActiveViewIndex == 0)
        {
            string key = ";SetCaretAtEnd();";
            ScriptManager.RegisterStartupScript(((Control)this).Page, this.GetType(), "Set", key, true);
            // In return mode the text is flattened to one line and "value =" is removed, matching
            // what Save stores.
            if (this._list != null)
            {
                string str = this._list.Aggregate(string.Empty, (current, stmt) => current + stmt);
                ((Page)this).Session["EditedScript"] = this._isReturn ? str.Replace("\r\n", " ").Replace("value =", string.Empty) : str;
                this.Prg.Text = ((Page)this).Session["EditedScript"].ToString();
            }
            else
                this.Prg.Text = !string.IsNullOrEmpty(this.InputMultiline.Text) ? this.InputMultiline.Text : string.Empty;
            this.ProfiCategories.Items[0].Selected = true;
            this.CategoryPages.ActiveViewIndex = 0;
            if (this.ButtonCancel.Visible)
                this.ButtonSave.Visible = true;
            this.EchoPanel.Visible = false;
            this.CheckPanel.Visible = false;
            this.WarnPanel.Visible = false;
        }
        if (this.MultiView1.ActiveViewIndex == 1)
        {
            ((Page)this).Session["EditedScript"] = this.Prg.Text;
            // The parsed tree is stored even when it differs from the text, so IgnoreWarning can
            // switch to it later.
            this._list = this.GenerateParseTree(this.Prg.Text, this._isReturn);
            ((Page)this).Session["PrgTree"] = this._list;
            if (this._list == null)
            {
                this.ErrorHandling();
                // A failed parse shows the error console and requests a full postback.
                this.ReloadMainPanel(true);
            }
            else
            {
                this.FunctionPicker.Visible = false;
                this.ReturnFunctionPicker.Visible = false;
            }
            if (this._list != null)
            {
                // A lossy parse shows the warning panel with the changed words highlighted, and
                // returns before the view index changes, so the user stays in text view until they
                // ignore or close the warning.
                if (!CheckParseResult(this.Prg.Text, this._list.Aggregate(string.Empty, (current, stmt) => current + stmt)))
                {
                    this.WarnPanel.Visible = true;
                    this.LiteralOutput.Controls.Add(new LiteralControl("<br/>"));
                    var panel = new Panel()
                    {
                        CssClass = "differenceInScriptPanel",
                        Width = 600,
                        Height = 60
                    };
                    LiteralControl content;
                    try
                    {
                        content = new LiteralControl(FindStringDifferences(this.Prg.Text, this._list.Aggregate(string.Empty, (current, stmt) => current + stmt)));
                    }
                    catch (Exception)
                    {
                        content = new LiteralControl("error");
                    }
                    panel.Controls.Add(content);
                    this.LiteralOutput.Controls.Add((Control)panel);
                    return;
                }
            }
            this.ReloadMainPanel();
        }
        // Menu item values must be the view index strings "0" or "1".
        this.MultiView1.ActiveViewIndex = int.Parse(e.Item.Value);
        // In the direct script console, returning to the tree view needs a full postback.
        if (this.MultiView1.ActiveViewIndex == 0 && string.IsNullOrEmpty(Visi2Helper.UrlDecode(((Page)this).Request.QueryString["TargetId"])))
            this.ReloadMainPanel(true);
    }

    /// <summary>
    /// Splits both texts on single spaces, takes the distinct words from whichever side has more
    /// distinct words that the other lacks, and wraps each such word in a span inside the
    /// HTML-encoded changed text. For example, "x = 1" against "value = x = 1" has 3 against 4
    /// distinct words, so "value" is highlighted. Replace also matches the word inside longer
    /// words, and line breaks become &lt;br/&gt;.
    /// </summary>
    private static string FindStringDifferences(string orig, string changed)
    {
        List<string> source;
        IEnumerable<string> strings1 = orig.Split(' ').Distinct();
        IEnumerable<string> strings2 = changed.Split(' ').Distinct();
        if (strings2.Count() > strings1.Count())
            source = strings2.Except(strings1).ToList();
        else
            source = strings1.Except(strings2).ToList();
        changed = HttpUtility.HtmlEncode(changed);
        foreach (string str in source)
        {
            string encoded = HttpUtility.HtmlEncode(str);
            changed = changed.Replace(encoded, "<span class=\"differenceSpan\">" + encoded + "</span>");
        }
        return changed.Replace(Environment.NewLine, "<br/>");
    }

    /// <summary>
    /// Text view just empties the editor; tree view stores an empty sequence and clears the token
    /// keys; both then request a partial postback.
    /// </summary>
    protected void ButtonStartFromScratch(object sender, EventArgs e)
    {
        if (this.MultiView1.ActiveViewIndex == 1)
        {
            this.Prg.Text = string.Empty;
        }
        else
        {
            ((Page)this).Session["PrgTree"] = new Sequence<Statement>();
            ((Page)this).Session["ReferenceToken"] = null;
            ((Page)this).Session["Token"] = null;
        }
        this.ReloadMainPanel();
    }

    /// <summary>
    /// Runs the editor text and shows the result panel, hiding the syntax check panel.
    /// </summary>
    protected void ButtonRun_OnClick(object sender, EventArgs e)
    {
        this.ExecuteScript();
        this.OverEchoPanel.Visible = true;
        this.CheckPanel.Visible = false;
        this.EchoPanel.Visible = true;
    }

    /// <summary>
    /// Evaluates the editor text as an expression and shows the result panel.
    /// </summary>
    protected void ButtonEval_OnClick(object sender, EventArgs e)
    {
        this.EvalScript();
        this.CheckPanel.Visible = false;
        this.OverEchoPanel.Visible = true;
        this.EchoPanel.Visible = true;
    }

    protected void CloseEcho_OnClick(object sender, EventArgs e)
    {
        this.EchoPanel.Visible = false;
        this.OverEchoPanel.Visible = false;
    }

    /// <summary>
    /// The syntax check panel replaces the run and eval result panels.
    /// </summary>
    protected void Check_OnClick(object sender, EventArgs e)
    {
        this.CheckByParse();
        this.EchoPanel.Visible = false;
        this.OverEchoPanel.Visible = false;
        this.CheckPanel.Visible = true;
    }

    protected void CloseCheck_OnClick(object sender, EventArgs e) => this.CheckPanel.Visible = false;
    /// <summary>
    /// Keeps the text view item selected after the warning is dismissed.
    /// </summary>
    protected void CloseWarnPanel_OnClick(object sender, EventArgs e)
    {
        this.WarnPanel.Visible = false;
        this.DualView.Items[0].Selected = false;
        this.DualView.Items[1].Selected = true;
    }

    /// <summary>
    /// Accepts the changed parse: switches to tree view, which shows the tree already stored in
    /// PrgTree, and requests a full postback.
    /// </summary>
    protected void IgnoreWarning_OnClick(object sender, EventArgs e)
    {
        this.MultiView1.ActiveViewIndex = 0;
        this.DualView.Items[0].Selected = true;
        this.ReloadMainPanel(true);
    }

    /// <summary>
    /// Compares the stored EditedScript, which the view switch updates, with the original to decide
    /// whether Cancel asks for confirmation.
    /// </summary>
    protected void Prg_OnTextChanged(object sender, EventArgs e)
    {
        this.EchoPanel.Visible = false;
        if (!this.ButtonCancel.Visible) return;
        if (((Page)this).Session["EditedScript"].ToString() == ((Page)this).Session["OrigionalScript"].ToString())
            this.ButtonCancel.OnClientClick = string.Empty;
        else
            this.ButtonCancel.OnClientClick = "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resource.ASSISTANT_MSG_CONFIRM_QUIT) + "'); return false;";
    }

    /// <summary>
    /// Empty input gives an empty sequence rather than null. A normal script is parsed once with
    /// false; a return script tries up to four parses until one is not null: text after the first
    /// "=" with true, the same cut with false, the text with "value = " in front with true, then
    /// with false, each time using the whole text where the "value" prefix rule does not apply. For
    /// "a &gt; 1", IndexOf gives -1, so the cut is the whole string and the first two tries parse
    /// "a &gt; 1". The result can still be null.
    /// </summary>
    public Sequence<Statement> GenerateParseTree(string programCode, bool isReturn = false)
    {
        if (string.IsNullOrEmpty(programCode))
            return new Sequence<Statement>();
        if (!isReturn)
            return VBParser.Parse(programCode, false);
        var sequence = VBParser.Parse(programCode.StartsWith("value") ? programCode.Substring(programCode.IndexOf("=", StringComparison.Ordinal) + 1) : programCode, true);
        if (sequence == null)
            sequence = VBParser.Parse(!programCode.StartsWith("value") ? programCode.Substring(programCode.IndexOf("=", StringComparison.Ordinal) + 1) : programCode, false);
        if (sequence == null)
            sequence = VBParser.Parse(!programCode.StartsWith("value") ? "value = " + programCode : programCode, true);
        if (sequence == null)
            sequence = VBParser.Parse(!programCode.StartsWith("value") ? "value = " + programCode : programCode, false);
        return sequence;
    }

    /// <summary>
    /// Registers a __doPostBack to "_UpdatePanelMain" for a full reload or "UpdatePanelMain" for a
    /// partial one, under the key manualPostBack with type string.
    /// </summary>
    protected void ReloadMainPanel(bool fullPostback = false)
    {
        ScriptManager.RegisterStartupScript(((Control)this).Page, typeof(string), "manualPostBack", fullPostback ? "__doPostBack('_UpdatePanelMain', '');" : "__doPostBack('UpdatePanelMain', '');", true);
    }

    /// <summary>
    /// Evaluates the editor text and shows the result's ToString after the success message, or only
    /// the success message when that string is empty; any exception shows the HTML-encoded message
    /// with the failed style.
    /// </summary>
    private void EvalScript()
    {
        try
        {
            this.TestEchoLabel.Text = ScriptRunnerWrapper.EvalWithException(this.Prg.Text).ToString();
        }
        catch (Exception ex)
        {
            this.TestEchoLabel.Text = Resource.ASSISTANT_MSG_EVAL_ERROR_PROGRAM_CANNOT_BE_EVALUATED + "! <BR/>" + HttpUtility.HtmlEncode(ex.Message);
            this.TestEchoLabel.CssClass = "echoLabelFailed";
            this.EchoPanel.Visible = true;
            return;
        }
        if (string.IsNullOrEmpty(this.TestEchoLabel.Text))
        {
            this.TestEchoLabel.Text = Resource.ASSISTANT_MSG_EVAL_SUCCESS;
            this.TestEchoLabel.CssClass = "echoLabelSuccess";
        }
        else
        {
            string testEchoLabel = this.TestEchoLabel.Text;
            this.TestEchoLabel.Text = Resource.ASSISTANT_MSG_EVAL_SUCCESS + " " + testEchoLabel;
            this.TestEchoLabel.CssClass = "echoLabelSuccess";
        }
    }

    /// <summary>
    /// Runs the editor text against a new HBRoot, passing the text and value outputs by reference.
    /// double.MinValue marks the value as unset, so the VALUE line stays blank unless the script
    /// set it; 21.5 would show as "21.5" in invariant culture. A non-empty returned text is shown
    /// as the failure output with a taller panel.
    /// </summary>
    private void ExecuteScript()
    {
        string stext = "";
        double nval = double.MinValue;
        try
        {
            string extraText1 = null;
            string extraText2 = null;
            string extraText3 = null;
            string extraText4 = null;
            string extraText5 = null;
            string extraText6 = null;
            string extraText7 = null;
            string extraText8 = null;
            string extraText9 = null;
            // The nine extra text outputs are required by the call but not shown.
            this.TestEchoLabel.Text = ScriptRunnerWrapper.RunScriptWithRefs(new HBRoot(), null, this.Prg.Text, ref stext, ref nval, ref extraText1, ref extraText2, ref extraText3, ref extraText4, ref extraText5, ref extraText6, ref extraText7, ref extraText8, ref extraText9);
        }
        catch (Exception)
        {
            this.TestEchoLabel.Text = "Error!";
        }
        if (string.IsNullOrEmpty(this.TestEchoLabel.Text))
        {
            this.TestEchoLabel.Text = Resource.MSG_PROGRAM_RUN_SUCCESS + "<Br/><Br/>TEXT: " + (string.IsNullOrWhiteSpace(stext) ? "" : HttpUtility.HtmlEncode(stext)) + "<Br/>VALUE: " + (Math.Abs(nval - double.MinValue) > 0.0001 ? nval.ToString(CultureInfo.InvariantCulture) : "");
            this.TestEchoLabel.CssClass = "echoLabelSuccess";
            this.OverEchoPanel.Height = Unit.Pixel(75);
            this.EchoPanel.Height = Unit.Pixel(75);
        }
        else
        {
            this.TestEchoLabel.CssClass = "echoLabelFailed";
            this.OverEchoPanel.Height = Unit.Pixel(260);
            this.EchoPanel.Height = Unit.Pixel(260);
        }
    }

    /// <summary>
    /// The selected item's value is the CategoryPages view index. The postback script shares the
    /// manualPostBack key and type with ReloadMainPanel, so only the first of them registered in a
    /// request is sent.
    /// </summary>
    protected void ProfiCategories_OnMenuItemClick(object sender, MenuEventArgs e)
    {
        this.hidScroll.Value = "0";
        this.CategoryPages.ActiveViewIndex = int.Parse(((Menu)sender).SelectedValue);
        ScriptManager.RegisterStartupScript(((Control)this).Page, typeof(string), "manualPostBack", "__doPostBack('ProCategoryUpdatePanel', '');", true);
        this._cancelLoadingPage = true;
    }

    /// <summary>
    /// Page method called from client script with a JSON object holding path, varName and link. The
    /// link is URL-decoded and split at its first backslash, so "Room\Lamp" gives "Room" and
    /// "Lamp". The choices come back as "text|value" pairs joined by commas, with "|" in a text
    /// changed to "-", or as an empty string when there are none.
    /// </summary>
    [WebMethod]
    public static string GetDropDownList(
        object objectA)
    {
        // The page's right (System_Script_Edit) for the terminal; the free version's limit stays with the page.
        SecurityHelper.CheckRight("System_Script_Edit");
        var jtoken1 = JObject.Parse(objectA.ToString());
        var jtoken2 = jtoken1["path"];
        var jtoken3 = jtoken1["varName"];
        var jtoken4 = jtoken1["link"];
        string str1 = Visi2Helper.UrlDecode(jtoken4.ToString());
        string str2 = "";
        if (str1.Contains("\\"))
        {
            str2 = str1.Substring(str1.IndexOf("\\", StringComparison.Ordinal) + 1);
            str1 = str1.Substring(0, str1.IndexOf("\\", StringComparison.Ordinal));
        }
        List<ListItem> list = new List<ListItem>();
        list.AddRange(ScriptHelper.GetHlpWindowChoice(jtoken2.ToString(), jtoken3.ToString(), "", str1, str2));
        string str3 = "";
        if (((IEnumerable<ListItem>)list).Count() > 0)
        {
            foreach (ListItem listItem in list)
            {
                string str4 = str3;
                str3 = str4 + listItem.Text.Replace("|", "-") + "|" + listItem.Value + ",";
            }
            // Removes the trailing comma after the last pair.
            return str3.Substring(0, str3.Length - 1);
        }
        return str3;
    }

    /// <summary>
    /// Saves the checkbox state as the PrgProfiMode panel parameter that StartInProfimode reads
    /// when the page next opens.
    /// </summary>
    protected void CheckBoxAlwaysProfi_OnCheckedChanged(object sender, EventArgs e)
    {
        Visi2Helper visi2Helper = new Visi2Helper(((Page)this).Request);
        visi2Helper.SetPanelParameter("PrgProfiMode", this.CheckBoxAlwaysProfi.Checked.ToString());
    }
}
