/*
 * Renders a panel page from a folder-based settings store and handles the page's editing
 * postbacks. Page_Load resolves the panel from the query string, redirecting to the first panel
 * the user may show when the name is missing or unknown. It checks rights, reads timing and grid
 * settings from the panel folder, fills the P1 to P9 values and the style defaults, and then calls
 * InitPanel. InitPanel builds either an HTML table from the Grid subfolders or absolutely
 * positioned divs from the Objects subfolders. Every element setting is read through
 * HouseBaseAccess and usually passed through the Eval helpers. Click handlers run element scripts,
 * while programming-mode handlers rewrite element folders and then redirect so the page is
 * rebuilt.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Text;
using System.Text.RegularExpressions;
using HouseBaseData;
using HouseBaseData.Log;
using HouseBaseData.Panel;
using InterfacesAndClasses;
using InterfacesAndClasses2;
using ScriptRunner;
using VBScriptParser;
using VBScriptParser.ParserLogic;
using System.Web;
using System.Web.Profile;
using System.Web.Security;
using System.Web.SessionState;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;

public partial class Panels_Computer_Panel_ShowPanel : Visi2PageBase, IRequiresSessionState
{
    #region *** Constants ***
    /// <summary>
    /// Compared in lower case against the panel's trimmed, lower-cased "Type" text. It is also
    /// written back when a conversion is undone or fails.
    /// </summary>
    public const string TypeHtmlGrid = "HTMLGrid";
    public const string TypeObjects = "Objects";
    /// <summary>
    /// Subfolder of the panel folder holding one folder per grid cell, named "row.col" (for example
    /// "2.3"). The leading backslash lets it be appended directly to HauseBasePath.
    /// </summary>
    public const string GridDirectory = @"\Grid";
    /// <summary>
    /// Subfolder holding one folder per freely positioned element. The folder name is used as the
    /// element's entry name and as its div ID.
    /// </summary>
    public const string ObjectsDirectory = @"\" + TypeObjects;
    #endregion

    #region *** Enums ***
    /// <summary>
    /// Chooses what CutCopyElements does with each selected element folder.
    /// </summary>
    private enum CutCopyDelete { Cut, Copy, Delete }
    #endregion

    #region *** Protected Fields ***
    /// <summary>
    /// Raw "Panel" query value. It is used to build the panel folder path and the data-panel
    /// attributes on buttons and sliders.
    /// </summary>
    protected string panelname = string.Empty;
    /// <summary>
    /// Fallback style values keyed by style parameter, filled once per request by
    /// InitDefaultStyleValues and read by GetDefaultStyle and InsertSpace. Most entries are stored
    /// with surrounding quotes because they are passed through EvalString like any stored setting.
    /// </summary>
    protected Hashtable defaultValues = new Hashtable();
    /// <summary>
    /// Maps a grid cell folder name (for example "2.3") to the ClientID of the control rendered for
    /// it. InitHtmlGrid fills it and ConvertGridCell reads it to find the posted position field, so
    /// both must run in the same request.
    /// </summary>
    protected Hashtable houseBaseToControlId = new Hashtable();
    protected Visi2Helper visi2Helper;
    protected HouseBaseAccess houseBaseAccess;
    protected HBPanel _hbPanel;
    #endregion

    #region *** Private Fields ***
    /// <summary>
    /// For grid panels, collects the text "setTimeout(\"" followed by one extractXY call per
    /// rendered control and the closing "\", 500);". InitPanel and InitHtmlGrid build it in that
    /// order.
    /// </summary>
    private StringBuilder javascriptToExecute = new StringBuilder();
    private string panelType = string.Empty;
    private ArrayList labels = new ArrayList();
    /// <summary>
    /// Defaults that Page_Load overwrites with the panel's stored values before any element is
    /// built.
    /// </summary>
    private int panelRefreshInMs = 10000;
    private int panelClickRefreshInMs = 1000;
    private int panelNumberOfClickRefreshs;
    /// <summary>
    /// Built by InitObject outside programming mode as entries such as "abc_True|def_False|". It is
    /// compared with HiddenFieldPicHash to detect a change in any element's active state.
    /// </summary>
    private string _currentPicIsActiveHash = string.Empty;
    #endregion

    /// <summary>
    /// Casts the request's profile; a profile of another type throws InvalidCastException here.
    /// </summary>
    protected DefaultProfile Profile
    {
        get
        {
            return (DefaultProfile)Context.Profile;
        }
    }

    protected ASP.global_asax ApplicationInstance
    {
        get { return (ASP.global_asax)Context.ApplicationInstance; }
    }

    #region *** Events ***

    #region *** Page_Load ***
    /// <summary>
    /// Order matters here: the panel is resolved and rights are checked first, then panel settings
    /// are read, then P1 to P9 and the style defaults are filled, because every Eval call and
    /// GetDefaultStyle depend on them.
    /// </summary>
    protected void Page_Load(object sender, EventArgs e)
    {
        // Start time for the execution-time log written at the end of the method.
        DateTime start = DateTime.Now;
        Visi2Helper.SetLastAccessed(Page, Session);
        visi2Helper = new Visi2Helper(Request);
        panelname = Request.QueryString["Panel"];


        // Panel could not be found by Panel QueryString-Parameter 
        // Use Panel from configuration in this case 
        if (!string.IsNullOrEmpty(panelname))
        {
            _hbPanel = new HBPanel(panelname);
        }
        else
        {
            _hbPanel = null;
        }
        // This is reached when no name was given or the named panel does not exist. The first
        // panel returned by FindAll for which the user holds Panel_Show replaces the "panel" query
        // value, and the request is redirected.
        if (_hbPanel == null || !_hbPanel.Exists())
        {
            foreach (HBPanel possiblePanel in HBPanel.FindAll())
            {
                if (SecurityHelper.HasRight("Panel_Show", possiblePanel.EntryName))
                {
                    // replace panel in url
                    Response.Redirect(Visi2Helper.ReplaceQueryStringValue(Request.RawUrl, "panel", possiblePanel.EntryName));
                    return;
                }
            }
        }

        // Still unresolved means that no panel exists or that the user may show none of them.
        if (_hbPanel == null || !_hbPanel.Exists())
        {
            throw new AccessViolationException("Not enough user rights to show any panel or no panel exists");
        }

        // The requested panel itself must carry Panel_Show for this user. The loop above only
        // chose a fallback.
        SecurityHelper.CheckRight("Panel_Show", panelname);

        string panelDirectory = Visi2Helper.HouseBasePath + @"\Panels\PC_Web\" + panelname;
        // A panel registered without a PC_Web folder gets an error text in place of content, and
        // the method returns before any element or script is built.
        if (!Directory.Exists(panelDirectory))
        {
            HideAllButtons();
            Content.Attributes["style"] = "width:100%;word-wrap:break-word;background-color:white";
            Content.InnerHtml = string.Format(Resources.Resource.SHOWPANEL_MSG_ERROR_PANEL_NOT_FOUND, panelname, panelDirectory);
            // HideButtons must be "true" or "false" in any case, because other non-empty values
            // make bool.Parse throw. The value only selects which hint follows the error message.
            if (!string.IsNullOrEmpty(Request.QueryString["HideButtons"]) && bool.Parse(Request.QueryString["HideButtons"]))
            {
                Content.InnerHtml += Resources.Resource.SHOWPANEL_MSG_ERROR_PANEL_PROBLEM_SELECT_ANOTHER_PANEL_IN_CONFIGURATION;
            }
            else
            {
                Content.InnerHtml += Resources.Resource.SHOWPANEL_MSG_ERROR_PANEL_PROBLEM_SELECT_ANOTHER_PANEL_IN_MENU;
            }
            return;
        }

        houseBaseAccess = new HouseBaseAccess(panelDirectory);
        int panelGridSizeMove;
        // A stored value takes precedence over the panel parameter. TryParse falls back to 5 when
        // the stored text is not a whole number.
        if (!Int32.TryParse(houseBaseAccess.ReadText("PanelGridSizeMove", visi2Helper.GetPanelParameter("PanelGridSizeMove", "5")), out panelGridSizeMove))
        {
            panelGridSizeMove = 5;
        }
        int panelGridSizeResize;
        if (!Int32.TryParse(houseBaseAccess.ReadText("PanelGridSizeResize", visi2Helper.GetPanelParameter("PanelGridSizeResize", "5")), out panelGridSizeResize))
        {
            panelGridSizeResize = 5;
        }
        panelRefreshInMs = houseBaseAccess.ReadIntegerText("PanelRefreshInMs", 10000);
        panelClickRefreshInMs = houseBaseAccess.ReadIntegerText("PanelClickRefreshInMs", 1000);
        panelNumberOfClickRefreshs = houseBaseAccess.ReadIntegerText("PanelNumberOfClickRefreshs", 1);
        // With no stored values this produces "setPanelParams(5, 5, 10000, 1, 1000);
        // initPanel();". This is how the refresh interval and the click-refresh count and delay
        // reach the client.
        string body_onload = "setPanelParams(" + panelGridSizeMove + ", " + panelGridSizeResize + ", " + panelRefreshInMs +
            ", " + panelNumberOfClickRefreshs + ", " + panelClickRefreshInMs + "); initPanel();";
        PageBody.Attributes["onload"] = body_onload;
        PageBody.Attributes["onresize"] = "initPanel();";
        PageBody.Attributes["style"] = "cursor:default;";

        // P1 to P9 and defaultValues must be filled before InitPanel, because building elements
        // evaluates scripts with those values and reads those defaults.
        InitP1ToP9();
        InitDefaultStyleValues();
        // Programming mode is switched on only on a first request with PrgMode=1 and the Panel_Prg
        // right. On postbacks the hidden field keeps whatever value was posted.
        if (!Page.IsPostBack && !string.IsNullOrEmpty(Request.QueryString["PrgMode"]) && Request.QueryString["PrgMode"] == "1" && SecurityHelper.HasRight("Panel_Prg", null))
        {
            PrgMode.Value = "1";
        }
        UpdateProgrammingButton();
        InitPanel();
        InitManipulateButtons();
        // The handler is appended to any existing client click code. "return false" stops the
        // button from posting back directly, and the URL-encoded confirmation text goes to the
        // client confirm function together with the button.
        ButtonConvert.OnClientClick += "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resources.Resource.SHOWPANEL_MSG_CONFIRM_CONVERT) + "'); return false;";
        ButtonSaveConvert.OnClientClick += "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resources.Resource.SHOWPANEL_MSG_CONFIRM_CONVERT_SAVE) + "'); return false;";
        ButtonUndoConvert.OnClientClick += "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resources.Resource.SHOWPANEL_MSG_CONFIRM_CONVERT_UNDO) + "'); return false;";
        UpdatePanel.Update();
        // Only the first request seeds the hash. Later requests keep the posted value, so
        // AutoPostBack_OnTick can compare it with the hash rebuilt in this request.
        if (string.IsNullOrEmpty(HiddenFieldPicHash.Value))
        {
            HiddenFieldPicHash.Value = _currentPicIsActiveHash;
        }

        // The widget call is registered only on postbacks and only when the panel has ShowWidget
        // set.
        if (Page.IsPostBack && _hbPanel.ShowWidget)
        {
            ScriptManager.RegisterStartupScript(Page, GetType(), "sendToWidget", "sendToWidget('" + _hbPanel.ShowWidgetId + "');", true);
        }

        // The tick difference is divided by TicksPerMillisecond; for example, 12 345 670 ticks
        // gives 1234 ms.
        DebugLogger.LogVisi("[ShowPanel.aspx] Execution time of Page_Load() in " + Request.QueryString["Panel"] + " (MMI=" + visi2Helper.Panel + ") : " + (DateTime.Now.Ticks - start.Ticks) / TimeSpan.TicksPerMillisecond + " ms");
    }
    #endregion
    #endregion

    #region *** Private Methods ***

    #region InitP1ToP9
    /// <summary>
    /// Copies each non-empty P1 to P9 query value into the matching control's Value. A missing or
    /// empty parameter leaves that control's current value as it is.
    /// </summary>
    private void InitP1ToP9()
    {
        if (!string.IsNullOrEmpty(Request.QueryString["P1"])) { P1.Value = Request.QueryString["P1"]; }
        if (!string.IsNullOrEmpty(Request.QueryString["P2"])) { P2.Value = Request.QueryString["P2"]; }
        if (!string.IsNullOrEmpty(Request.QueryString["P3"])) { P3.Value = Request.QueryString["P3"]; }
        if (!string.IsNullOrEmpty(Request.QueryString["P4"])) { P4.Value = Request.QueryString["P4"]; }
        if (!string.IsNullOrEmpty(Request.QueryString["P5"])) { P5.Value = Request.QueryString["P5"]; }
        if (!string.IsNullOrEmpty(Request.QueryString["P6"])) { P6.Value = Request.QueryString["P6"]; }
        if (!string.IsNullOrEmpty(Request.QueryString["P7"])) { P7.Value = Request.QueryString["P7"]; }
        if (!string.IsNullOrEmpty(Request.QueryString["P8"])) { P8.Value = Request.QueryString["P8"]; }
        if (!string.IsNullOrEmpty(Request.QueryString["P9"])) { P9.Value = Request.QueryString["P9"]; }
    }
    #endregion

    #region *** InitPanel ***
    /// <summary>
    /// Builds the panel content for its type and then hides buttons in three passes: by panel type,
    /// by the HideButtons flag, and by the Panel_Prg and Panel_Edit rights. A button hidden by an
    /// earlier pass stays hidden.
    /// </summary>
    protected void InitPanel()
    {
        try
        {
            InitBackground();

            // get panel description
            string description = houseBaseAccess.ReadText("Description", string.Empty);
            // The description is localized before it is shown as the panel title.
            description = visi2Helper.GetLocalizedText(description);

            // get panel type
            panelType = houseBaseAccess.ReadText("Type", string.Empty).Trim().ToLower();

            // update label at top
            PanelName.Text = description;

            // listing content
            if (panelType == TypeHtmlGrid.ToLower())
            {
                // Grid panels cannot be programmed or edited in place. Of the conversion buttons
                // only Convert stays, subject to the rights checks below.
                DivButtonProgrammingMode.Attributes["style"] = "display:none";
                DivButtonEditPanel.Attributes["style"] = "display:none";
                DivButtonSaveConvert.Attributes["style"] = "display:none";
                DivButtonUndoConvert.Attributes["style"] = "display:none";
                // delay InitHtmlGrid to load page first at once
                javascriptToExecute.Append("setTimeout(\"");
                InitHtmlGrid();
                javascriptToExecute.Append("\", 500);");
                // The script is registered only on the first request, so postbacks do not measure
                // the control positions again.
                if (!Page.IsPostBack)
                {
                    ScriptManager.RegisterStartupScript(Page, GetType(), "readValues", javascriptToExecute.ToString(), true);
                }
            }
            else
            {
                DivButtonConvert.Attributes["style"] = "display:none";
                bool temporaryConverted;
                // Save and Undo are hidden only when TemporaryConverted parses to false. "True", a
                // missing value or an unparsable value such as "yes" keeps them visible.
                if (Boolean.TryParse(houseBaseAccess.ReadText("TemporaryConverted", "false"), out temporaryConverted) && !temporaryConverted)
                {
                    DivButtonSaveConvert.Attributes["style"] = "display:none";
                    DivButtonUndoConvert.Attributes["style"] = "display:none";
                }
                InitObjects();
            }

            // HideButtons hides every button. The rights checks that follow can only hide more.
            if (!string.IsNullOrEmpty(Request.QueryString["HideButtons"]) && bool.Parse(Request.QueryString["HideButtons"]))
            {
                HideAllButtons();
            }
            if (!SecurityHelper.HasRight("Panel_Prg", null))
            {
                DivButtonProgrammingMode.Attributes["style"] = "display:none";
                DivButtonCutCopyDelete.Attributes["style"] = "display:none";
                DivButtonPaste.Attributes["style"] = "display:none";
            }
            if (!SecurityHelper.HasRight("Panel_Edit", null))
            {
                DivButtonEditPanel.Attributes["style"] = "display:none";
                DivButtonConvert.Attributes["style"] = "display:none";
                DivButtonUndoConvert.Attributes["style"] = "display:none";
                DivButtonSaveConvert.Attributes["style"] = "display:none";
            }
        }
        catch (Exception)
        {
        }
    }

    /// <summary>
    /// A background.png in the panel folder takes precedence over background.jpg. The file is
    /// served through Picture.aspx with its full path URL-encoded; without either file the helper
    /// sets up the background instead.
    /// </summary>
    private void InitBackground()
    {
        string bgFile = string.Empty;
        if (System.IO.File.Exists(houseBaseAccess.HauseBasePath + @"\background.png"))
        {
            bgFile = houseBaseAccess.HauseBasePath + @"\background.png";
        }
        else if (System.IO.File.Exists(houseBaseAccess.HauseBasePath + @"\background.jpg"))
        {
            bgFile = houseBaseAccess.HauseBasePath + @"\background.jpg";
        }

        if (!string.IsNullOrEmpty(bgFile))
        {
            // The class is appended, so any class already set in markup is kept.
            PageBody.Attributes["class"] += " default-background";
            PageBody.Attributes["style"] = "background-repeat:no-repeat;background-image:url('/Visi2/_Library/Picture.aspx?File=" + Visi2Helper.UrlEncode(bgFile) + "');";
        }
        else
        {
            visi2Helper.InitBackgroundIfStandalone(Request, Page, Server, PageBody, PageDiv, false);
        }
    }

    private void HideAllButtons()
    {
        DivButtonConvert.Attributes["style"] = "display:none";
        DivButtonUndoConvert.Attributes["style"] = "display:none";
        DivButtonSaveConvert.Attributes["style"] = "display:none";
        DivButtonProgrammingMode.Attributes["style"] = "display:none";
        DivButtonEditPanel.Attributes["style"] = "display:none";
        DivButtonCutCopyDelete.Attributes["style"] = "display:none";
        DivButtonPaste.Attributes["style"] = "display:none";
    }
    #endregion

    #region *** InitHtmlGrid ***
    /// <summary>
    /// Builds a table of Height rows by Width columns, each defaulting to 1. Cell row 2, column 3
    /// reads its settings from "\Grid\2.3", and int.Parse throws when Width or Height is not a
    /// whole number.
    /// </summary>
    private void InitHtmlGrid()
    {
        HtmlTable tab = new HtmlTable();
        tab.ID = "PanelTab";
        tab.Border = 0;
        Content.Controls.Add(tab);

        // short.Parse throws when the stored padding or spacing is not a whole number.
        tab.CellPadding = short.Parse(houseBaseAccess.ReadText(@"\Style\cellpadding", "0"));
        tab.CellSpacing = short.Parse(houseBaseAccess.ReadText(@"\Style\cellspacing", "0"));

        int width = int.Parse(houseBaseAccess.ReadText("Width", "1"));
        int height = int.Parse(houseBaseAccess.ReadText("Height", "1"));
        for (int row = 1; row <= height; row++)
        {
            HtmlTableRow r = new HtmlTableRow();
            tab.Controls.Add(r);
            for (int col = 1; col <= width; col++)
            {
                HtmlTableCell c = new HtmlTableCell();
                r.Controls.Add(c);
                HouseBaseAccess hba = new HouseBaseAccess(houseBaseAccess.HauseBasePath + GridDirectory + @"\" + row + '.' + col);
                c.ID = row + "." + col;

                // Active is evaluated with only the script text, unlike the page's EvalBool
                // helper, which also passes the P1 to P9 values. An inactive cell gets a blank
                // spacer.
                if (!ScriptRunnerWrapper.EvalBool(hba.ReadText("Active", "False"))) { InsertSpace(hba, c, col, row); }
                else
                {
                    UserControl userControl = null;
                    // Any type not listed, including an empty result, also gets a blank spacer, so
                    // no position field is created for it.
                    string type = EvalString(hba.ReadText("Type", string.Empty)).Trim().ToLower();

                    switch (type)
                    {
                        case "button": userControl = InsertButton(hba, c); break;
                        case "label": userControl = InsertLabel(hba, c); break;
                        case "frame": userControl = InsertFrame(hba, c); break;
                        case "picture": userControl = InsertPic(hba, c); break;
                        case "videopic": userControl = InsertVideoPic(hba, c); break;
                        case "keypad": userControl = InsertKeypad(hba, c); break;
                        default: InsertSpace(hba, c, col, row); break;
                    }

                    if (userControl != null)
                    {
                        // The ID the client measures is chosen by control kind. A button uses its
                        // inner image button, while other kinds append a suffix; for a label with
                        // ClientID "ctl05" the result is "ctl05_Image".
                        string positionControlId = userControl.ClientID;
                        if (userControl is UserControls_Button)
                        {
                            positionControlId = ((UserControls_Button)userControl).GetImageButton().ClientID;
                        }
                        if (userControl is UserControls_Label)
                        {
                            positionControlId = positionControlId + "_Image";
                        }
                        else if (userControl is UserControls_RefreshPicture)
                        {
                            positionControlId = positionControlId + "_RefreshPicture";
                        }
                        else if (userControl is UserControls_CameraPicture)
                        {
                            positionControlId = positionControlId + "_CameraPicture";
                        }
                        else if (userControl is UserControls_Keypad)
                        {
                            positionControlId = positionControlId + "_KeyPad";
                        }
                        // The client fills this field with the measured position as "x;y".
                        // ConvertGridCell reads it from the form under the key ClientID +
                        // "_Position".
                        HiddenField position = new HiddenField();
                        position.ID = userControl.ClientID + "_Position";

                        c.Controls.Add(position);
                        javascriptToExecute.Append("extractXY('" + position.ID + "', '" + positionControlId + "');");
                        // Hashtable.Add throws on a duplicate key. Each cell folder name is unique
                        // within one grid, so each key is added once.
                        houseBaseToControlId.Add(hba.EntryName, userControl.ClientID);
                    }

                    // Skips the columns covered by a span. A cell with ColSpan 3 at column 2 sets
                    // col to 4, and the loop increment moves to 5, so folders 2.3 and 2.4 are
                    // never read.
                    if (c.ColSpan > 1) { col = col + c.ColSpan - 1; }
                }

            }
        }
    }
    #endregion

    #region *** Insert*** (Methods)
    #region *** HTML ***
    /// <summary>
    /// Each of these cell overloads copies ColSpan and RowSpan (default 1) onto the table cell and
    /// then delegates to the overload for a generic container. int.Parse throws on non-numeric
    /// spans.
    /// </summary>
    private UserControl InsertButton(HouseBaseAccess hba, HtmlTableCell cell)
    {
        cell.ColSpan = int.Parse(hba.ReadText("ColSpan", "1"));
        cell.RowSpan = int.Parse(hba.ReadText("RowSpan", "1"));
        return InsertButton(hba, (Control)cell);
    }

    private UserControl InsertLabel(HouseBaseAccess hba, HtmlTableCell cell)
    {
        cell.ColSpan = int.Parse(hba.ReadText("ColSpan", "1"));
        cell.RowSpan = int.Parse(hba.ReadText("RowSpan", "1"));
        return InsertLabel(hba, (Control)cell);
    }

    private UserControl InsertVideoPic(HouseBaseAccess hba, HtmlTableCell cell)
    {
        cell.ColSpan = int.Parse(hba.ReadText("ColSpan", "1"));
        cell.RowSpan = int.Parse(hba.ReadText("RowSpan", "1"));
        return InsertVideoPic(hba, (Control)cell);
    }

    private UserControl InsertPic(HouseBaseAccess hba, HtmlTableCell cell)
    {
        cell.ColSpan = int.Parse(hba.ReadText("ColSpan", "1"));
        cell.RowSpan = int.Parse(hba.ReadText("RowSpan", "1"));
        return InsertPic(hba, (Control)cell);
    }

    private UserControl InsertFrame(HouseBaseAccess hba, HtmlTableCell cell)
    {
        cell.ColSpan = int.Parse(hba.ReadText("ColSpan", "1"));
        cell.RowSpan = int.Parse(hba.ReadText("RowSpan", "1"));
        return InsertFrame(hba, (Control)cell);
    }

    private UserControl InsertKeypad(HouseBaseAccess hba, HtmlTableCell cell)
    {
        cell.ColSpan = int.Parse(hba.ReadText("ColSpan", "1"));
        cell.RowSpan = int.Parse(hba.ReadText("RowSpan", "1"));
        return InsertKeypad(hba, (Control)cell);
    }

    /// <summary>
    /// Fills a cell with a nested one-cell table whose inner cell is sized by the SpaceWidth and
    /// SpaceHeight defaults (20 each). The inner cell's ID is "C{row}_{col}", for example "C2_3".
    /// </summary>
    private void InsertSpace(HouseBaseAccess hba, HtmlTableCell _cell, int cx, int cy)
    {
        HtmlTable tab = new HtmlTable();
        tab.Width = "100%";
        tab.Height = "100%";
        HtmlTableRow r = new HtmlTableRow();
        tab.Controls.Add(r);

        HtmlTableCell c = new HtmlTableCell();
        r.Controls.Add(c);
        c.ID = "C" + cy + "_" + cx;
        c.Width = (string)defaultValues["SpaceWidth"];
        c.Height = (string)defaultValues["SpaceHeight"];
        c.InnerHtml = "&nbsp;&nbsp;";

        _cell.Controls.Add(tab);
    }
    #endregion

    #region *** Div Objects ***
    /// <summary>
    /// Builds one div per folder under Objects; Directory.GetDirectories throws if that folder does
    /// not exist. The messages returned for elements without a position are concatenated and shown
    /// in a single message script.
    /// </summary>
    private void InitObjects()
    {
        string script = string.Empty;
        foreach (string directory in Directory.GetDirectories(houseBaseAccess.HauseBasePath + ObjectsDirectory))
        {
            script += InitObject(directory);
        }
        if (script.Length > 0)
        {
            ClientScript.RegisterStartupScript(GetType(), string.Empty, ScriptHelper.GetScriptShowMessage(script));
        }
    }

    private string InitObject(string directory)
    {
        string script = string.Empty;
        HouseBaseAccess hba = new HouseBaseAccess(directory);
        HtmlGenericControl div = new HtmlGenericControl("div");
        // The div ID is the entry folder name. Resize, edit, cut and delete handlers use it to
        // find the folder and the rendered control again.
        div.ID = hba.EntryName;
        // The mouse handlers let the client script drag elements. "return false" suppresses the
        // browser's default handling.
        div.Attributes["onmousedown"] = "panelelementMouseDown(this, event); return false;";
        div.Attributes["onmousemove"] = "panelelementMouseMove(this, event); return false;";

        UserControl control = null;
        // When evaluating Type yields nothing, the raw stored text is used in lower case, without
        // trimming.
        string type = EvalString(hba.ReadText("Type", string.Empty)).Trim().ToLower();
        if (string.IsNullOrEmpty(type)) { type = hba.ReadText("Type", string.Empty).ToLower(); }

        try
        {
            // A type not listed leaves control null, so the div is neither placed nor reported.
            switch (type)
            {
                case "button": control = InsertButton(hba, div); break;
                case "label": control = InsertLabel(hba, div); break;

                case "videopic": control = InsertVideoPic(hba, div); break;
                case "picture": control = InsertPic(hba, div); break;
                case "frame": control = InsertFrame(hba, div); break;
                case "keypad": control = InsertKeypad(hba, div); break;
                case "slider": control = InsertSlider(hba, div); break;
            }
        }
        catch (Exception e)
        {
            // The original exception is kept as the inner exception, and the type and folder are
            // added to the message.
            throw new Exception(string.Format(Resources.Resource.SHOWPANEL_MSG_ERROR_INITIALIZING_TYPE, type, hba.HauseBasePath), e);
        }

        if (control != null)
        {
            string x = hba.ReadText("PosX", string.Empty);
            string y = hba.ReadText("PosY", string.Empty);
            // Only an element with both coordinates empty is skipped and reported. If one
            // coordinate is set, the element is still rendered with the other left empty in the
            // style.
            if (string.IsNullOrEmpty(x) && string.IsNullOrEmpty(y))
            {
                script += string.Format(Resources.Resource.SHOWPANEL_MSG_POSITION_NOT_SET, hba.EntryName, hba.ReadText("Type", string.Empty), hba.ReadText("Text", string.Empty));
                return script;
            }
            // With PosX "120px" and PosY "40px" and no ZIndex, a button's style becomes
            // "position:absolute;top:40px;left:120px;z-index:2".
            div.Attributes["style"] = "position:absolute;top:" + y + ";left:" + x;
            div.Attributes["style"] += GetZIndexString(control, hba);
            string helpText = EvalString(hba.ReadText("Description", string.Empty));
            if (!string.IsNullOrEmpty(helpText) && helpText.Trim().Length > 0)
            {
                div.Attributes["title"] = helpText;
            }
            // Outside programming mode an inactive element keeps its div but has its whole style
            // replaced by display:none. Either way its state is recorded in the active hash.
            if (PrgMode.Value == "0")
            {
                bool active = EvalBool(hba.ReadText("Active", "False"));
                if (!active)
                {
                    div.Attributes["style"] = "display:none";
                }
                _currentPicIsActiveHash += hba.EntryName + "_" + active + "|";
            }
            // In programming mode every element gets a translucent dark background and ignores
            // Active.
            if (PrgMode.Value == "1")
            {
                div.Attributes["style"] += ";background-color:rgba(0, 0, 0, 0.5); rgb(0, 0, 0);";
            }
            // The container depends on the control kind. Labels, buttons, sliders and keypads
            // share one container, and both picture kinds share another; frames and any other kind
            // go directly into Content.
            if (control is UserControls_Label || control is UserControls_Button || control is UserControls_Slider || control is UserControls_Keypad)
            {
                ContentWithinUpdatePanel.Controls.Add(div);
            }
            else if (control is UserControls_RefreshPicture || control is UserControls_CameraPicture)
            {
                ContentWithinUpdatePanelPic.Controls.Add(div);
            }
            else
            {
                Content.Controls.Add(div);
            }
        }

        return script;
    }

    /// <summary>
    /// Builds an image button from the element's settings, falling back through GetDefaultStyle for
    /// every style value. int.Parse throws when the resolved width or height is not a whole number.
    /// </summary>
    private UserControl InsertButton(HouseBaseAccess hba, Control control)
    {
        UserControls_Button button = (UserControls_Button)LoadControl("~/UserControls/Button.ascx");
        button.Width = int.Parse(GetDefaultStyle(hba, "ButtonWidth"));
        button.Height = int.Parse(GetDefaultStyle(hba, "ButtonHeight"));

        // JS-Port
        button.GetImageButton().Attributes["data-panel"] = panelname;
        button.GetImageButton().Attributes["data-entryname"] = hba.EntryName;

        button.GetImageButton().Attributes["data-type"] = "Button";

        // When the evaluated text is empty, one leading and one trailing quote are stripped from
        // the raw text and the result is evaluated again. For example, stored "Hall" becomes Hall,
        // which is shown as is if that evaluation also yields nothing.
        string text = EvalString(hba.ReadText("Text", string.Empty));
        if (string.IsNullOrEmpty(text))
        {
            text = hba.ReadText("Text", string.Empty);
            if (text.StartsWith("\""))
            {
                text = text.Substring(1);
            }
            if (text.EndsWith("\""))
            {
                text = text.Remove(text.Length - 1);
            }
            string textOld = EvalString(text);
            text = string.IsNullOrEmpty(textOld) ? text : textOld;
        }
        text = visi2Helper.GetLocalizedText(text);
        // Line breaks are converted to the replacement character before URL encoding, so
        // multi-line captions survive being passed to the control.
        button.Text = Visi2Helper.UrlEncode(Visi2Helper.ConvertLineBreaksToReplaceChar(text));

        string color = GetDefaultStyle(hba, "ButtonBGColor");
        button.Color = color.Replace("#", string.Empty);

        string textColor = GetDefaultStyle(hba, "ButtonFGColor");
        button.TextColor = textColor.Replace("#", string.Empty);

        string textSize = GetDefaultStyle(hba, "ButtonFontSize");
        // "12pt" becomes "12", and a size given without a unit passes through unchanged.
        textSize = textSize.Replace("pt", string.Empty);
        button.TextSize = textSize;

        string textFont = GetDefaultStyle(hba, "ButtonFontFace");
        button.TextFont = textFont;

        button.PressColor = GetDefaultStyle(hba, "PressBGColor");
        button.PressTextColor = GetDefaultStyle(hba, "PressFGColor");
        button.Pressed = EvalBool(hba.ReadText("Pressed", "False"));

        // A Picture setting that is empty or is just a pair of quotes is ignored. An evaluated
        // picture replaces the caption with a symbol.
        if (!string.IsNullOrEmpty(hba.ReadText("Picture", string.Empty)) && hba.ReadText("Picture", string.Empty).Trim() != "\"\"")
        {
            try
            {
                string picture = EvalString(hba.ReadText("Picture", string.Empty));
                if (!string.IsNullOrEmpty(picture))
                {
                    button.Symbol = Visi2Helper.UrlEncode(picture);
                    button.Text = string.Empty;
                }
            }
            catch (Exception)
            {
            }
        }

        // blinkScript is the evaluated Blink value from the element, the panel or the default
        // "false"; blink is the element's raw stored text, or blinkScript when the element has
        // none.
        var blinkScript = GetDefaultStyle(hba, "Blink");
        var blink = hba.ReadText(@"\Style\Blink", blinkScript);

        // Blink colours and interval are set when the evaluated value is true, or when the raw
        // text differs from it ignoring case, for example when the stored text is an expression
        // whose result is not the same text. The next line zeroes the interval whenever the
        // evaluated value is not true.
        if (EvalBool(blinkScript) || blinkScript.ToLower() != blink.ToLower())
        {
            button.Type = "Blink";
            button.BlinkColor = GetDefaultStyle(hba, "BlinkBGColor");
            button.BlinkTextColor = GetDefaultStyle(hba, "BlinkFGColor");
            button.BlinkInterval = EvalInt(GetDefaultStyle(hba, "BlinkInterval"));
        }

        if (!EvalBool(blinkScript)) { button.BlinkInterval = 0; }

        button.Opaque = GetDefaultStyle(hba, "ButtonBGOpacity");

        if (PrgMode.Value == "1") { button.SimpleMode = true; }

        string linkClick = EvalString(hba.ReadText("LinkClick", string.Empty));
        string callPhoneNr = EvalString(hba.ReadText("CallPhoneNr", string.Empty));

        // A link or phone number makes the click post back to a server handler. The panel type
        // decides whether that handler looks in the Grid or the Objects folder.
        if (!string.IsNullOrWhiteSpace(linkClick) || !string.IsNullOrWhiteSpace(callPhoneNr))
        {
            button.OnClientClick = "return true";
            if (panelType == TypeHtmlGrid.ToLower())
            {
                button.Click += new EventHandler(ButtonTypeHtmlGrid_Click);
            }
            else
            {
                button.Click += new EventHandler(ButtonTypeObject_Click);
            }
        }
        else
        {
            // Without link or phone number the click stays on the client. The data-hasmousedown
            // flag is set only when a PrgPress script exists, and "return false" blocks the
            // postback.
            if (hba.ReadText("PrgPress", string.Empty) != string.Empty)
            {
                button.GetImageButton().Attributes["data-hasmousedown"] = "true";
            }
            button.GetImageButton().Attributes["data-hasmouseup"] = "true";
            button.OnClientClick = "return false";
        }
        control.Controls.Add(button);

        return button;
    }

    /// <summary>
    /// Without an element-level LabelWidth, the width is multiplied by ColSpan; the default 50 with
    /// ColSpan 3 gives 150. A non-numeric ColSpan makes TryParse yield 0, which makes the width 0.
    /// </summary>
    private UserControl InsertLabel(HouseBaseAccess hba, Control control)
    {
        UserControls_Label label = (UserControls_Label)LoadControl("~/UserControls/Label.ascx");
        label.Width = int.Parse(GetDefaultStyle(hba, "LabelWidth"));
        if (string.IsNullOrEmpty(hba.ReadText(@"\Style\LabelWidth", string.Empty)))
        {
            labels.Add(label);
            int colspan;
            Int32.TryParse(hba.ReadText("ColSpan", "1"), out colspan);
            label.Width *= colspan;
        }
        label.Height = int.Parse(GetDefaultStyle(hba, "LabelHeight"));

        // Unlike button text, label text is evaluated once with no quote stripping or raw
        // fallback.
        string text = EvalString(hba.ReadText("Text", string.Empty));
        text = visi2Helper.GetLocalizedText(text);
        label.Text = Visi2Helper.UrlEncode(Visi2Helper.ConvertLineBreaksToReplaceChar(text));

        string color = GetDefaultStyle(hba, "LabelBGColor");
        label.Color = color.Replace("#", string.Empty);

        string textColor = GetDefaultStyle(hba, "LabelFGColor");
        label.TextColor = textColor.Replace("#", string.Empty);

        string textSize = GetDefaultStyle(hba, "LabelFontSize");
        textSize = textSize.Replace("pt", string.Empty);
        label.TextSize = textSize;

        string textFont = GetDefaultStyle(hba, "LabelFontFace");
        label.TextFont = textFont;

        label.Opaque = GetDefaultStyle(hba, "Opaque");
        label.TextAlignment = GetDefaultStyle(hba, "LabelAlignment");

        control.Controls.Add(label);

        return label;
    }

    /// <summary>
    /// The regex keeps the leading digits, so "320px" gives "320". A value that starts with no
    /// digit gives an empty match, and any evaluated result that is not positive falls back to 640
    /// by 480.
    /// </summary>
    private UserControl InsertVideoPic(HouseBaseAccess hba, Control control)
    {
        UserControls_CameraPicture cameraPicture = (UserControls_CameraPicture)LoadControl("~/UserControls/CameraPicture.ascx");
        // Source is passed through as stored, without evaluation.
        cameraPicture.Cam = hba.ReadText("Source", string.Empty);

        string widthRaw = Regex.Match(hba.ReadText(@"\Style\Width", "640"), @"\d*").Value;
        int intWidth = EvalInt(widthRaw);
        cameraPicture.Width = intWidth > 0 ? intWidth : 640;

        var heightRaw = Regex.Match(hba.ReadText(@"\Style\Height", "480"), @"\d*").Value;
        int intHeight = EvalInt(heightRaw);
        cameraPicture.Height = intHeight > 0 ? intHeight : 480;

        control.Controls.Add(cameraPicture);

        return cameraPicture;
    }

    private UserControl InsertVideoPic_old(HouseBaseAccess hba, Control control)
    {
        UserControls_RefreshPicture refreshPicture = (UserControls_RefreshPicture)LoadControl("~/UserControls/RefreshPicture.ascx");
        int intWidth = EvalInt(hba.ReadText(@"\Style\Width", "640"));
        refreshPicture.Width = (intWidth > 0) ? intWidth : 640;
        int intHeight = EvalInt(hba.ReadText(@"\Style\Height", "480"));
        refreshPicture.Height = (intHeight > 0) ? intHeight : 480;
        int intUpdateSpeed = EvalInt(hba.ReadText("UpDateSpeed", "700"));
        if (hba.ExistsText("UpdateSpeed") && intUpdateSpeed > 0)
        {
            refreshPicture.RefreshSpeedInMillis = intUpdateSpeed;
        }
        else
        {
            HouseBaseAccess hbaCamera = new HouseBaseAccess(Path.Combine(Visi2Helper.HouseBasePath, "Sensors", "Cameras", hba.ReadText("Source", string.Empty)));
            int standPic_PicPerMin = hbaCamera.ReadIntegerText("StandPic_PicPerMin", 60);
            if (standPic_PicPerMin > 0) { refreshPicture.RefreshSpeedInMillis = (int)((60.0f / standPic_PicPerMin) * 1000); }
            if (refreshPicture.RefreshSpeedInMillis < 100) { refreshPicture.RefreshSpeedInMillis = 100; }

        }
        refreshPicture.Source = @"\Sensors\Cameras\" + hba.ReadText("Source", string.Empty) + @"\StandPic_Picture.jpg";
        control.Controls.Add(refreshPicture);

        return refreshPicture;
    }

    /// <summary>
    /// RefreshSpeedInMillis stays 0 unless RefreshTimeInSec is a positive whole number; for
    /// example, 5 gives 5000.
    /// </summary>
    private UserControl InsertPic(HouseBaseAccess hba, Control control)
    {
        UserControls_RefreshPicture refreshPicture = (UserControls_RefreshPicture)LoadControl("~/UserControls/RefreshPicture.ascx");

        string widthRaw = Regex.Match(hba.ReadText(@"\Style\Width", "640"), @"\d*").Value;
        int intWidth = EvalInt(widthRaw);
        refreshPicture.Width = (intWidth > 0) ? intWidth : 640;

        var heigthRaw = Regex.Match(hba.ReadText(@"\Style\Height", "480"), @"\d*").Value;
        int intHeight = EvalInt(heigthRaw);
        refreshPicture.Height = (intHeight > 0) ? intHeight : 480;

        int refreshTimeInSec;
        refreshPicture.RefreshSpeedInMillis = 0;
        if (Int32.TryParse(hba.ReadText("RefreshTimeInSec", "0"), out refreshTimeInSec) && refreshTimeInSec > 0)
        {
            refreshPicture.RefreshSpeedInMillis = refreshTimeInSec * 1000;
        }
        // Source "housebase" (any case, trimmed) takes an image path from Path, and "url" takes an
        // address from URL. Each value is evaluated, falling back to the raw text when evaluation
        // yields only whitespace; any other Source sets neither property.
        string source = hba.ReadText("Source", string.Empty);
        if (!string.IsNullOrEmpty(source) && source.Trim().ToLower() == "housebase")
        {
            string path = hba.ReadText("Path", string.Empty);
            if (!string.IsNullOrWhiteSpace(path))
            {
                string pathNotEval = path;
                path = EvalString(path);
                if (string.IsNullOrWhiteSpace(path)) { path = pathNotEval; }
            }
            // The leading backslash is added to the relative path from Path.
            refreshPicture.Source = @"\" + path;
        }
        else if (!string.IsNullOrEmpty(source) && source.Trim().ToLower() == "url")
        {
            string URL = hba.ReadText("URL", string.Empty);
            if (!string.IsNullOrWhiteSpace(URL))
            {
                string URLNotEval = URL;
                URL = EvalString(URL);
                if (string.IsNullOrWhiteSpace(URL)) { URL = URLNotEval; }
            }
            refreshPicture.HttpSource = URL;
        }
        control.Controls.Add(refreshPicture);

        return refreshPicture;
    }

    /// <summary>
    /// Sizes fall back to 640 by 480 as for pictures, using the FrameWidth and FrameHeight keys.
    /// The address is checked with the script parser before it is evaluated.
    /// </summary>
    private UserControl InsertFrame(HouseBaseAccess hba, Control control)
    {
        UserControls_Frame frame = (UserControls_Frame)LoadControl("~/UserControls/Frame.ascx");

        string widthRaw = Regex.Match(hba.ReadText(@"\Style\FrameWidth", "640"), @"\d*").Value;
        int intWidth = EvalInt(widthRaw);
        frame.Width = (intWidth > 0) ? intWidth : 640;

        var heightRaw = Regex.Match(hba.ReadText(@"\Style\FrameHeight", "480"), @"\d*").Value;
        int intHeight = EvalInt(heightRaw);
        frame.Height = (intHeight > 0) ? intHeight : 480;

        string frameURL = hba.ReadText(@"\Style\FrameURL", string.Empty);
        if (!string.IsNullOrEmpty(frameURL))
        {
            Sequence<Statement> parseResult = VBParser.Parse(frameURL, false);
            // Parse results are joined into one string and compared with the input by
            // CheckParseResult. If parsing fails, the quoted form is used only when it passes the
            // same check.
            if (parseResult == null || VBParser.CheckParseResult(frameURL, parseResult.Aggregate(string.Empty, (current, stmt) => current + stmt)) == false)
            {
                // if parsing failed, maybe because of "?" in URL, retry by enclosing in quotes, e.g. "HTTP://foo?p=bar"
                var frameURLInQuotes = "\"" + frameURL + "\"";
                var parseResultInQuotes = VBParser.Parse(frameURLInQuotes, true);
                if (parseResultInQuotes != null)
                {
                    if (VBParser.CheckParseResult(frameURLInQuotes, parseResultInQuotes.Aggregate(string.Empty, (current, stmt) => current + stmt)) == true)
                    {
                        frameURL = frameURLInQuotes;
                    }
                }
            }
        }

        // When the evaluated address is empty or blank, the frame shows the element's
        // Style\FrameHTML.txt through ShowFrameHtml.aspx, with the file path URL-encoded.
        frame.Url = EvalString(frameURL);
        if (frame.Url == null || string.IsNullOrEmpty(frame.Url.Trim()))
        {
            string path = hba.HauseBasePath + @"\Style\FrameHTML.txt";
            frame.Url = "/Visi2/Panels/Computer/Panel/ShowFrameHtml.aspx?path=" + Visi2Helper.UrlEncode(path);
        }

        frame.ProgrammingMode = PrgMode.Value == "1";

        frame.Scrollbars = EvalBool(hba.ReadText(@"\Style\FrameScrolling", "False"));

        control.Controls.Add(frame);

        return frame;
    }

    /// <summary>
    /// The keypad receives the element's settings accessor and the button style values; its own
    /// dimensions are not set here. ClickOk schedules the same refresh as a button click.
    /// </summary>
    private UserControl InsertKeypad(HouseBaseAccess hba, Control control)
    {
        UserControls_Keypad keypad = (UserControls_Keypad)LoadControl("~/UserControls/Keypad.ascx");
        keypad.HouseBaseAccess = hba;
        keypad.ButtonWidth = int.Parse(GetDefaultStyle(hba, "ButtonWidth"));
        keypad.ButtonHeight = int.Parse(GetDefaultStyle(hba, "ButtonHeight"));
        keypad.ButtonFGColor = GetDefaultStyle(hba, "ButtonFGColor");
        keypad.ButtonBGColor = GetDefaultStyle(hba, "ButtonBGColor");
        string textSize = GetDefaultStyle(hba, "ButtonFontSize");
        textSize = textSize.Replace("pt", string.Empty);
        keypad.ButtonFontSize = textSize;
        keypad.ButtonFontFace = GetDefaultStyle(hba, "ButtonFontFace");
        keypad.ClickOk += new EventHandler(KeypadOnClickOk);

        if (PrgMode.Value == "1")
        {
            keypad.ProgrammingMode = true;
        }

        control.Controls.Add(keypad);

        return keypad;
    }

    private void KeypadOnClickOk(object sender, EventArgs eventArgs)
    {
        AutoRefreshAfterControlClicked();
    }

    /// <summary>
    /// A stored MinVal, MaxVal or StepVal that float.TryParse cannot read with the current culture
    /// leaves the slider's own value unchanged. Absent values are read as 0, 255 and 10.
    /// </summary>
    private UserControl InsertSlider(HouseBaseAccess hba, Control control)
    {
        var slider = (UserControls_Slider)LoadControl("~/UserControls/Slider.ascx");

        slider.GetButtonClick().Attributes["data-panel"] = panelname;
        slider.GetButtonClick().Attributes["data-entryname"] = hba.EntryName;
        slider.GetButtonClick().Attributes["data-type"] = "Slider";
        slider.Width = int.Parse(GetDefaultStyle(hba, "SliderWidth"));
        slider.Height = int.Parse(GetDefaultStyle(hba, "SliderHeight"));
        slider.Alignment = hba.ReadText("Alignment", "leftright");

        float outVal;

        if (float.TryParse(hba.ReadText("MinVal", "0"), out outVal))
        {
            slider.MinVal = outVal;
        }

        if (float.TryParse(hba.ReadText("MaxVal", "255"), out outVal))
        {
            slider.MaxVal = outVal;
        }

        if (float.TryParse(hba.ReadText("StepVal", "10"), out outVal))
        {
            slider.StepVal = outVal;
        }

        slider.Unit = hba.ReadText("Unit", "%");
        slider.Color = GetDefaultStyle(hba, "SliderBGColor");
        slider.ProgressColor = GetDefaultStyle(hba, "SliderProgressColor");
        slider.Opaque = GetDefaultStyle(hba, "Opaque");

        if (PrgMode.Value == "1")
        {
            slider.DisableEvents = true;
        }

        // The client click handler decides whether the click posts back. The server Click then
        // runs the element's SliderClick script through SliderTypeObject_Click.
        slider.GetButtonClick().OnClientClick = "return panelelementClick(this, event);";
        slider.Click += new EventHandler(SliderTypeObject_Click);
        // ActualVal is set from the evaluated ActValue before the image URL is built, because
        // UpdateImageUrl follows all property assignments.
        slider.ActualVal = EvalFloat(hba.ReadText("ActValue", "0"));
        slider.UpdateImageUrl();

        control.Controls.Add(slider);

        return slider;
    }

    /// <summary>
    /// Resolves a style value in three steps: the element's own \Style\ value, then the panel-level
    /// \Style\ value, then the entry in defaultValues. Each step is evaluated, and a later step is
    /// used only when the earlier one yields an empty string. For parameters ending in "Color",
    /// every "#" is removed, so "#4F5D65" becomes "4F5D65".
    /// </summary>
    private string GetDefaultStyle(HouseBaseAccess hba, string param)
    {
        string value = EvalString(hba.ReadText(@"\Style\" + param, string.Empty));

        if (string.IsNullOrEmpty(value))
        {
            value = EvalString(houseBaseAccess.ReadText(@"\Style\" + param, (string)defaultValues[param]));
        }

        if (string.IsNullOrEmpty(value))
        {
            value = EvalString((string)defaultValues[param]);
        }

        if (param.EndsWith("Color")) { value = value.Replace("#", string.Empty); }

        return value;
    }

    /// <summary>
    /// Hashtable.Add throws on a duplicate key, so this must run only once per page instance;
    /// Page_Load calls it once before InitPanel.
    /// </summary>
    private void InitDefaultStyleValues()
    {
        defaultValues.Add("SpaceWidth", "20");
        defaultValues.Add("SpaceHeight", "20");

        defaultValues.Add("ButtonWidth", "60");
        defaultValues.Add("ButtonHeight", "60");
        defaultValues.Add("ButtonFGColor", "\"#FFFFFF\"");
        defaultValues.Add("ButtonBGColor", "\"#4F5D65\"");
        defaultValues.Add("ButtonFontFace", "\"robotoregular\"");
        defaultValues.Add("ButtonFontSize", "\"12\"");
        defaultValues.Add("Blink", "false");
        defaultValues.Add("BlinkBGColor", "\"#CDDCE5\"");
        defaultValues.Add("BlinkFGColor", "\"#182A34\"");
        defaultValues.Add("BlinkInterval", "\"500\"");

        defaultValues.Add("LabelWidth", "50");
        defaultValues.Add("LabelHeight", "20");
        defaultValues.Add("LabelBGColor", "\"#0F222D\"");
        defaultValues.Add("LabelFGColor", "\"#FFFFFF\"");
        defaultValues.Add("LabelFontFace", "\"robotoregular\"");
        defaultValues.Add("LabelFontSize", "\"12\"");

        defaultValues.Add("SliderWidth", "300");
        defaultValues.Add("SliderHeight", "50");
        defaultValues.Add("SliderBGColor", "\"#4F5D65\"");
        string hexBlue = HouseBaseData.GlobalParameters.DefaultBlueColorAsHex;
        defaultValues.Add("SliderProgressColor", "\"#" + hexBlue + "\"");

        // Any non-empty Opal query value is used as given for both opacity defaults. Element and
        // panel settings still take precedence through GetDefaultStyle.
        if (!string.IsNullOrEmpty(Request.QueryString["Opal"]))
        {
            defaultValues.Add("Opaque", Request.QueryString["Opal"]);
            defaultValues.Add("ButtonBGOpacity", Request.QueryString["Opal"]);
        }
        else
        {
            defaultValues.Add("Opaque", "80");
            defaultValues.Add("ButtonBGOpacity", "80");
        }
    }

    #endregion
    #endregion

    #region *** Click Events ***

    #region *** Edit Panel ***
    /// <summary>
    /// Copies each rendered grid cell into a new Objects entry at the position the client measured,
    /// then marks the panel as an object panel that is only temporarily converted. Because
    /// positions come from hidden fields posted from the grid page, this must handle a postback
    /// from a grid panel, where InitHtmlGrid filled houseBaseToControlId earlier in the same
    /// request.
    /// </summary>
    protected void ClickConvert(object sender, EventArgs e)
    {
        SecurityHelper.CheckRight("Panel_Edit", null);
        try
        {
            if (!string.IsNullOrEmpty(Request.UserAgent))
            {
                // User agents containing "Safari" or "Chrome" get a message and no conversion.
                // Chrome's user agent also contains "Safari".
                if (Request.UserAgent.Contains("Safari") || Request.UserAgent.Contains("Chrome"))
                {
                    ClientScript.RegisterStartupScript(GetType(), string.Empty, ScriptHelper.GetScriptShowMessage(Resources.Resource.SHOWPANEL_MSG_ERROR_BROWSER_CONVERTION_NOT_SUPPORTED));
                    return;
                }
            }
            // An existing Objects folder stops the conversion before anything is written.
            if (Directory.Exists(houseBaseAccess.HauseBasePath + ObjectsDirectory))
            {
                ClientScript.RegisterStartupScript(GetType(), string.Empty, ScriptHelper.GetScriptShowMessage(Resources.Resource.SHOWPANEL_MSG_ERROR_OBJECTS_FOLDER_EXSISTS_ALREADY));
                return;
            }
            IOAccess.DirectoryCreate(houseBaseAccess.HauseBasePath + ObjectsDirectory);

            foreach (string directory in Directory.GetDirectories(houseBaseAccess.HauseBasePath + GridDirectory))
            {
                ConvertGridCell(directory);
            }
            houseBaseAccess.WriteText("Type", TypeObjects);
            houseBaseAccess.WriteText("TemporaryConverted", true.ToString());
        }
        catch (Exception ex)
        {
            // On failure the Objects folder is removed and the type reset to HTMLGrid. Errors
            // during this cleanup are ignored, and the original error is reported.
            try
            {
                IOAccess.DirectoryDelete(houseBaseAccess.HauseBasePath + ObjectsDirectory, true);
                houseBaseAccess.WriteText("Type", TypeHtmlGrid);
            }
            catch { }

            // CRLF pairs in the stack trace become "\n" so the text fits in a single-line script
            // string.
            ClientScript.RegisterStartupScript(GetType(), "ConvertError", ScriptHelper.GetScriptShowMessage(string.Format(Resources.Resource.SHOWPANEL_MSG_ERROR_CONVERTING_PANEL, ex.Message, ex.StackTrace.Replace("\r\n", "\\n"))));
            return;
        }
        // A successful conversion reloads the same URL, which now renders as an object panel with
        // Save and Undo visible.
        Response.Redirect(Request.RawUrl, true);
    }

    /// <summary>
    /// Cells not in houseBaseToControlId are skipped, such as inactive cells, cells covered by a
    /// span and cells of unknown type. Each rendered cell is copied to Objects under a new GUID
    /// name, so the Grid folder itself is left unchanged.
    /// </summary>
    private void ConvertGridCell(string sourceDir)
    {
        // generate unique id
        string uid = Guid.NewGuid().ToString();

        // clone cell
        DirectoryInfo info = new DirectoryInfo(sourceDir);
        if (!houseBaseToControlId.ContainsKey(info.Name)) { return; }
        DirectoryInfo di = IOAccess.DirectoryCreate(houseBaseAccess.HauseBasePath + @"\" + TypeObjects + @"\" + uid);
        Visi2Helper.CopyFolder(info.FullName, di.FullName);

        HouseBaseAccess hba = new HouseBaseAccess(di.FullName);
        string controlId = (string)houseBaseToControlId[info.Name];
        string position = Request.Form[controlId + "_Position"];
        if (string.IsNullOrEmpty(position))
        {
            // A rendered cell without a posted position aborts the whole conversion; ClickConvert
            // then rolls back.
            throw new ArgumentException(string.Format(Resources.Resource.SHOWPANEL_MSG_ERROR_POSITIONS_NOT_ON_GRID, HttpUtility.HtmlEncode(info.FullName), controlId));
        }
        float parsedPosition;
        int x = 10;
        int y = 10;
        // The position is split at the first ";", and a value without ";" makes Substring throw. A
        // posted "120;45" is written as PosX "130px" and PosY "55px", because both coordinates
        // start at 10.
        if (float.TryParse(position.Substring(0, position.IndexOf(";")), out parsedPosition))
        {
            x += Convert.ToInt32(parsedPosition);
        }
        if (float.TryParse(position.Substring(position.IndexOf(";") + 1), out parsedPosition))
        {
            y += Convert.ToInt32(parsedPosition);
        }
        string left = x + "px";
        string top = y + "px";
        hba.WriteText("PosX", left);
        hba.WriteText("PosY", top);

        // extend width of control to fit in columns in case of colspan
        int labelWidth;
        int colSpan;
        // A label that relied on ColSpan for its width gets that width stored explicitly, because
        // InsertLabel multiplies by ColSpan only when no LabelWidth is stored. For example, 50
        // with ColSpan 3 is stored as 150.
        if (EvalString(hba.ReadText("Type", string.Empty)).Trim().ToLower() == "label" && string.IsNullOrEmpty(hba.ReadText(@"\Style\LabelWidth", string.Empty)))
        {
            labelWidth = int.Parse(GetDefaultStyle(hba, "LabelWidth"));
            if (int.TryParse(hba.ReadText("ColSpan", "1"), out colSpan) && colSpan > 1)
            {
                hba.WriteText(@"\Style\LabelWidth", (labelWidth * colSpan).ToString());
            }
        }
    }

    /// <summary>
    /// Sets the type back to HTMLGrid and deletes Objects. The Grid folders were only copied during
    /// conversion, so the grid reappears as it was.
    /// </summary>
    protected void ClickUndoConvert(object sender, EventArgs e)
    {
        SecurityHelper.CheckRight("Panel_Edit", null);
        houseBaseAccess.WriteText("Type", TypeHtmlGrid);
        if (Directory.Exists(houseBaseAccess.HauseBasePath + ObjectsDirectory))
        {
            IOAccess.DirectoryDelete(houseBaseAccess.HauseBasePath + ObjectsDirectory, true);
        }
        Response.Redirect(Request.RawUrl, true);
    }

    /// <summary>
    /// Clears the temporary flag so that Save and Undo are hidden after the reload. Errors while
    /// doing so are ignored and the page reloads either way.
    /// </summary>
    protected void ClickSaveConvert(object sender, EventArgs e)
    {
        try
        {
            houseBaseAccess.WriteText("TemporaryConverted", false.ToString());
            IOAccess.FileDelete(houseBaseAccess.HauseBasePath + @"\TemporaryConverted.txt");
        }
        catch { }
        Response.Redirect(Request.RawUrl, true);
    }

    protected void ClickPrg(object sender, EventArgs e)
    {

    }
    #endregion

    protected void ClickEdit(object sender, EventArgs e)
    {
        // The current URL is passed URL-encoded as BackAds so the settings page can return to this
        // panel.
        Response.Redirect("../Panel/SetPanelSettings.aspx?panel=" + houseBaseAccess.EntryName + "&BackAds=" + Visi2Helper.UrlEncode(Request.Url.ToString()));
    }

    /// <summary>
    /// The programming button shows pressed with a red symbol in programming mode and white
    /// otherwise. The symbol URL is rebuilt after both properties are set.
    /// </summary>
    private void UpdateProgrammingButton()
    {
        ButtonProgrammingMode.Pressed = PrgMode.Value == "1";
        ButtonProgrammingMode.SymbolColor = PrgMode.Value == "1" ? "red" : "white";
        ButtonProgrammingMode.UpdateSymbolUrl();
    }

    #region *** Save hidden fields from popups ***
    /// <summary>
    /// Param1 holds entry names and Param2 and Param3 their X and Y values, all semicolon-separated
    /// and matched by index. With "a;b", "10px;-5px" and "20px;30px", b is stored at 0px, 30px
    /// because negatives are clamped to 0, and non-numeric values are stored as 0px.
    /// </summary>
    protected void ClickSavePosition(object sender, EventArgs e)
    {
        SecurityHelper.CheckRight("Panel_Prg", null);
        Regex seperatorRegex = new Regex(";");

        string[] parts = seperatorRegex.Split(Param1.Value);
        string[] positionsX = seperatorRegex.Split(Param2.Value);
        string[] positionsY = seperatorRegex.Split(Param3.Value);

        for (int i = 0; i < parts.Length; i++)
        {
            // Entries failing IsObjectEntryName or lacking a coordinate are skipped, so only
            // folders directly below Objects are written.
            if (IsObjectEntryName(parts[i]) && !string.IsNullOrEmpty(positionsX[i]) && !string.IsNullOrEmpty(positionsY[i]))
            {
                string id = parts[i];
                int posX;
                Int32.TryParse(positionsX[i].Replace("px", string.Empty), out posX);
                int posY;
                Int32.TryParse(positionsY[i].Replace("px", string.Empty), out posY);
                if (posX < 0) { posX = 0; }
                if (posY < 0) { posY = 0; }

                HouseBaseAccess hba = new HouseBaseAccess(houseBaseAccess.HauseBasePath + ObjectsDirectory + @"\" + id);

                hba.WriteText("PosX", posX + "px");
                hba.WriteText("PosY", posY + "px");
            }
        }
        RedirectInPrgMode();
    }

    /// <summary>
    /// Stores the new size from Param2 and Param3 under the width and height keys used for that
    /// control kind (ButtonWidth, LabelWidth, Width, FrameWidth or SliderWidth). The settings
    /// accessor points at the element's Style subfolder, so the keys are written there.
    /// </summary>
    protected void ClickSaveResize(object sender, EventArgs e)
    {
        SecurityHelper.CheckRight("Panel_Prg", null);
        if (!IsObjectEntryName(Param1.Value)) { return; }
        HouseBaseAccess hba = new HouseBaseAccess(houseBaseAccess.HauseBasePath + ObjectsDirectory + @"\" + Param1.Value + @"\Style\");
        HtmlControl htmlControl = (HtmlControl)Content.FindControl(Param1.Value);
        // The control kind is taken from the first child of the element div found by its entry
        // name in Content.
        if (htmlControl.Controls.Count > 0 && htmlControl.Controls[0] is UserControls_Button)
        {
            hba.WriteText("ButtonWidth", Param2.Value);
            hba.WriteText("ButtonHeight", Param3.Value);
            ((UserControls_Button)htmlControl.Controls[0]).Width = int.Parse(Param2.Value);
            ((UserControls_Button)htmlControl.Controls[0]).Height = int.Parse(Param3.Value);
            ((UserControls_Button)htmlControl.Controls[0]).SimpleMode = true;
        }
        else if (htmlControl.Controls.Count > 0 && htmlControl.Controls[0] is UserControls_Label)
        {
            hba.WriteText("LabelWidth", Param2.Value);
            hba.WriteText("LabelHeight", Param3.Value);
            ((UserControls_Label)htmlControl.Controls[0]).Width = int.Parse(Param2.Value);
            ((UserControls_Label)htmlControl.Controls[0]).Height = int.Parse(Param3.Value);
            ((UserControls_Label)htmlControl.Controls[0]).UpdateImageUrl();
        }
        else if (htmlControl.Controls.Count > 0 && htmlControl.Controls[0] is UserControls_RefreshPicture)
        {
            hba.WriteText("Width", Param2.Value);
            hba.WriteText("Height", Param3.Value);
            ((UserControls_RefreshPicture)htmlControl.Controls[0]).Width = int.Parse(Param2.Value);
            ((UserControls_RefreshPicture)htmlControl.Controls[0]).Height = int.Parse(Param3.Value);
            ((UserControls_RefreshPicture)htmlControl.Controls[0]).UpdateDimension();
        }
        else if (htmlControl.Controls.Count > 0 && htmlControl.Controls[0] is UserControls_CameraPicture)
        {
            hba.WriteText("Width", Param2.Value);
            hba.WriteText("Height", Param3.Value);
            ((UserControls_CameraPicture)htmlControl.Controls[0]).Width = int.Parse(Param2.Value);
            ((UserControls_CameraPicture)htmlControl.Controls[0]).Height = int.Parse(Param3.Value);
            ((UserControls_CameraPicture)htmlControl.Controls[0]).UpdateDimension();
        }
        else if (htmlControl.Controls.Count > 0 && htmlControl.Controls[0] is UserControls_Frame)
        {
            hba.WriteText("FrameWidth", Param2.Value);
            hba.WriteText("FrameHeight", Param3.Value);
            ((UserControls_Frame)htmlControl.Controls[0]).Width = int.Parse(Param2.Value);
            ((UserControls_Frame)htmlControl.Controls[0]).Height = int.Parse(Param3.Value);
            ((UserControls_Frame)htmlControl.Controls[0]).UpdateIFrame();
        }
        else if (htmlControl.Controls.Count > 0 && htmlControl.Controls[0] is UserControls_Keypad)
        {
            hba.WriteText("Width", Param2.Value);
            hba.WriteText("Height", Param3.Value);
            ((UserControls_Keypad)htmlControl.Controls[0]).UpdateDimension();
        }
        else if (htmlControl.Controls.Count > 0 && htmlControl.Controls[0] is UserControls_Slider)
        {
            UserControls_Slider s = (UserControls_Slider)htmlControl.Controls[0];
            hba.WriteText("SliderWidth", Param2.Value);
            hba.WriteText("SliderHeight", Param3.Value);
            s.Width = int.Parse(Param2.Value);
            s.Height = int.Parse(Param3.Value);

            // Resizing can flip a slider's orientation: a vertical slider made wider than tall
            // becomes "leftright", and a horizontal one made taller than wide becomes "topdown".
            // For example, 300 by 50 on a vertical slider gives "leftright". Alignment is stored
            // in the element folder, not in Style.
            if (s.Width > s.Height && s.Vertical || s.Height > s.Width && !s.Vertical)
            {
                HouseBaseAccess hbaUpdate = new HouseBaseAccess(houseBaseAccess.HauseBasePath + ObjectsDirectory + @"\" + Param1.Value);
                if (s.Vertical)
                {
                    s.Alignment = "leftright";
                    hbaUpdate.WriteText("Alignment", "leftright");
                }
                else
                {
                    s.Alignment = "topdown";
                    hbaUpdate.WriteText("Alignment", "topdown");
                }
            }
            
            s.UpdateImageUrl();
        }
        RedirectInPrgMode();
    }

    protected void ClickEditElement(object sender, EventArgs e)
    {
        if (!IsObjectEntryName(Param1.Value)) { return; }
        // EasyMode in the element folder selects the assisted editor in a 1220 by 620 popup.
        // Otherwise the browser navigates to EditItem.aspx for the element.
        bool assisted = (new HouseBaseAccess(Path.Combine(houseBaseAccess.HauseBasePath, TypeObjects, Param1.Value))).ReadBooleanText("EasyMode", "false");

        if (assisted)
        {
            int width = 1220;
            int height = 620;
            var assistedScript = "showMainPopUp('PopUpAssistedPanelEdit.aspx?BackAds=ShowPanel.aspx?Panel=" + Request.QueryString["Panel"] + "&Panel=" + Request.QueryString["Panel"] + "&guid=" + Param1.Value + "'," + width + "," + height + ",null,0);";

            ClientScript.RegisterStartupScript(GetType(), "EditAssisted", assistedScript, true);

            return;
        }

        string url = Page.ResolveUrl("EditItem.aspx?ObjectType=" + TypeObjects + "&Panel=" + Request.QueryString["Panel"] + "&guid=" + Param1.Value);
        ClientScript.RegisterStartupScript(GetType(), string.Empty, ScriptHelper.GetScript("this.location.href = '" + url + " ';"));
    }

    /// <summary>
    /// Creates a fresh GUID for the element to be created and opens the new-element popup at the X
    /// and Y given in Param2 and Param3. No folder is created here.
    /// </summary>
    protected void ClickNewElement(object sender, EventArgs e)
    {
        // create a new guid
        Guid guidTemp = System.Guid.NewGuid();
        string guid = guidTemp.ToString();

        int width = 500;
        int height = 600;
        string script = "showMainPopUp('PopUpNewPanelElement.aspx?BackAds=ShowPanel.aspx?Panel=" + Request.QueryString["Panel"] + "&Panel=" + Request.QueryString["Panel"] + "&guid=" + guid + "&x=" + Param2.Value + "&y= " + Param3.Value + "', " + width + ", " + height + " );";

        ClientScript.RegisterStartupScript(GetType(), "createNew", script, true);
    }
    #endregion

    #region *** Copy/Paste objects ***

    private void InitManipulateButtons()
    {
        // The clipboard is a folder per MMI, keyed by visi2Helper.Panel rather than by the shown
        // panel, so items cut on one panel can be pasted on another. Paste shows only in
        // programming mode when the clipboard has subfolders.
        string sourceDir = Path.Combine(Visi2Helper.HouseBasePath, "Sensors\\MMIs\\" + visi2Helper.Panel + "\\Clipboard");
        bool visible = PrgMode.Value == "1" && Directory.Exists(sourceDir) && Directory.GetDirectories(sourceDir).Length > 0;
        DivButtonPaste.Visible = visible;
    }

    protected void ClickCopyElements(object sender, EventArgs e)
    {
        CutCopyElements(CutCopyDelete.Copy);
    }

    protected void ClickCutElements(object sender, EventArgs e)
    {
        CutCopyElements(CutCopyDelete.Cut);
    }

    protected void ClickDeleteElements(object sender, EventArgs e)
    {
        CutCopyElements(CutCopyDelete.Delete);
    }

    /// <summary>
    /// The clipboard is emptied at the start of every call, including Delete, so it only ever holds
    /// the latest selection. Copy stores each folder under a new GUID so a paste never clashes with
    /// the original; Cut moves the folder under its own name.
    /// </summary>
    private void CutCopyElements(CutCopyDelete cutCopyDelete)
    {
        SecurityHelper.CheckRight("Panel_Prg", null);
        Regex seperatorRegex = new Regex(";");

        string[] targetDirs = seperatorRegex.Split(Param1.Value);

        string destDir = Path.Combine(Visi2Helper.HouseBasePath, "Sensors\\MMIs\\" + visi2Helper.Panel + "\\Clipboard");

        if (Directory.Exists(destDir))
        {
            IOAccess.DirectoryDelete(destDir, true);
        }
        IOAccess.DirectoryCreate(destDir);

        foreach (string targetDir in targetDirs)
        {
            if (IsObjectEntryName(targetDir))
            {
                string sourceDir = Path.Combine(houseBaseAccess.HauseBasePath + ObjectsDirectory, targetDir);
                switch (cutCopyDelete)
                {
                    case CutCopyDelete.Copy:
                        Visi2Helper.CopyFolder(sourceDir, Path.Combine(destDir, Guid.NewGuid().ToString()));
                        break;
                    case CutCopyDelete.Cut:
                        IOAccess.DirectoryMove(sourceDir, Path.Combine(destDir, targetDir));
                        // Cut and Delete also drop the element from the page built in this
                        // request. No redirect follows, and the paste button is refreshed by the
                        // final call.
                        this.RemoveControlById(targetDir);
                        break;
                    case CutCopyDelete.Delete:
                        IOAccess.DirectoryDelete(sourceDir, true);
                        this.RemoveControlById(targetDir);
                        break;
                }
            }
        }

        InitManipulateButtons();
    }

    /// <summary>
    /// Shifts all clipboard items together so that their leftmost edge lands at x 10 and their
    /// topmost edge at y Param1 plus 10, then moves the folders into Objects under their own names.
    /// Items at (200,150) and (260,180) with Param1 "40px" get xmove -190 and ymove -100, ending at
    /// (10,50) and (70,80).
    /// </summary>
    protected void ClickPasteElements(object sender, EventArgs e)
    {
        SecurityHelper.CheckRight("Panel_Prg", null);
        string sourceDir = Path.Combine(Visi2Helper.HouseBasePath, "Sensors\\MMIs\\" + visi2Helper.Panel + "\\Clipboard");
        if (!Directory.Exists(sourceDir)) { return; }
        string destinationDir = houseBaseAccess.HauseBasePath + ObjectsDirectory;

        int minY = Int32.MaxValue;
        int minX = Int32.MaxValue;

        foreach (string dir in Directory.GetDirectories(sourceDir))
        {
            var hba = new HouseBaseAccess(dir);
            int x;
            int y;
            // Missing or non-numeric positions count as 0 when finding the top-left corner.
            Int32.TryParse(hba.ReadText("PosX", "0px").Replace("px", string.Empty), out x);
            Int32.TryParse(hba.ReadText("PosY", "0px").Replace("px", string.Empty), out y);
            if (x < minX)
            {
                minX = x;
            }

            if (y < minY)
            {
                minY = y;
            }
        }

        int movedX;
        Int32.TryParse(Param1.Value.Replace("px", string.Empty), out movedX);

        int xmove = 10 - minX;
        int ymove = movedX + 10 - minY;

        foreach (string dir in Directory.GetDirectories(sourceDir))
        {
            var hba = new HouseBaseAccess(dir);
            int x;
            Int32.TryParse(hba.ReadText("PosX", "0px").Replace("px", string.Empty), out x);
            hba.WriteText("PosX", (x + xmove) + "px");
            int y;
            Int32.TryParse(hba.ReadText("PosY", "0px").Replace("px", string.Empty), out y);
            hba.WriteText("PosY", (y + ymove) + "px");
        }

        // Moving the folders leaves the clipboard empty, so the paste button disappears after the
        // next InitManipulateButtons call.
        foreach (string dir in Directory.GetDirectories(sourceDir))
        {
            string destDir = Path.Combine(destinationDir, Path.GetFileName(dir));
            IOAccess.DirectoryMove(dir, destDir);
        }

        InitManipulateButtons();

        RedirectInPrgMode();
    }

    #endregion

    #region *** ButtonTypeHtmlGrid_Click ***
    protected void ButtonTypeHtmlGrid_Click(object sender, EventArgs e)
    {
        ClickButton(sender, GridDirectory);
    }
    #endregion

    #region *** ButtonTypeObject_Click ***
    protected void ButtonTypeObject_Click(object sender, EventArgs e)
    {
        ClickButton(sender, ObjectsDirectory);
    }
    #endregion
    #region *** ClickButton ***
    /// <summary>
    /// The element folder is named by the ID of the control two levels above the sender, which is
    /// the grid cell or the object div. The PrgClick script runs first. Its error text stops the
    /// handling with an alert; otherwise a link is opened on the client, or a phone number
    /// redirects to a tel: address.
    /// </summary>
    private void ClickButton(object sender, string dir)
    {
        string id = (((Control)sender).Parent).Parent.ID;
        HouseBaseAccess hba = new HouseBaseAccess(houseBaseAccess.HauseBasePath + dir + @"\" + id);
        string error = RunScript(hba, "PrgClick");
        if (!string.IsNullOrWhiteSpace(error))
        {
            ScriptManager.RegisterStartupScript(Page, GetType(), "alert", "altavioAlert(\"" + Visi2Helper.UrlEncode(Resources.Resource.MSG_ERR_ERROR_EXECUTING_SCRIPT) + " " + Visi2Helper.UrlEncode(error) + "\");", true);
            return;
        }
        string link = EvalString(hba.ReadText("LinkClick", string.Empty));
        if (!string.IsNullOrEmpty(link) && link.Trim() != string.Empty)
        {
            string script = "linkOnClick('" + link + "');";
            ScriptManager.RegisterStartupScript(Page, GetType(), "linkOnClick", script, true);
            return;
        }
        string call = EvalString(hba.ReadText("CallPhoneNr", string.Empty));
        if (!string.IsNullOrEmpty(call) && call.Trim() != string.Empty)
        {
            Response.Redirect("Tel:" + call);
        }
        AutoRefreshAfterControlClicked();
    }

    private void AutoRefreshAfterControlClicked()
    {
        // Registers a client call only outside programming mode and when click refreshes are
        // configured. The delay passed is a fixed 100; the configured interval and count reach the
        // client through setPanelParams in Page_Load.
        if (PrgMode.Value == "0" && panelNumberOfClickRefreshs > 0 && panelClickRefreshInMs > 0)
        {
            string script = "clickPostBackInMs(100)";
            ScriptManager.RegisterStartupScript(this, GetType(), "clickPostBackInMs", script, true);
        }
    }

    #endregion

    #region *** SliderTypeObject_Click ***
    protected void SliderTypeObject_Click(object sender, EventArgs e)
    {
        ClickSlider(sender, ObjectsDirectory);
    }
    #endregion

    #region *** ClickSlider ***
    /// <summary>
    /// The slider itself is the sender, so its parent div's ID names the folder. The current
    /// ActualVal is passed as the script value to SliderClick.
    /// </summary>
    private void ClickSlider(object sender, string dir)
    {
        UserControls_Slider slider = (UserControls_Slider)sender;
        string id = ((Control)sender).Parent.ID;
        HouseBaseAccess hba = new HouseBaseAccess(houseBaseAccess.HauseBasePath + dir + @"\" + id);
        string error = RunScript(hba, "SliderClick", null, slider.ActualVal);
        if (!string.IsNullOrWhiteSpace(error))
        {
            ScriptManager.RegisterStartupScript(Page, GetType(), "alert", "altavioAlert(\"" + Visi2Helper.UrlEncode(Resources.Resource.MSG_ERR_ERROR_EXECUTING_SCRIPT) + " " + Visi2Helper.UrlEncode(error) + "\");", true);
            return;
        }
        AutoRefreshAfterControlClicked();
    }

    /// <summary>
    /// An explicit ZIndex is used when it is a non-negative whole number, and any other non-empty
    /// text becomes 0; so "7" gives ";z-index:7" and "-3" gives ";z-index:0". Without one,
    /// pictures, cameras and frames get 1 and everything else 2, keeping buttons and labels above
    /// them.
    /// </summary>
    private static string GetZIndexString(UserControl userControl, HouseBaseAccess hba)
    {
        string zindex = null;
        string zString = hba.ReadText(@"\Style\ZIndex", string.Empty);
        if (!string.IsNullOrEmpty(zString))
        {
            int z;
            if ((!Int32.TryParse(zString, out z)) || (z < 0))
            {
                zString = "0";
            }
            zindex = ";z-index:" + zString;
        }

        if (string.IsNullOrEmpty(zindex))
        {
            if (userControl is UserControls_RefreshPicture || userControl is UserControls_CameraPicture || userControl is UserControls_Frame)
            {
                zindex = ";z-index:1";

            }
            else
            {
                zindex = ";z-index:2";
            }
        }

        return zindex;
    }
    #endregion

    #region *** RemoveControlById ***
    /// <summary>
    /// Only the direct children of ContentWithinUpdatePanel and Content are searched, and the last
    /// match in each is removed. The picture container is not searched.
    /// </summary>
    private void RemoveControlById(string clientId)
    {
        Control control = null;
        foreach (Control testControl in this.ContentWithinUpdatePanel.Controls)
        {
            if (testControl.ClientID == clientId)
                control = testControl;
        }
        if (control != null)
        {
            this.ContentWithinUpdatePanel.Controls.Remove(control);
        }

        control = null;
        foreach (Control testControl in this.Content.Controls)
        {
            if (testControl.ClientID == clientId)
                control = testControl;
        }
        if (control != null)
        {
            this.Content.Controls.Remove(control);
        }
    }
    #endregion

    protected void AutoPostBack_OnTick(Object sender, EventArgs e)
    {
        // The hash rebuilt by InitObject in this request differs from the posted one when any
        // element's active state changed. Only then is the picture region refreshed and the stored
        // hash replaced.
        if (_currentPicIsActiveHash != HiddenFieldPicHash.Value)
        {
            UpdatePanelPic.Update();
            HiddenFieldPicHash.Value = _currentPicIsActiveHash;
        }
    }
    #endregion
    #endregion

    #region ** Eval Functions
    /// <summary>
    /// Each Eval helper passes the script together with the current P1 to P9 values, so it must run
    /// after InitP1ToP9 has copied the query values.
    /// </summary>
    private bool EvalBool(string script)
    {
        return ScriptRunnerWrapper.EvalBool(script, null, double.MinValue, P1.Value, P2.Value, P3.Value, P4.Value, P5.Value, P6.Value, P7.Value, P8.Value, P9.Value);
    }

    private int EvalInt(string script)
    {
        return ScriptRunnerWrapper.EvalInt(script, null, double.MinValue, P1.Value, P2.Value, P3.Value, P4.Value, P5.Value, P6.Value, P7.Value, P8.Value, P9.Value);
    }

    private float EvalFloat(string script)
    {
        return ScriptRunnerWrapper.EvalFloat(script, null, double.MinValue, P1.Value, P2.Value, P3.Value, P4.Value, P5.Value, P6.Value, P7.Value, P8.Value, P9.Value);
    }

    private string EvalString(string script)
    {
        return ScriptRunnerWrapper.EvalString(script, null, double.MinValue, P1.Value, P2.Value, P3.Value, P4.Value, P5.Value, P6.Value, P7.Value, P8.Value, P9.Value);
    }
    #endregion
    #region ** Run Script Function
    /// <summary>
    /// Runs the script stored under the given attribute of the element folder with the P1 to P9
    /// values. Callers treat a non-blank return as error text.
    /// </summary>
    private string RunScript(HouseBaseAccess hba, string attribute, string text = null, double value = double.MinValue)
    {
        return ScriptRunnerWrapper.RunScript(new HBNode(hba.HauseBasePath), attribute, null, text, value, P1.Value, P2.Value, P3.Value, P4.Value, P5.Value, P6.Value, P7.Value, P8.Value, P9.Value);
    }

    #endregion

    // redirect to panel in designer mode (prgMode = 1)
    private void RedirectInPrgMode()
    {
        // Only Panel and PrgMode=1 are carried over, so other query values such as P1 to P9 or
        // HideButtons are dropped. Page_Load honours PrgMode only for users with Panel_Prg.
        Response.Redirect("ShowPanel.aspx?Panel=" + Request.QueryString["Panel"] + "&PrgMode=1", true);
    }

    // an object entry is a single folder directly below the objects directory
    private static bool IsObjectEntryName(string id)
    {
        // Rejects empty names, "." and "..", and any name containing a character invalid in file
        // names, which includes both path separators. A name such as "..\Grid" is therefore
        // refused, and combined paths stay directly below Objects.
        if (string.IsNullOrEmpty(id) || id == "." || id == "..")
        {
            return false;
        }
        return id.IndexOfAny(Path.GetInvalidFileNameChars()) < 0;
    }
}
