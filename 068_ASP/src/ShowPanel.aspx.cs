using System;
using System.Collections;
using System.Collections.Generic;
using System.IO;
using System.Web;
using System.Web.Security;
using System.Web.SessionState;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using InterfacesAndClasses;
using System.Text;
using System.Text.RegularExpressions;

/// <summary>
/// Shows a panel with the default behaviour.
/// </summary>
public partial class Panels_Computer_Panel_ShowPanel : Visi2PageBase, IRequiresSessionState
{
    public const string TypeHtmlGrid = "HTMLGrid";
    public const string TypeObjects = "Objects";
    public const string GridDirectory = @"\Grid";
    public const string ObjectsDirectory = @"\Objects";

    /// <summary>
    /// Operations on the selected panel elements.
    /// </summary>
    private enum ClipboardAction
    {
        Cut = 0,
        Copy = 1,
        Delete = 2
    }

    protected Visi2Helper visi2Helper;
    protected ScriptRunner scriptRunner;
    protected HouseBaseAccess houseBaseAccess;
    protected string panelname = string.Empty;
    protected Hashtable defaultValues = new Hashtable();
    protected Hashtable houseBaseToControlId = new Hashtable();
    private StringBuilder sb = new StringBuilder();
    private string panelType = string.Empty;
    private ArrayList objList = new ArrayList();
    private int refreshsForManualUpdate = 10000;
    private int refreshSpeedInMillis = 1000;
    private string picHash = string.Empty;

	protected void Page_Load(object sender, EventArgs e)
    {
        Visi2Helper.SetLastAccessed(Page, Session);

        visi2Helper = new Visi2Helper(Request);

        panelname = Request.QueryString["Panel"];

        SecurityHelper.CheckRight("DisplayPanel", panelname);

        string houseBasePanel = Visi2Helper.HouseBasePath + @"\Panels\" + panelname;

        if (!Directory.Exists(houseBasePanel))
        {
            HideAllButTheThreeMainButtons();

            Content.Attributes["style"] = "width:100%; height:100%";

            Content.InnerHtml = "<div style=\"position:absolute; width:100%; height:100%; top:0px; bottom:0px; background-color:DarkRed\">" +
                "<span style=\"vertical-align:middle; text-align:center; font-family:'Impact', 'Helvetica Neue Condensed', 'Arial Narrow', Arial, Helvetica, sans-serif; font-size:48px; color:White\">" +
                "The panel &quot;" + HttpUtility.HtmlEncode(panelname) + "&quot; does not exist!" +
                "<br>" +
                "&quot;" + HttpUtility.HtmlEncode(houseBasePanel) + "&quot; is an invalid path to the AltaVio HouseBase panel files.<br />" +
                "</span>" +
                "</div>";

            if (!String.IsNullOrEmpty(Request.QueryString["editPanel"]) && Boolean.Parse(Request.QueryString["editPanel"]))
            {
                Content.InnerHtml += "<br /><a href=\"javascript:window.close();\">Close</a>";
                return;
            }

            Content.InnerHtml += "<br /><a href=\"javascript:history.back();\">Back</a>";

            return;
        }

        houseBaseAccess = new HouseBaseAccess(houseBasePanel);


        int bricksWidth;

        if(!Int32.TryParse(houseBaseAccess.ReadText(HouseBaseAccess.WIDTH_KEY, visi2Helper.GetPanelParameter("Width", "10")), out bricksWidth)) {
            bricksWidth = 5;
        }

        int bricksHeight;

        if (!Int32.TryParse(houseBaseAccess.ReadText(HouseBaseAccess.HEIGHT_KEY, visi2Helper.GetPanelParameter("Height", "10")), out bricksHeight))
        {
            bricksHeight = 5;
        }


        String onLoad = String.Format("AdjustAll({0}, {1});", bricksWidth, bricksHeight);

        PageBody.Attributes["onload"] = onLoad;
        PageBody.Attributes["onresize"] = "AdjustAll();";
        PageBody.Attributes["style"] = "width:100%; height:100%";

        SetPositionResizeFields();
        InitScriptRunner();
        InitHouseBasePaths();
        
        if (!IsPostBack && !String.IsNullOrEmpty(Request.QueryString["prg"]) && Request.QueryString["prg"] == "1" && SecurityHelper.HasRight("EditPanel", null))
        {
            PrgMode.Value = "1";
        }

        SetHiddenFieldPicHash();
        InitPanel();
        InitAutoUpdateFields();
        SetPasteVisibility();

        if (String.IsNullOrEmpty(HiddenFieldPicHash.Value)) {
            HiddenFieldPicHash.Value = picHash;
        }
    }

    /// <summary>
    /// Initializes position and resize related fields by setting its values out of
    /// the request's query string.
    /// </summary>
    private void SetPositionResizeFields()
    {
        if (!String.IsNullOrEmpty(Request.QueryString["P1"]))
        {
            ExtraParam1.Value = Request.QueryString["P1"];
        }

        if (!String.IsNullOrEmpty(Request.QueryString["P2"]))
        {
            ExtraParam2.Value = Request.QueryString["P2"];
        }

        if (!String.IsNullOrEmpty(Request.QueryString["P3"]))
        {
            ExtraParam3.Value = Request.QueryString["P3"];
        }

        if (!String.IsNullOrEmpty(Request.QueryString["P4"]))
        {
            ExtraParam4.Value = Request.QueryString["P4"];
        }

        if (!String.IsNullOrEmpty(Request.QueryString["P5"]))
        {
            ExtraParam5.Value = Request.QueryString["P5"];
        }

        if (!String.IsNullOrEmpty(Request.QueryString["P6"]))
        {
            ExtraParam6.Value = Request.QueryString["P6"];
        }

        if (!String.IsNullOrEmpty(Request.QueryString["P7"]))
        {
            ExtraParam7.Value = Request.QueryString["P7"];
        }

        if (!String.IsNullOrEmpty(Request.QueryString["P8"]))
        {
            ExtraParam8.Value = Request.QueryString["P8"];
        }

        if (!String.IsNullOrEmpty(Request.QueryString["P9"]))
        {
            ExtraParam9.Value = Request.QueryString["P9"];
        }
    }

    /// <summary>
    /// Initializes the panel.
    /// </summary>
    protected void InitPanel()
    {
        try
        {
            InitBackground();

            //read panelname
            string panelName = houseBaseAccess.ReadText(HouseBaseAccess.POSITION_KEY, String.Empty);

            //evaluate panelname
            panelName = visi2Helper.GetLocalizedText(panelName);

            //read panel type
            panelType = houseBaseAccess.ReadText(HouseBaseAccess.TYPE_KEY, String.Empty).Trim().ToLower();

            //set label
            PanelName.Text = panelName;

            if (panelType == TypeHtmlGrid.ToLower())
            {
                DivButtonProgrammingMode.Attributes["style"] = "display:none;";
                DivButtonEditPanel.Attributes["style"] = "display:none;";
                DivButtonSaveConvert.Attributes["style"] = "display:none;";
                DivButtonUndoConvert.Attributes["style"] = "display:none;";

                sb.Append("ApplyMask();");
                Get_Generated_drag_drop_javascript();
                sb.Append("FinishMask();");

                if (!this.IsPostBack)
                {
                    ScriptManager.RegisterStartupScript(Page, this.GetType(), "InitDragAndDrop", sb.ToString(), true);
                }
            }
            else
            {
                DivButtonConvert.Attributes["style"] = "display:none;";
                bool ready;
                if (Boolean.TryParse(houseBaseAccess.ReadText(HouseBaseAccess.AUTOCONVERT_KEY, "False"), out ready)) {
                    if (!ready) {
                        DivButtonSaveConvert.Attributes["style"] = "display:none;";
                        DivButtonUndoConvert.Attributes["style"] = "display:none;";
                    }
                }

                EvalAndShowObjects();  /* Show the freely positioned objects of the panel */
            }

            if (!String.IsNullOrEmpty(Request.QueryString["editPanel"]) && Boolean.Parse(Request.QueryString["editPanel"]))
            {
                HideAllButTheThreeMainButtons();
            }

            if (!SecurityHelper.HasRight("EditPanel", null))
            {
                DivButtonProgrammingMode.Attributes["style"] = "display:none;";
                DivButtonCutCopyDelete.Attributes["style"] = "display:none;";
                DivButtonPaste.Attributes["style"] = "display:none;";
            }

            if (!SecurityHelper.HasRight("CreatePanel", null))
            {
                DivButtonEditPanel.Attributes["style"] = "display:none;";
                DivButtonConvert.Attributes["style"] = "display:none;";
                DivButtonUndoConvert.Attributes["style"] = "display:none;";
                DivButtonSaveConvert.Attributes["style"] = "display:none;";
            }
        }
        catch (Exception caughtException)
        {
            throw caughtException;
        }
    }

    /// <summary>
    /// Initializes the background image if there is any to set.
    /// Otherwise the standalone background is initialized.
    /// </summary>
    private void InitBackground()
    {
        string pathToBackgroundImage = string.Empty;
            
        /* Check for different image formats (.jpg and .png supported) */
        if (File.Exists(houseBaseAccess.HauseBasePath + @"\backgroundimage.jpg"))
        {
            pathToBackgroundImage = houseBaseAccess.HauseBasePath + @"\backgroundimage.jpg";
        }
        else if (File.Exists(houseBaseAccess.HauseBasePath + @"\backgroundimage.png"))
        {
            pathToBackgroundImage = houseBaseAccess.HauseBasePath + @"\backgroundimage.png";
        }

        if (!String.IsNullOrEmpty(pathToBackgroundImage))
        {
            PageBody.Attributes["style"] = "background-image: url(../Background.aspx?p=" + Visi2Helper.UrlEncode(pathToBackgroundImage) + ");";
            return;
        }

        visi2Helper.InitBackgroundIfStandalone(Request, Page, Server, PageBody, PageDiv, false, null, null);
    }

    /// <summary>
    /// Initializes all automatic refresh fields:
    ///     - NumberOfRemainingRefreshs
    ///     - AutoPostBack
    /// </summary>
    private void InitAutoUpdateFields()
    {
        //read refreshs for manual updates
        Int32.TryParse(houseBaseAccess.ReadText("refreshsformanualupdate", "10"), out refreshsForManualUpdate);

        //ReadServerRefreshTimes
        Int32.TryParse(houseBaseAccess.ReadText("refreshspeedinmillis", "1000"), out refreshSpeedInMillis);

        if (PrgMode.Value == "1")
        {
            AutoPostBack.Enabled = false;
            NumberOfRemainingRefreshs.Value = "0";
        }
        else
        {
            int NumberOfRemainingAutoUpdateRefreshs = Int32.Parse(NumberOfRemainingRefreshs.Value);

            if (NumberOfRemainingAutoUpdateRefreshs > 0)
            {
                NumberOfRemainingRefreshs.Value = (NumberOfRemainingAutoUpdateRefreshs - 1) + String.Empty;

                //refresh one time with big speed
                AutoPostBack.Interval = refreshSpeedInMillis;
                AutoPostBack.Enabled = true;
            }
            else if(refreshsForManualUpdate > 0)
            {
                // minimum speed
                AutoPostBack.Interval = refreshsForManualUpdate * refreshSpeedInMillis;
                AutoPostBack.Enabled = true;
            }else{
                AutoPostBack.Enabled = false;
            }
        }
    }

    /// <summary>
    /// Hides all additional buttons of the controlpanel, which are visible in edit mode.
    /// </summary>
    private void HideAllButTheThreeMainButtons()
    {
        DivButtonConvert.Attributes["style"] = "display:none;";
        DivButtonUndoConvert.Attributes["style"] = "display:none;";
        DivButtonSaveConvert.Attributes["style"] = "display:none;";
        DivButtonProgrammingMode.Attributes["style"] = "display:none;";
        DivButtonEditPanel.Attributes["style"] = "display:none;";
        DivButtonCutCopyDelete.Attributes["style"] = "display:none;";
        DivButtonPaste.Attributes["style"] = "display:none;";
    }

    #region JS & UI Manipulation

    /// <summary>
    /// Builds the html grid of the panel and collects the drag and drop javascript.
    /// </summary>
    private void Get_Generated_drag_drop_javascript()
    {
        //generate html grid panel
        HtmlTable tab1 = new HtmlTable();
        tab1.ID = "MainTable";
        tab1.Border = 0;

        //insert into placeholder page
        Content.Controls.Add(tab1);

        tab1.CellPadding = Int16.Parse(houseBaseAccess.ReadText("cellpadding", "0"));
        tab1.CellSpacing = Int16.Parse(houseBaseAccess.ReadText("cellspacing", "0"));

        //get width and height of panel
        int panelWidth = int.Parse(houseBaseAccess.ReadText(HouseBaseAccess.WIDTH_KEY, "1"));
        int panelHeight = int.Parse(houseBaseAccess.ReadText(HouseBaseAccess.HEIGHT_KEY, "1"));

        //create rows
        for (int row = 1; row <= panelHeight; row++)
        {
            HtmlTableRow tabRow = new HtmlTableRow();
            tab1.Controls.Add(tabRow);

            //create columns
            for (int col = 1; col <= panelWidth; col++)
            {
                HtmlTableCell tabCell = new HtmlTableCell();
                tabRow.Controls.Add(tabCell);

                //create HouseBaseAccess object
                HouseBaseAccess controlHouseBaseAccess = new HouseBaseAccess(houseBaseAccess.HauseBasePath + GridDirectory + @"\" + row.ToString() + "_" + col.ToString());

                //set cell id for possible drag and drop operations
                tabCell.ID = row.ToString() + "_" + col.ToString();

                if (!Visi2Helper.HbaConvertToBool(scriptRunner, controlHouseBaseAccess.ReadText(HouseBaseAccess.ENABLED_KEY, "True")))
                {
                    ShowButtonEditSlot(controlHouseBaseAccess, tabCell, col, row);
                }
                else
                {
                    //init control
                    UserControl obj = null;

                    //get controltype
                    string control = (string)scriptRunner.EvalLT(controlHouseBaseAccess.ReadText(HouseBaseAccess.CONTROLTYPE_KEY, string.Empty).Trim().ToLower());

                    // Insert control - when unknown, insert an empty slot
                    switch (control) {
                        case "button":
                            obj = CreateButton(controlHouseBaseAccess, tabCell);
                            break;
                        case "label":
                            obj = CreateLabel(controlHouseBaseAccess, tabCell);
                            break;
                        case "camerapicture":
                            obj = CreateCameraPicture(controlHouseBaseAccess, tabCell);
                            break;
                        case "refreshpicture":
                            obj = CreateRefreshPicture(controlHouseBaseAccess, tabCell);
                            break;
                        case "frame":
                            obj = CreateFrame(controlHouseBaseAccess, tabCell);
                            break;
                        case "keypad":
                            obj = CreateKeypad(controlHouseBaseAccess, tabCell);
                            break;
                        default:
                            ShowButtonEditSlot(controlHouseBaseAccess, tabCell, col, row);
                            break;
                    }

                    if (obj != null)
                    {
                        string tdContentClientID = obj.ClientID;

                        if (obj is UserControls_Button)
                        {
                            tdContentClientID = ((UserControls_Button)obj).GetImageButton().ClientID;
                        }

                        if (obj is UserControls_Label)
                        {
                            tdContentClientID += "_td_Content";
                        }
                        else if (obj is UserControls_RefreshPicture)
                        {
                            tdContentClientID += "_imgTdPic";
                        }
                        else if (obj is UserControls_CameraPicture)
                        {
                            tdContentClientID += "_camPic";
                        }
                        else if (obj is UserControls_Keypad)
                        {
                            tdContentClientID += "_table";
                        }

                        HiddenField HiddenFieldNewValue = new HiddenField();
                        HiddenFieldNewValue.ID = obj.ClientID + "_HiddenField";

                        tabCell.Controls.Add(HiddenFieldNewValue);


                        sb.Append("addDependingPairOfIds('" + HiddenFieldNewValue.ID + "', '" + tdContentClientID + "');");

                        houseBaseToControlId.Add(controlHouseBaseAccess.EntryName, obj.ClientID);
                    }

                    //skip the columns covered by the col span
                    if (tabCell.ColSpan > 1)
                    {
                        col = col + tabCell.ColSpan - 1;
                    }
                }
            }
        }
    }

    /// <summary>
    /// Creates the button.
    /// </summary>
    /// <param name = "controlHouseBaseAccess">The house base access.</param>
    /// <param name = "tabCell">The table cell.</param>
    private UserControl CreateButton(HouseBaseAccess controlHouseBaseAccess, HtmlTableCell tabCell)
    {
        //store colspan
        tabCell.ColSpan = int.Parse(controlHouseBaseAccess.ReadText(HouseBaseAccess.COLSPAN_KEY, "1"));
        tabCell.RowSpan = int.Parse(controlHouseBaseAccess.ReadText(HouseBaseAccess.ROWSPAN_KEY, "1"));

        UserControl button = ShowButton(controlHouseBaseAccess, tabCell);
        return button;
    }

    /// <summary>
    /// Creates the label.
    /// </summary>
    /// <param name = "controlHouseBaseAccess">The house base access.</param>
    /// <param name = "tabCell">The table cell.</param>
    private UserControl CreateLabel(HouseBaseAccess controlHouseBaseAccess, HtmlTableCell tabCell)
    {
        //store colspan
        tabCell.ColSpan = int.Parse(controlHouseBaseAccess.ReadText(HouseBaseAccess.COLSPAN_KEY, "1"));
        tabCell.RowSpan = int.Parse(controlHouseBaseAccess.ReadText(HouseBaseAccess.ROWSPAN_KEY, "1"));

        UserControl label = ShowLabel(controlHouseBaseAccess, tabCell);
        return label;
    }

    /// <summary>
    /// Creates the picture.
    /// </summary>
    /// <param name = "controlHouseBaseAccess">The house base access.</param>
    /// <param name = "tabCell">The table cell.</param>
    private UserControl CreateCameraPicture(HouseBaseAccess controlHouseBaseAccess, HtmlTableCell tabCell)
    {
        //store colspan
        tabCell.ColSpan = int.Parse(controlHouseBaseAccess.ReadText(HouseBaseAccess.COLSPAN_KEY, "1"));
        tabCell.RowSpan = int.Parse(controlHouseBaseAccess.ReadText(HouseBaseAccess.ROWSPAN_KEY, "1"));

        UserControl picture = ShowCameraPicture(controlHouseBaseAccess, tabCell);
        return picture;
    }

    /// <summary>
    /// Creates the refresh picture.
    /// </summary>
    /// <param name = "controlHouseBaseAccess">The house base access.</param>
    /// <param name = "tabCell">The table cell.</param>
    private UserControl CreateRefreshPicture(HouseBaseAccess controlHouseBaseAccess, HtmlTableCell tabCell)
    {
        //store colspan
        tabCell.ColSpan = int.Parse(controlHouseBaseAccess.ReadText(HouseBaseAccess.COLSPAN_KEY, "1"));
        tabCell.RowSpan = int.Parse(controlHouseBaseAccess.ReadText(HouseBaseAccess.ROWSPAN_KEY, "1"));

        UserControl picture = ShowRefreshPicture(controlHouseBaseAccess, tabCell);
        return picture;
    }

    /// <summary>
    /// Create the frame.
    /// </summary>
    /// <param name = "controlHouseBaseAccess">The house base access.</param>
    /// <param name = "tabCell">The table cell.</param>
    private UserControl CreateFrame(HouseBaseAccess controlHouseBaseAccess, HtmlTableCell tabCell)
    {
        //store colspan
        tabCell.ColSpan = int.Parse(controlHouseBaseAccess.ReadText(HouseBaseAccess.COLSPAN_KEY, "1"));
        tabCell.RowSpan = int.Parse(controlHouseBaseAccess.ReadText(HouseBaseAccess.ROWSPAN_KEY, "1"));

        UserControl frame = ShowFrame(controlHouseBaseAccess, tabCell);
        return frame;
    }

    /// <summary>
    /// Create the key pad.
    /// </summary>
    /// <param name = "controlHouseBaseAccess">The house base access.</param>
    /// <param name = "tabCell">The table cell.</param>
    private UserControl CreateKeypad(HouseBaseAccess controlHouseBaseAccess, HtmlTableCell tabCell)
    {
        //store colspan
        tabCell.ColSpan = int.Parse(controlHouseBaseAccess.ReadText(HouseBaseAccess.COLSPAN_KEY, "1"));
        tabCell.RowSpan = int.Parse(controlHouseBaseAccess.ReadText(HouseBaseAccess.ROWSPAN_KEY, "1"));

        UserControl keypad = ShowKeypad(controlHouseBaseAccess, tabCell);
        return keypad;
    }

    /// <summary>
    /// Shows an empty slot of the grid.
    /// </summary>
    private void ShowButtonEditSlot(HouseBaseAccess controlHba, HtmlTableCell parentCell, int col, int row)
    {
        HtmlTable slotTable = new HtmlTable();
        slotTable.Width = "100%";
        slotTable.Height = "100%";

        HtmlTableRow slotRow = new HtmlTableRow();
        slotTable.Controls.Add(slotRow);

        HtmlTableCell slotCell = new HtmlTableCell();
        slotRow.Controls.Add(slotCell);

        slotCell.ID = "E" + row + "_" + col;
        slotCell.Width = (string)defaultValues[HouseBaseAccess.WIDTH_KEY];
        slotCell.Height = (string)defaultValues[HouseBaseAccess.HEIGHT_KEY];
        slotCell.InnerHtml = "&nbsp;";

        parentCell.Controls.Add(slotTable);
    }

    /// <summary>
    /// Shows all objects of an object panel.
    /// </summary>
    private void EvalAndShowObjects()
    {
        string message = string.Empty;

        foreach (string path in Directory.GetDirectories(houseBaseAccess.HauseBasePath + ObjectsDirectory))
        {
            message += PrepareHouseBaseInclusionIntoContent(path);
        }

        if (message.Length > 0)
        {
            ClientScript.RegisterStartupScript(GetType(), string.Empty, ScriptHelper.GetScriptShowMessage(message));
        }
    }

    /// <summary>
    /// Creates the control of one object and adds it to the content.
    /// </summary>
    /// <param name="path">Directory of the object</param>
    /// <returns>Message in case the object has no position</returns>
    private string PrepareHouseBaseInclusionIntoContent(string path)
    {
        string message = string.Empty;

        HouseBaseAccess controlHba = new HouseBaseAccess(path);

        HtmlGenericControl div = new HtmlGenericControl("div");
        div.ID = controlHba.EntryName;
        div.Attributes["onmousedown"] = "SelectElement(this, event);";
        div.Attributes["onmouseover"] = "HighlightElement(this);";

        UserControl obj = null;
        string control = (string)scriptRunner.EvalLT(controlHba.ReadText(HouseBaseAccess.CONTROLTYPE_KEY, string.Empty).Trim().ToLower());

        try
        {
            switch (control) {
                case "button":
                    obj = ShowButton(controlHba, div);
                    break;
                case "label":
                    obj = ShowLabel(controlHba, div);
                    break;
                case "camerapicture":
                    obj = ShowCameraPicture(controlHba, div);
                    break;
                case "refreshpicture":
                    obj = ShowRefreshPicture(controlHba, div);
                    break;
                case "frame":
                    obj = ShowFrame(controlHba, div);
                    break;
                case "keypad":
                    obj = ShowKeypad(controlHba, div);
                    break;
                case "slider":
                    obj = ShowSlider(controlHba, div);
                    break;
            }
        }
        catch (Exception exp)
        {
            throw new Exception("Error in panel: control '" + control + "' in '" + controlHba.HauseBasePath + "'.", exp);
        }

        if (obj != null)
        {
            string x = controlHba.ReadText("x", string.Empty);
            string y = controlHba.ReadText("y", string.Empty);

            if (string.IsNullOrEmpty(x) && string.IsNullOrEmpty(y))
            {
                message = message + "Element without position: " + controlHba.EntryName + " (" + controlHba.ReadText("x", string.Empty) + "/" + controlHba.ReadText("y", string.Empty) + ")<br />";
                return message;
            }

            div.Attributes["style"] = "position:absolute;top:" + y + ";left:" + x;
            div.Attributes["style"] = div.Attributes["style"] + GetSetExtendedStyle(obj, controlHba);

            string toolTip = scriptRunner.EvalLT(controlHba.ReadText("tooltiptext", string.Empty)) + string.Empty;

            if (!string.IsNullOrEmpty(toolTip) && toolTip.Trim().Length > 0)
            {
                div.Attributes["title"] = toolTip;
            }

            if (PrgMode.Value == "1")
            {
                bool enabled = Visi2Helper.HbaConvertToBool(scriptRunner, controlHba.ReadText(HouseBaseAccess.ENABLED_KEY, "True"));

                if (!enabled)
                {
                    div.Attributes["class"] = "disabledSlot";
                }

                picHash = picHash + controlHba.EntryName + "=" + enabled + ";";
            }

            if (PrgMode.Value == "1")
            {
                div.Attributes["style"] = div.Attributes["style"] + ";border:1px dashed #888888;cursor:move;";
            }

            if (obj is UserControls_Label || obj is UserControls_Button || obj is UserControls_Slider)
            {
                ContentWithinUpdatePanel.Controls.Add(div);
            }
            else if (obj is UserControls_RefreshPicture || obj is UserControls_CameraPicture)
            {
                ContentWithinUpdatePanelPic.Controls.Add(div);
            }
            else
            {
                Content.Controls.Add(div);
            }
        }

        return message;
    }

    /// <summary>
    /// Loads and initializes a button.
    /// </summary>
    private UserControl ShowButton(HouseBaseAccess controlHba, Control parentControl)
    {
        UserControls_Button button = (UserControls_Button)LoadControl("~/UserControls/Button.ascx");

        button.Width = int.Parse(ReadControlAttribute(controlHba, HouseBaseAccess.WIDTH_KEY));
        button.Height = int.Parse(ReadControlAttribute(controlHba, HouseBaseAccess.HEIGHT_KEY));

        string text = scriptRunner.EvalLT(controlHba.ReadText("text", string.Empty)) + string.Empty;
        text = visi2Helper.GetLocalizedText(text);
        button.Text = Visi2Helper.UrlEncode(Visi2Helper.ConvertLineBreaksToReplaceChar(text));

        string color = ReadControlAttribute(controlHba, HouseBaseAccess.COLOR_KEY);
        button.Color = color.Replace("#", string.Empty);

        string textColor = ReadControlAttribute(controlHba, HouseBaseAccess.TEXT_COLOR_KEY);
        button.TextColor = textColor.Replace("#", string.Empty);

        string textSize = ReadControlAttribute(controlHba, HouseBaseAccess.TEXT_SIZE_KEY);
        textSize = textSize.Replace("px", string.Empty);
        button.TextSize = textSize;

        string textFont = ReadControlAttribute(controlHba, HouseBaseAccess.TEXT_FONT_KEY);
        button.TextFont = textFont;

        button.PressColor = ReadControlAttribute(controlHba, HouseBaseAccess.PRESS_COLOR_KEY);
        button.PressTextColor = ReadControlAttribute(controlHba, HouseBaseAccess.PRESS_TEXT_COLOR_KEY);
        button.Pressed = Visi2Helper.HbaConvertToBool(scriptRunner, controlHba.ReadText("pressed", "False"));

        if (!string.IsNullOrEmpty(controlHba.ReadText(HouseBaseAccess.SYMBOL, string.Empty)))
        {
            string symbol = scriptRunner.EvalLT(controlHba.ReadText(HouseBaseAccess.SYMBOL, string.Empty)) + string.Empty;
            button.Symbol = Visi2Helper.UrlEncode(symbol);
            button.Text = string.Empty;
        }

        string blink = ReadControlAttribute(controlHba, "blink");
        string rawBlink = controlHba.ReadText("blink", blink);

        if (Visi2Helper.HbaConvertToBool(scriptRunner, blink) || blink.ToLower() != rawBlink.ToLower())
        {
            button.Type = "blink";
            button.BlinkColor = ReadControlAttribute(controlHba, "blinkcolor");
            button.BlinkTextColor = ReadControlAttribute(controlHba, "blinktextcolor");
            button.BlinkInterval = Visi2Helper.HbaConvertToInt(scriptRunner, ReadControlAttribute(controlHba, "blinkinterval"));
        }

        if (!Visi2Helper.HbaConvertToBool(scriptRunner, blink))
        {
            button.BlinkInterval = 0;
        }

        button.Opaque = ReadControlAttribute(controlHba, HouseBaseAccess.OPAQUE_KEY);

        if (PrgMode.Value == "1")
        {
            button.SimpleMode = true;
        }

        button.OnClientClick = "return true;";

        if (controlHba.ReadText("mousedown", string.Empty) != string.Empty)
        {
            string mouseDownScript = controlHba.ReadText("mousedown", string.Empty);
            mouseDownScript = Visi2Helper.Base64Encode(mouseDownScript);
            button.OnMouseDown = "RunScript('" + mouseDownScript + "');";
        }

        if (controlHba.ReadText("mouseup", string.Empty) != string.Empty)
        {
            string mouseUpScript = controlHba.ReadText("mouseup", string.Empty);
            mouseUpScript = Visi2Helper.Base64Encode(mouseUpScript);
            button.OnMouseUp = "RunScript('" + mouseUpScript + "');";
        }

        if (panelType == TypeHtmlGrid.ToLower())
        {
            button.Click += new EventHandler(ButtonTypeHtmlGrid_Click);
        }
        else
        {
            button.Click += new EventHandler(ButtonTypeObject_Click);
        }

        parentControl.Controls.Add(button);
        return button;
    }

    /// <summary>
    /// Loads and initializes a label.
    /// </summary>
    private UserControl ShowLabel(HouseBaseAccess controlHba, Control parentControl)
    {
        UserControls_Label label = (UserControls_Label)LoadControl("~/UserControls/Label.ascx");

        label.Width = int.Parse(ReadControlAttribute(controlHba, HouseBaseAccess.WIDTH_KEY));

        int colSpan;

        if (string.IsNullOrEmpty(controlHba.ReadText(HouseBaseAccess.WIDTH_KEY, string.Empty)))
        {
            objList.Add(label);
            Int32.TryParse(controlHba.ReadText(HouseBaseAccess.COLSPAN_KEY, "1"), out colSpan);
            label.Width *= colSpan;
        }

        label.Height = int.Parse(ReadControlAttribute(controlHba, HouseBaseAccess.HEIGHT_KEY));

        string text = scriptRunner.EvalLT(controlHba.ReadText("text", string.Empty)) + string.Empty;
        text = visi2Helper.GetLocalizedText(text);
        label.Text = Visi2Helper.UrlEncode(Visi2Helper.ConvertLineBreaksToReplaceChar(text));

        string color = ReadControlAttribute(controlHba, HouseBaseAccess.COLOR_KEY);
        label.Color = color.Replace("#", string.Empty);

        string textColor = ReadControlAttribute(controlHba, HouseBaseAccess.TEXT_COLOR_KEY);
        label.TextColor = textColor.Replace("#", string.Empty);

        string textSize = ReadControlAttribute(controlHba, HouseBaseAccess.TEXT_SIZE_KEY);
        textSize = textSize.Replace("px", string.Empty);
        label.TextSize = textSize;

        string textFont = ReadControlAttribute(controlHba, HouseBaseAccess.TEXT_FONT_KEY);
        label.TextFont = textFont;

        label.Opaque = ReadControlAttribute(controlHba, HouseBaseAccess.OPAQUE_KEY);
        label.TextAlignment = ReadControlAttribute(controlHba, "textalignment");

        parentControl.Controls.Add(label);
        return label;
    }

    /// <summary>
    /// Loads and initializes a camera picture.
    /// </summary>
    private UserControl ShowCameraPicture(HouseBaseAccess controlHba, Control parentControl)
    {
        UserControls_CameraPicture picture = (UserControls_CameraPicture)LoadControl("~/UserControls/CameraPicture.ascx");

        picture.Cam = controlHba.ReadText("camera", string.Empty);
        picture.HideButtons = true;

        int size;

        picture.Width = Int32.TryParse(scriptRunner.EvalLT(controlHba.ReadText(HouseBaseAccess.WIDTH_KEY, "640")) + string.Empty, out size) ? size : 640;
        picture.Height = Int32.TryParse(scriptRunner.EvalLT(controlHba.ReadText(HouseBaseAccess.HEIGHT_KEY, "480")) + string.Empty, out size) ? size : 480;

        parentControl.Controls.Add(picture);
        return picture;
    }

    /// <summary>
    /// Loads and initializes a refresh picture.
    /// </summary>
    private UserControl ShowRefreshPicture(HouseBaseAccess controlHba, Control parentControl)
    {
        UserControls_RefreshPicture picture = (UserControls_RefreshPicture)LoadControl("~/UserControls/RefreshPicture.ascx");

        int value;

        if (Int32.TryParse(scriptRunner.EvalLT(controlHba.ReadText(HouseBaseAccess.WIDTH_KEY, "320")) + string.Empty, out value))
        {
            picture.Width = value;
        }

        if (Int32.TryParse(scriptRunner.EvalLT(controlHba.ReadText(HouseBaseAccess.HEIGHT_KEY, "240")) + string.Empty, out value))
        {
            picture.Height = value;
        }

        picture.RefreshSpeedInMillis = 0;

        if (Int32.TryParse(controlHba.ReadText("refreshspeed", "0"), out value) && value > 0)
        {
            picture.RefreshSpeedInMillis = value * 1000;
        }

        string sourceType = controlHba.ReadText("source", string.Empty);

        if (!string.IsNullOrEmpty(sourceType) && sourceType.Trim().ToLower() == "housebase")
        {
            string sourcePath = controlHba.ReadText("path", string.Empty);

            if (sourcePath.StartsWith("[") && sourcePath.EndsWith("]"))
            {
                sourcePath = (string)scriptRunner.EvalLT(sourcePath);
            }

            picture.Source = @"\" + sourcePath;
        }
        else if (!string.IsNullOrEmpty(sourceType) && sourceType.Trim().ToLower() == "url")
        {
            string url = controlHba.ReadText("url", string.Empty);

            if (url.StartsWith("[") && url.EndsWith("]"))
            {
                url = (string)scriptRunner.EvalLT(url);
            }

            picture.HttpSource = url;
        }

        parentControl.Controls.Add(picture);
        return picture;
    }

    /// <summary>
    /// Loads and initializes a frame.
    /// </summary>
    private UserControl ShowFrame(HouseBaseAccess controlHba, Control parentControl)
    {
        UserControls_Frame frame = (UserControls_Frame)LoadControl("~/UserControls/Frame.ascx");

        int value;

        if (Int32.TryParse(scriptRunner.EvalLT(controlHba.ReadText(HouseBaseAccess.WIDTH_KEY, "320")) + string.Empty, out value))
        {
            frame.Width = value;
        }

        if (Int32.TryParse(scriptRunner.EvalLT(controlHba.ReadText(HouseBaseAccess.HEIGHT_KEY, "240")) + string.Empty, out value))
        {
            frame.Height = value;
        }

        frame.Url = (string)scriptRunner.EvalLT(controlHba.ReadText("url", string.Empty));

        if (frame.Url == null || string.IsNullOrEmpty(frame.Url.Trim()))
        {
            string contentPath = controlHba.HauseBasePath + @"\content.html";
            frame.Url = "../FrameContent.aspx?p=" + Visi2Helper.UrlEncode(contentPath);
        }

        frame.ProgrammingMode = PrgMode.Value == "1";
        frame.Scrollbars = Visi2Helper.HbaConvertToBool(scriptRunner, controlHba.ReadText("scrollbars", "False"));

        parentControl.Controls.Add(frame);
        return frame;
    }

    /// <summary>
    /// Loads and initializes a keypad.
    /// </summary>
    private UserControl ShowKeypad(HouseBaseAccess controlHba, Control parentControl)
    {
        UserControls_Keypad keypad = (UserControls_Keypad)LoadControl("~/UserControls/Keypad.ascx");

        keypad.HouseBaseAccess = controlHba;
        keypad.ButtonWidth = int.Parse(ReadControlAttribute(controlHba, HouseBaseAccess.WIDTH_KEY));
        keypad.ButtonHeight = int.Parse(ReadControlAttribute(controlHba, HouseBaseAccess.HEIGHT_KEY));
        keypad.ButtonFGColor = ReadControlAttribute(controlHba, HouseBaseAccess.TEXT_COLOR_KEY);
        keypad.ButtonBGColor = ReadControlAttribute(controlHba, HouseBaseAccess.COLOR_KEY);
        keypad.ButtonFontFace = ReadControlAttribute(controlHba, HouseBaseAccess.TEXT_FONT_KEY);

        if (PrgMode.Value == "1")
        {
            keypad.ProgrammingMode = true;
        }

        parentControl.Controls.Add(keypad);
        return keypad;
    }

    /// <summary>
    /// Loads and initializes a slider.
    /// </summary>
    private UserControl ShowSlider(HouseBaseAccess controlHba, Control parentControl)
    {
        UserControls_Slider slider = (UserControls_Slider)LoadControl("~/UserControls/Slider.ascx");

        slider.Width = int.Parse(ReadControlAttribute(controlHba, HouseBaseAccess.WIDTH_KEY));
        slider.Height = int.Parse(ReadControlAttribute(controlHba, HouseBaseAccess.HEIGHT_KEY));
        slider.Alignment = controlHba.ReadText(HouseBaseAccess.ALIGNMENT_KEY, HouseBaseAccess.ALIGN_VERTICAL);

        double value;

        if (Double.TryParse(controlHba.ReadText(HouseBaseAccess.MIN_KEY, "0"), out value))
        {
            slider.MinVal = value;
        }

        if (Double.TryParse(controlHba.ReadText(HouseBaseAccess.MAX_KEY, "100"), out value))
        {
            slider.MaxVal = value;
        }

        if (Double.TryParse(controlHba.ReadText(HouseBaseAccess.STEP_KEY, "1"), out value))
        {
            slider.StepVal = value;
        }

        slider.Unit = controlHba.ReadText(HouseBaseAccess.UNIT_KEY, string.Empty);
        slider.Color = ReadControlAttribute(controlHba, HouseBaseAccess.COLOR_KEY);
        slider.ProgressColor = ReadControlAttribute(controlHba, HouseBaseAccess.PROGRESS_COLOR_KEY);
        slider.Opaque = ReadControlAttribute(controlHba, HouseBaseAccess.OPAQUE_KEY);
        slider.EnableJavascriptImageUpdate = false;

        if (PrgMode.Value == "1")
        {
            slider.DisableEvents = true;
        }

        slider.Attributes["style"] = "display:inline-block;";
        slider.Click += new EventHandler(SliderTypeObject_Click);
        slider.ActualVal = Visi2Helper.HbaConvertToInt(scriptRunner, controlHba.ReadText("value", "0"));
        slider.UpdateImageUrl();

        parentControl.Controls.Add(slider);
        return slider;
    }


    /// <summary>
    /// Reads the single text value out of the control attributes and evaluates them.
    /// In case there is no value set, the value of the panel's main HouseBaseAccess
    /// or the default value will be returned.
    /// </summary>
    /// <param name="controlHba">Access to the control's settings</param>
    /// <param name="attributeKeyName">Databag key to read</param>
    /// <returns></returns>
    private string ReadControlAttribute(
        HouseBaseAccess controlHba, string attributeKeyName
    )
    {
        string rawAttributeData = scriptRunner.EvalLT(controlHba.ReadText(attributeKeyName, string.Empty)) + string.Empty;

        if (string.IsNullOrEmpty(rawAttributeData)) {
            rawAttributeData = scriptRunner.EvalLT(houseBaseAccess.ReadText(attributeKeyName, (string)defaultValues[attributeKeyName])) + string.Empty;
        }

        if (string.IsNullOrEmpty(rawAttributeData))
        {
            rawAttributeData = scriptRunner.EvalLT((string)defaultValues[attributeKeyName]) + string.Empty;
        }

        if (attributeKeyName.EndsWith(HouseBaseAccess.COLOR_KEY))
        {
            rawAttributeData = rawAttributeData.Replace("#", string.Empty);
        }

        return rawAttributeData;
    }


    /// <summary>
    /// Initializes the default values.
    /// </summary>
    private void InitHouseBasePaths()
    {
        SetCommonControlDefaults();
        SetPanelSpecificDefaults();
    }

    /// <summary>
    /// Set common defaults for all controls
    /// </summary>
    private void SetCommonControlDefaults()
    {
        defaultValues.Add(HouseBaseAccess.POSITION_KEY, "0:0");
        defaultValues.Add(HouseBaseAccess.WIDTH_KEY, "50");
        defaultValues.Add(HouseBaseAccess.HEIGHT_KEY, "50");
        defaultValues.Add(HouseBaseAccess.COLOR_KEY, "#00000000");
        defaultValues.Add(HouseBaseAccess.TEXT_COLOR_KEY, "#FFFFFF");
        defaultValues.Add(HouseBaseAccess.TEXT_SIZE_KEY, visi2Helper.GetPanelParameter("DEFAULT_MEDIUM", "10"));
        defaultValues.Add(HouseBaseAccess.TEXT_FONT_KEY, "Arial, Helvetica, Sans-Serif");
        defaultValues.Add(HouseBaseAccess.PRESS_COLOR_KEY, "#E5543A");
        defaultValues.Add(HouseBaseAccess.PRESS_TEXT_COLOR_KEY, "#FFFFFF");
        defaultValues.Add(HouseBaseAccess.OPAQUE_KEY, visi2Helper.GetPanelParameter("INTERFACECOLOR_3", string.Empty));

        
        string symbolString = visi2Helper.GetPanelParameter(@"SYMBOLS\NA\Width", "24");
        defaultValues.Add(HouseBaseAccess.SYMBOL, "symbols/Width_" + symbolString + ".gif");
        
        defaultValues.Add(HouseBaseAccess.MIN_KEY, "0");
        defaultValues.Add(HouseBaseAccess.MAX_KEY, "100");
        defaultValues.Add(HouseBaseAccess.STEP_KEY, "1");
        defaultValues.Add(HouseBaseAccess.UNIT_KEY, string.Empty);
        defaultValues.Add(HouseBaseAccess.ALIGNMENT_KEY, HouseBaseAccess.ALIGN_VERTICAL);

        defaultValues.Add(HouseBaseAccess.PROGRESS_COLOR_KEY, "#5555BB55");
        defaultValues.Add(HouseBaseAccess.FORMAT_KEY, "{0}");
    }

    /// <summary>
    /// Set panel defaults
    /// </summary>
    private void SetPanelSpecificDefaults()
    {
        if (!string.IsNullOrEmpty(Request.QueryString["TargetPanel"])) {
            defaultValues.Add(HouseBaseAccess.CLICK_KEY, Request.QueryString["TargetPanel"]);
        }
        else {
            defaultValues.Add(HouseBaseAccess.CLICK_KEY, visi2Helper.GetPanelParameter("DefaultPanel", "Main"));
        }
    }

    #endregion

    #region Control Setup Helper Functions

    /// <summary>
    /// Initializes the script runner. One script runner per parameter set is kept in the session.
    /// </summary>
    private void InitScriptRunner()
    {
        string sessionKey = "ScriptRunner";
        sessionKey = sessionKey + "|" + Visi2Helper.Base64Encode(ExtraParam1.Value);
        sessionKey = sessionKey + "|" + Visi2Helper.Base64Encode(ExtraParam2.Value);
        sessionKey = sessionKey + "|" + Visi2Helper.Base64Encode(ExtraParam3.Value);
        sessionKey = sessionKey + "|" + Visi2Helper.Base64Encode(ExtraParam4.Value);
        sessionKey = sessionKey + "|" + Visi2Helper.Base64Encode(ExtraParam5.Value);
        sessionKey = sessionKey + "|" + Visi2Helper.Base64Encode(ExtraParam6.Value);
        sessionKey = sessionKey + "|" + Visi2Helper.Base64Encode(ExtraParam7.Value);
        sessionKey = sessionKey + "|" + Visi2Helper.Base64Encode(ExtraParam8.Value);
        sessionKey = sessionKey + "|" + Visi2Helper.Base64Encode(ExtraParam9.Value);

        if (Session[sessionKey] == null)
        {
            scriptRunner = new ScriptRunner();
            scriptRunner.SetHBRoot(Visi2Helper.HouseBasePath);
            scriptRunner.LTError = string.Empty;
            scriptRunner.P1 = ExtraParam1.Value;
            scriptRunner.P2 = ExtraParam2.Value;
            scriptRunner.P3 = ExtraParam3.Value;
            scriptRunner.P4 = ExtraParam4.Value;
            scriptRunner.P5 = ExtraParam5.Value;
            scriptRunner.P6 = ExtraParam6.Value;
            scriptRunner.P7 = ExtraParam7.Value;
            scriptRunner.P8 = ExtraParam8.Value;
            scriptRunner.P9 = ExtraParam9.Value;
            Session[sessionKey] = scriptRunner;
        }

        scriptRunner = (ScriptRunner)Session[sessionKey];
    }

    #endregion

    #region Button Events

    /// <summary>
    /// Handles the Click event of the ButtonConvert control.
    /// Converts the grid slots into freely positioned objects.
    /// </summary>
    /// <param name = "sender">The source of the event.</param>
    /// <param name = "e">The <see cref = "System.EventArgs" /> instance containing the event data.</param>
    protected void ClickConvert(object sender, EventArgs e)
    {
        try
        {
            if (!String.IsNullOrEmpty(Request.UserAgent) && (Request.UserAgent.Contains("MSIE 7.0;") || Request.UserAgent.Contains("MSIE 6.0;")))
            {
                Page.ClientScript.RegisterStartupScript(GetType(), string.Empty, ScriptHelper.GetScriptShowMessage("Dieser Browser wird nicht unterstuetzt!<br/>Bitte aktualisieren Sie Ihren InternetExplorer auf Version 8!"));
                return;
            }

            if (Directory.Exists(houseBaseAccess.HauseBasePath + ObjectsDirectory))
            {
                Page.ClientScript.RegisterStartupScript(GetType(), string.Empty, ScriptHelper.GetScriptShowMessage("Ein nicht finalisierter Konvertierungsvorgang wurde festgestellt! Backup-Ordner existiert!"));
                return;
            }

            //create objects folder
            Directory.CreateDirectory(houseBaseAccess.HauseBasePath + ObjectsDirectory);

            foreach (string path in Directory.GetDirectories(houseBaseAccess.HauseBasePath + GridDirectory))
            {
                CopySlotToObjects(path);
            }

            houseBaseAccess.WriteText(HouseBaseAccess.TYPE_KEY, TypeObjects);
            houseBaseAccess.WriteText(HouseBaseAccess.AUTOCONVERT_KEY, true.ToString());
        }
        catch (Exception caughtError)
        {
            //rollback in case of exceptions
            try
            {
                Directory.Delete(houseBaseAccess.HauseBasePath + ObjectsDirectory, true);
                houseBaseAccess.WriteText(HouseBaseAccess.TYPE_KEY, TypeHtmlGrid);
            }
            catch
            {
            }

            Page.ClientScript.RegisterStartupScript(GetType(), "err", ScriptHelper.GetScriptShowMessage("Konvertierung abgebrochen:<br />" + caughtError.Message + "<br /><br />" + caughtError.StackTrace.Replace("\n", "<br />")));
            return;
        }

        Response.Redirect(Request.RawUrl, true);
    }

    /// <summary>
    /// Copies a grid slot into the objects folder and converts its position.
    /// </summary>
    /// <param name="path">Original slot directory</param>
    private void CopySlotToObjects(String path)
    {
        string randName = Guid.NewGuid().ToString();

        DirectoryInfo directoryEasyAccess = new DirectoryInfo(path);

        // only slots with a control are converted
        if (!houseBaseToControlId.ContainsKey(directoryEasyAccess.Name))
        {
            return;
        }

        DirectoryInfo targetDirectory = Directory.CreateDirectory(houseBaseAccess.HauseBasePath + ObjectsDirectory + @"\" + randName);
        Visi2Helper.CopyFolder(directoryEasyAccess.FullName, targetDirectory.FullName, null);

        HouseBaseAccess converter = new HouseBaseAccess(targetDirectory.FullName);

        ConvertProposalsOfCmsNotationIntoSensibleValues(converter, (string)houseBaseToControlId[directoryEasyAccess.Name], directoryEasyAccess.FullName);
    }

    /// <summary>
    /// Writes the position sent by the client in the hidden field of the control as x and y value of the object.
    /// </summary>
    /// <param name="converter">Access to the converted object</param>
    /// <param name="hashValue">Client id of the control</param>
    /// <param name="sourcePath">Original slot directory</param>
    private void ConvertProposalsOfCmsNotationIntoSensibleValues(HouseBaseAccess converter, string hashValue, string sourcePath)
    {
        // hidden field contains "x,y" of the control
        string htmlHiddenField = Request.Form[hashValue + "_HiddenField"];

        if (string.IsNullOrEmpty(htmlHiddenField))
        {
            throw new ArgumentException("Slot '" + HttpUtility.HtmlEncode(sourcePath) + "' does not contain the hidden field of " + hashValue);
        }

        float virtualCellCount;

        int XposColumnPositionOfSituatedSlot = 10;
        int YposRowPositionOfSituatedSlot = 10;

        if (float.TryParse(htmlHiddenField.Substring(0, htmlHiddenField.IndexOf(",")), out virtualCellCount))
        {
            XposColumnPositionOfSituatedSlot += System.Convert.ToInt32(virtualCellCount);
        }


        if (float.TryParse(htmlHiddenField.Substring(htmlHiddenField.IndexOf(",") + 1), out virtualCellCount))
        {
            YposRowPositionOfSituatedSlot += System.Convert.ToInt32(virtualCellCount);
        }

        string xPosition = XposColumnPositionOfSituatedSlot + "px";
        string yPosition = YposRowPositionOfSituatedSlot + "px";

        converter.WriteText("x", xPosition);
        converter.WriteText("y", yPosition);


        /* Buttons without own width get the width of all spanned columns */
        if (((string)scriptRunner.EvalLT(converter.ReadText(HouseBaseAccess.CONTROLTYPE_KEY, string.Empty).Trim().ToLower())) == "button"
            && string.IsNullOrEmpty(converter.ReadText(HouseBaseAccess.WIDTH_KEY, string.Empty)))
        {

            int NowDefault_OwnerPanel_Width = int.Parse(ReadControlAttribute(converter, HouseBaseAccess.WIDTH_KEY));
            int count;

            if (int.TryParse(converter.ReadText("ds0xcolumnspan", "0"), out count) && count > 1)
            {
                converter.WriteText(HouseBaseAccess.WIDTH_KEY, (NowDefault_OwnerPanel_Width * count).ToString());
            }
        }
    }

    /// <summary>
    /// Handles the Click event of the ButtonUndoConvert control.
    /// Undos the converting of the grid slots.
    /// </summary>
    /// <param name = "sender">The source of the event.</param>
    /// <param name = "e">The <see cref = "System.EventArgs" /> instance containing the event data.</param>
    protected void ClickUndoConvert(object sender, EventArgs e)
    {
        houseBaseAccess.WriteText(HouseBaseAccess.TYPE_KEY, TypeHtmlGrid); /* Mark panel as grid again */

        if (Directory.Exists(houseBaseAccess.HauseBasePath + ObjectsDirectory))
        {
            Directory.Delete(houseBaseAccess.HauseBasePath + ObjectsDirectory, true); /* Delete converted objects */
        }

        Response.Redirect(Request.RawUrl, true);
    }

    /// <summary>
    /// Handles the Click event of the ButtonSaveConvert control.
    /// Saves the converted panel permanently.
    /// </summary>
    /// <param name = "sender">The source of the event.</param>
    /// <param name = "e">The <see cref = "System.EventArgs" /> instance containing the event data.</param>
    protected void ClickSaveConvert(object sender, EventArgs e)
    {
        try
        {
            houseBaseAccess.WriteText(HouseBaseAccess.AUTOCONVERT_KEY, false.ToString());
            File.Delete(houseBaseAccess.HauseBasePath + @"\panelinfo");
        }
        catch
        {
        }

        Response.Redirect(Request.RawUrl, true);
    }
    #endregion

    #region Control Events
    
    /// <summary>
    /// Handles the Click event of the ButtonProgramming control.
    /// </summary>
    protected void ClickPrg(object sender, EventArgs e)
    {
    }

    /// <summary>
    /// Handles the Click event of the ButtonEdit control.
    /// Redirect to Panel.aspx for editing current panel.
    /// </summary>
    protected void ClickEdit(object sender, EventArgs e)
    {
        Response.Redirect("/Panels/Panel.aspx?Method=EDIT&Panel=" + houseBaseAccess.EntryName + "&UrlBefore=" + Visi2Helper.UrlEncode(Request.Url.ToString()));
    }

    #endregion

    #region edit mode functions

    /// <summary>
    /// Shows the programming mode button pressed while the programming mode is active.
    /// </summary>
    private void SetHiddenFieldPicHash()
    {
        ((UserControls_Button)ButtonProgrammingMode).Pressed = PrgMode.Value == "1";
        ((UserControls_Button)ButtonProgrammingMode).UpdateImageUrl();
    }

    /// <summary>
    /// Handles the Click event of the SavePositionButton control.
    /// Saves the modified control positions.
    /// </summary>
    /// <param name = "sender">The source of the event.</param>
    /// <param name = "e">The <see cref = "System.EventArgs" /> instance containing the event data.</param>
    protected void ClickSavePosition(object sender, EventArgs e)
    {
        Regex regEx = new Regex(@",");

        //split ids by Regex
        String[] ids = regEx.Split(Param1.Value);
        String[] xs = regEx.Split(Param2.Value);
        String[] ys = regEx.Split(Param3.Value);

        for (int i = 0; i < ids.Length; i++)
        {
            //save one modified control
            if (!string.IsNullOrEmpty(ids[i]) && !string.IsNullOrEmpty(xs[i]) && !string.IsNullOrEmpty(ys[i]) && IsObjectEntryName(ids[i]))
            {
                //get id
                string id = ids[i];

                int x, y;

                //read x value
                Int32.TryParse(xs[i].Replace("px", string.Empty), out x);

                //read y value
                Int32.TryParse(ys[i].Replace("px", string.Empty), out y);

                if (x < 0)
                {
                    x = 0;
                }

                if (y < 0)
                {
                    y = 0;
                }

                //write new location
                HouseBaseAccess controlHouseBaseAccess = new HouseBaseAccess(houseBaseAccess.HauseBasePath + ObjectsDirectory + @"\" + id);
                controlHouseBaseAccess.WriteText("x", x + "px");
                controlHouseBaseAccess.WriteText("y", y + "px");

                HtmlControl htmlControl = (HtmlControl) Content.FindControl(id);

                if (htmlControl != null)
                {
                    // keep the font size part of the style
                    string currentFontSize = string.Empty;

                    if (
                            !string.IsNullOrEmpty(htmlControl.Attributes["style"])
                            && htmlControl.Attributes["style"].Contains("font-size")
                        )
                    {
                        currentFontSize = htmlControl.Attributes["style"].Substring(
                            htmlControl.Attributes["style"].IndexOf("font-size")
                        );
                    }

                    htmlControl.Attributes["style"] = "position:absolute;top:" + y + "px;left:" + x + "px;" + currentFontSize;
                }
            }
        }
    }

    /// <summary>
    /// Handles the Click event of the SaveResizeButton control.
    /// Saves the modified control sizes.
    /// </summary>
    /// <param name = "sender">The source of the event.</param>
    /// <param name = "e">The <see cref = "System.EventArgs" /> instance containing the event data.</param>
    protected void ClickSaveResize(object sender, EventArgs e)
    {
        //Write back
        HouseBaseAccess controlHouseBaseAccess = new HouseBaseAccess(houseBaseAccess.HauseBasePath + ObjectsDirectory + @"\" + Param1.Value + "");

        HtmlControl htmlControl = (HtmlControl) Content.FindControl(Param1.Value);

        if (htmlControl.Controls.Count > 0 && htmlControl.Controls[0] is UserControls_Button)
        {
            controlHouseBaseAccess.WriteText(HouseBaseAccess.WIDTH_KEY, Param2.Value);
            controlHouseBaseAccess.WriteText(HouseBaseAccess.HEIGHT_KEY, Param3.Value);

            ((UserControls_Button)htmlControl.Controls[0]).Width = int.Parse(Param2.Value);
            ((UserControls_Button)htmlControl.Controls[0]).Height = int.Parse(Param3.Value);
            ((UserControls_Button)htmlControl.Controls[0]).SimpleMode = true;
        }
        else if (htmlControl.Controls.Count > 0 && htmlControl.Controls[0] is UserControls_Label)
        {
            controlHouseBaseAccess.WriteText(HouseBaseAccess.WIDTH_KEY, Param2.Value);
            controlHouseBaseAccess.WriteText(HouseBaseAccess.HEIGHT_KEY, Param3.Value);

            ((UserControls_Label)htmlControl.Controls[0]).Width = int.Parse(Param2.Value);
            ((UserControls_Label)htmlControl.Controls[0]).Height = int.Parse(Param3.Value);
            ((UserControls_Label)htmlControl.Controls[0]).UpdateImageUrl();
        }
        else if (htmlControl.Controls.Count > 0 && htmlControl.Controls[0] is UserControls_RefreshPicture)
        {
            controlHouseBaseAccess.WriteText(HouseBaseAccess.WIDTH_KEY, Param2.Value);
            controlHouseBaseAccess.WriteText(HouseBaseAccess.HEIGHT_KEY, Param3.Value);

            ((UserControls_RefreshPicture)htmlControl.Controls[0]).Width = int.Parse(Param2.Value);
            ((UserControls_RefreshPicture)htmlControl.Controls[0]).Height = int.Parse(Param3.Value);
            ((UserControls_RefreshPicture)htmlControl.Controls[0]).UpdateDimension();
        }
        else if (htmlControl.Controls.Count > 0 && htmlControl.Controls[0] is UserControls_CameraPicture)
        {
            controlHouseBaseAccess.WriteText(HouseBaseAccess.WIDTH_KEY, Param2.Value);
            controlHouseBaseAccess.WriteText(HouseBaseAccess.HEIGHT_KEY, Param3.Value);

            ((UserControls_CameraPicture)htmlControl.Controls[0]).Width = int.Parse(Param2.Value);
            ((UserControls_CameraPicture)htmlControl.Controls[0]).Height = int.Parse(Param3.Value);
            ((UserControls_CameraPicture)htmlControl.Controls[0]).UpdateDimension();
        }
        else if (htmlControl.Controls.Count > 0 && htmlControl.Controls[0] is UserControls_Frame)
        {
            controlHouseBaseAccess.WriteText(HouseBaseAccess.WIDTH_KEY, Param2.Value);
            controlHouseBaseAccess.WriteText(HouseBaseAccess.HEIGHT_KEY, Param3.Value);

            ((UserControls_Frame)htmlControl.Controls[0]).Width = int.Parse(Param2.Value);
            ((UserControls_Frame)htmlControl.Controls[0]).Height = int.Parse(Param3.Value);
            ((UserControls_Frame)htmlControl.Controls[0]).UpdateIFrame();
        }
        else if (htmlControl.Controls.Count > 0 && htmlControl.Controls[0] is UserControls_Keypad)
        {
            controlHouseBaseAccess.WriteText(HouseBaseAccess.WIDTH_KEY, Param2.Value);
            controlHouseBaseAccess.WriteText(HouseBaseAccess.HEIGHT_KEY, Param3.Value);
            ((UserControls_Keypad)htmlControl.Controls[0]).UpdateDimension();
        }
        else if (htmlControl.Controls.Count > 0 && htmlControl.Controls[0] is UserControls_Slider)
        {
            UserControls_Slider userControl = (UserControls_Slider)htmlControl.Controls[0];
            controlHouseBaseAccess.WriteText(HouseBaseAccess.WIDTH_KEY, Param2.Value);
            controlHouseBaseAccess.WriteText(HouseBaseAccess.HEIGHT_KEY, Param3.Value);
            userControl.Width = int.Parse(Param2.Value);
            userControl.Height = int.Parse(Param3.Value);

            // switches between horizontal and vertical image.
            if (((userControl.Width > userControl.Height) && userControl.Vertical)
                || ((userControl.Height > userControl.Width) && !userControl.Vertical)
                )
            {
                HouseBaseAccess controlAccess = new HouseBaseAccess(houseBaseAccess.HauseBasePath + ObjectsDirectory + @"\" + Param1.Value);
                
                if (userControl.Vertical)
                {
                    userControl.Alignment = UserControls_Slider.HORIZONTAL;
                    controlAccess.WriteText(HouseBaseAccess.ALIGNMENT_KEY, HouseBaseAccess.ALIGN_HORIZONTAL);
                }

                else
                {
                    userControl.Alignment = UserControls_Slider.VERTICAL;
                    controlAccess.WriteText(HouseBaseAccess.ALIGNMENT_KEY, HouseBaseAccess.ALIGN_VERTICAL);
                }
            }

            userControl.UpdateImageUrl();
        }
    }

    #endregion

    #region edit panel functions

    /// <summary>
    /// Handles the Click event of the EditElementButton control.
    /// Opens the selected panel element for editing.
    /// </summary>
    /// <param name = "sender">The source of the event.</param>
    /// <param name = "e">The <see cref = "System.EventArgs" /> instance containing the event data.</param>
    protected void ClickEditElement(object sender, EventArgs e)
    {
        string fullRedirectUrl = Page.ResolveUrl("/Panels/Panel.aspx?Method=EDIT&UrlBefore=" + EncodeForScriptUrl(Request.QueryString["Panel"]) + "&Panel=" + EncodeForScriptUrl(Param1.Value));
        ClientScript.RegisterStartupScript(GetType(), string.Empty, ScriptHelper.GetScript("document.location = '" + fullRedirectUrl + "';"));
    }

    /// <summary>
    /// Handles the Click event of the NewElementButton control.
    /// Creates a new panel element.
    /// </summary>
    /// <param name = "sender">The source of the event.</param>
    /// <param name = "e">The <see cref = "System.EventArgs" /> instance containing the event data.</param>
    protected void ClickNewElement(object sender, EventArgs e)
    {
        //generate random name
        string randName = Guid.NewGuid().ToString();

        //create new folder/ write config files
        try
        {
            Directory.CreateDirectory(houseBaseAccess.HauseBasePath + "/" + randName);

            HouseBaseAccess house = new HouseBaseAccess(houseBaseAccess.HauseBasePath + "/" + randName);
            house.WriteText("width", Param2.Value + "px");
            house.WriteText("height", Param3.Value + "px");
        }
        catch (Exception tfException)
        {
            throw new Exception("fehler", tfException);
        }

        //open windows to edit new file
        string fullRedirectUrl = Page.ResolveUrl("/Panels/Panel.aspx?Method=EDIT&UrlBefore=" + Request.QueryString["Panel"] + "&Panel=" + randName);
        ClientScript.RegisterStartupScript(GetType(), string.Empty, ScriptHelper.GetScript("document.location = '" + fullRedirectUrl + "';"));
    }

    /// <summary>
    /// Shows the paste button if the clipboard contains elements.
    /// </summary>
    private void SetPasteVisibility()
    {
        string copyPath = Path.Combine(Visi2Helper.HouseBasePath, @"_CopyAndPaste\" + visi2Helper.Panel + @"\");

        // In case Clipboard has not been intialized yet, paste button will not be shown
        bool isPasteButtonVisible = (PrgMode.Value == "1") && Directory.Exists(copyPath) && Directory.GetDirectories(copyPath).Length > 0;

        // Hide or show button based on boolean Value
        DivButtonPaste.Visible = isPasteButtonVisible;
    }


    /// <summary>
    /// Handles the Click event of the ButtonCopy control.
    /// Copies the selected panel elements.
    /// </summary>
    /// <param name = "sender">The source of the event.</param>
    /// <param name = "e">The <see cref = "System.EventArgs" /> instance containing the event data.</param>
    protected void ClickCopyElements(object sender, EventArgs e)
    {
        ClickCutCopyDeleteElements(ClipboardAction.Copy);
    }

    /// <summary>
    /// Handles the Click event of the ButtonCut control.
    /// Cuts the selected panel elements.
    /// </summary>
    /// <param name = "sender">The source of the event.</param>
    /// <param name = "e">The <see cref = "System.EventArgs" /> instance containing the event data.</param>
    protected void ClickCutElements(object sender, EventArgs e)
    {
        ClickCutCopyDeleteElements(ClipboardAction.Cut);
    }

    /// <summary>
    /// Handles the Click event of the ButtonDelete control.
    /// Deletes the selected panel elements.
    /// </summary>
    /// <param name = "sender">The source of the event.</param>
    /// <param name = "e">The <see cref = "System.EventArgs" /> instance containing the event data.</param>
    protected void ClickDeleteElements(object sender, EventArgs e)
    {
        ClickCutCopyDeleteElements(ClipboardAction.Delete);
    }

    /// <summary>
    /// Cuts, copies or deletes the selected panel elements.
    /// </summary>
    private void ClickCutCopyDeleteElements(ClipboardAction clipboardOperation)
    {
        if (!SecurityHelper.HasRight("EditPanel", null))
        {
            return;
        }

        Regex regEx = new Regex(",");
        String[] elements = regEx.Split(Param1.Value);

        string clipPath = Path.Combine(Visi2Helper.HouseBasePath, @"_CopyAndPaste\" + visi2Helper.Panel + @"\");

        // clear clipboard (a delete leaves it, with what a cut put there, for the paste)
        if (clipboardOperation != ClipboardAction.Delete && Directory.Exists(clipPath))
        {
            Directory.Delete(clipPath, true);
        }

        Directory.CreateDirectory(clipPath);

        foreach (string element in elements)
        {
            if (!string.IsNullOrEmpty(element))
            {
                if (!IsObjectEntryName(element))
                {
                    continue;
                }

                //get element path
                string elementPath = Path.Combine(houseBaseAccess.HauseBasePath + ObjectsDirectory + @"\", element);

                switch(clipboardOperation) {
                    case(ClipboardAction.Copy):
                        Visi2Helper.CopyFolder(elementPath, Path.Combine(clipPath, Guid.NewGuid().ToString()), null);
                        break;
                    case(ClipboardAction.Cut):
                        // move element to clipboard
                        Directory.Move(elementPath, Path.Combine(clipPath, element));

                        // remove from view
                        RemoveSlotFromContentView(element);    

                        break;
                    case(ClipboardAction.Delete):                    
                        Directory.Delete(elementPath, true);                    
                        RemoveSlotFromContentView(element);

                        break;
                }                
            }
        }

        // set visibility of paste button
        SetPasteVisibility();
    }


    /// <summary>
    /// Shifts all copied elements right and down. After that, they are pasted to its new position
    /// </summary>
    protected void ClickPasteElements(object sender, EventArgs e)
    {
        // The Clipboard that contains elements to be pasted
        string clipBoardPath = Path.Combine(Visi2Helper.HouseBasePath, @"_CopyAndPaste\" + visi2Helper.Panel + @"\");

        // Abandon Operation if Clipboard is empty
        if (!Directory.Exists(clipBoardPath)) {
            return;
        }

        string panelPath = houseBaseAccess.HauseBasePath + ObjectsDirectory + @"\";   /* The objects of the current panel */

        // Minimum X,Y - Position-Values of the to be pasted Elements
        int minX = int.MaxValue, minY = int.MaxValue;

        foreach (string clipboardDirectory in Directory.GetDirectories(clipBoardPath))
        {
            HouseBaseAccess elementAccess = new HouseBaseAccess(clipboardDirectory);

            int tempX;

            Int32.TryParse(elementAccess.ReadText("x", "0").Replace("px", string.Empty), out tempX);


            int tempY;

            Int32.TryParse(elementAccess.ReadText("y", "0").Replace("px", string.Empty), out tempY);


            if (tempX < minX)
            {
                minX = tempX;
            }


            if (tempY < minY)
            {
                minY = tempY;
            }
        }


        // vertical offset sent by the client
        int panelWidth;

        Int32.TryParse(Param1.Value.Replace("X", string.Empty), out panelWidth);

        int spreadX = 10 - minX;
        int spreadY = panelWidth + 10 - minY;

        foreach (string clipboardDirectory in Directory.GetDirectories(clipBoardPath))
        {
            HouseBaseAccess elementAccess = new HouseBaseAccess(clipboardDirectory);

            // Corrected X Value (original X Value plus spreadX)
            int tempX;

            Int32.TryParse(elementAccess.ReadText("x", "0").Replace("px", string.Empty), out tempX);

            elementAccess.WriteText("x", tempX + spreadX + "px");

            // Corrected Y Value (original Y Value plus spreadY)
            int tempY;

            Int32.TryParse(elementAccess.ReadText("y", "0").Replace("px", string.Empty), out tempY);

            elementAccess.WriteText("y", tempY + spreadY + "px");
        }


        // actually move the elements now
        foreach (string d in Directory.GetDirectories(clipBoardPath))
        {
            string target = Path.Combine(panelPath, Path.GetFileName(d));

            Directory.Move(d, target);

            // Actually show the pasted element
            PrepareHouseBaseInclusionIntoContent(target);
        }

        SetPasteVisibility();
    }

    /// <summary>
    /// Removes the element from the content view.
    /// </summary>
    /// <param name="divID">The div ID.</param>
    private void RemoveSlotFromContentView(string divID)
    {
        Control nowRemovedHtmlDiv = null;

        foreach (Control nowRemovedHtmlDivCtrl in ContentWithinUpdatePanel.Controls)
        {
            if (nowRemovedHtmlDivCtrl.ClientID == divID)
            {
                nowRemovedHtmlDiv = nowRemovedHtmlDivCtrl;
            }
        }

        if (nowRemovedHtmlDiv != null)
        {
            ContentWithinUpdatePanel.Controls.Remove(nowRemovedHtmlDiv);
        }

        nowRemovedHtmlDiv = null;


        foreach (Control nowRemovedHtmlDivCtrl in Content.Controls)
        {
            if (nowRemovedHtmlDivCtrl.ClientID == divID)
            {
                nowRemovedHtmlDiv = nowRemovedHtmlDivCtrl;
            }
        }

        if (nowRemovedHtmlDiv != null)
        {
            Content.Controls.Remove(nowRemovedHtmlDiv);
        }
    }

    #endregion

    #region control events

    /// <summary>
    /// Handles the Click event of the ButtonTypeHtmlGrid control.
    /// </summary>
    /// <param name = "sender">The source of the event.</param>
    /// <param name = "e">The <see cref = "System.EventArgs" /> instance containing the event data.</param>
    protected void ButtonTypeHtmlGrid_Click(object sender, EventArgs e)
    {
        ClickButtonType(sender, GridDirectory);
    }

    /// <summary>
    /// Handles the Click event of the ButtonTypeObject control.
    /// </summary>
    /// <param name = "sender">The source of the event.</param>
    /// <param name = "e">The <see cref = "System.EventArgs" /> instance containing the event data.</param>
    protected void ButtonTypeObject_Click(object sender, EventArgs e)
    {
        ClickButtonType(sender, ObjectsDirectory);
    }

    /// <summary>
    /// Handles the Click event of the ButtonType control.
    /// </summary>
    /// <param name = "sender">The source of the event.</param>
    /// <param name = "folder">The folder of the panel elements.</param>
    private void ClickButtonType(object sender, string folder)
    {
        Control button = (Control)sender;

        string idToClick = button.Parent.Parent.ID;

        HouseBaseAccess controlHouseBaseAccess = new HouseBaseAccess(houseBaseAccess.HauseBasePath + folder + @"\" + idToClick);

        //1. use entervalue if any
        string entervalue = controlHouseBaseAccess.ReadText(HouseBaseAccess.ENTERVALUE_KEY, string.Empty);

        if (!string.IsNullOrEmpty(entervalue) && entervalue.Trim() != string.Empty)
        {
            scriptRunner.RunScript(entervalue);
        }

        //2. use enterlink if any
        string enterlink = (string)scriptRunner.EvalLT(controlHouseBaseAccess.ReadText(HouseBaseAccess.ENTERLINK_KEY, string.Empty));

        if (!string.IsNullOrEmpty(enterlink) && enterlink.Trim() != string.Empty)
        {
            Response.Redirect(enterlink);
        }

        //3. use enterpanel if any
        string enterpanel = (string)scriptRunner.EvalLT(controlHouseBaseAccess.ReadText(HouseBaseAccess.ENTERPANEL_KEY, string.Empty));

        if (!string.IsNullOrEmpty(enterpanel) && enterpanel.Trim() != string.Empty)
        {
            Response.Redirect(@"/panels/panel.aspx?Panel=" + enterpanel);
        }

        //refresh user interface
        RefreshMainInterface();
    }

    /// <summary>
    /// Refreshes the main user interface.
    /// </summary>
    private void RefreshMainInterface()
    {
        int NumberOfRemainingAutoUpdateRefreshs;

        Int32.TryParse(houseBaseAccess.ReadText("refreshsformanualupdate", "10"), out NumberOfRemainingAutoUpdateRefreshs);

        if (PrgMode.Value == "1" && NumberOfRemainingAutoUpdateRefreshs > 0 && refreshSpeedInMillis > 0)
        {
            NumberOfRemainingRefreshs.Value = (NumberOfRemainingAutoUpdateRefreshs - 1) + String.Empty;

            //refresh one time with big speed
            AutoPostBack.Interval = refreshSpeedInMillis;
            AutoPostBack.Enabled = true;
        }
    }

    /// <summary>
    /// Handles the Click event of the SliderTypeObject control.
    /// </summary>
    /// <param name = "sender">The source of the event.</param>
    /// <param name = "e">The <see cref = "System.EventArgs" /> instance containing the event data.</param>
    protected void SliderTypeObject_Click(object sender, EventArgs e)
    {
        ClickSliderType(sender, ObjectsDirectory);
    }

    /// <summary>
    /// Handles the Click event of the Slider control.
    /// </summary>
    /// <param name = "sender">The source of the event.</param>
    /// <param name = "folder">The folder of the panel elements.</param>
    private void ClickSliderType(object sender, string folder)
    {
        UserControls_Slider slider = (UserControls_Slider)((Control)sender).Parent;

        string idToClick = ((Control)slider).Parent.ID;

        HouseBaseAccess controlHouseBaseAccess = new HouseBaseAccess(houseBaseAccess.HauseBasePath + folder + @"\" + idToClick);

        //1. use entervalue if any
        string entervalue = controlHouseBaseAccess.ReadText(HouseBaseAccess.ENTERVALUE_KEY, string.Empty);

        if (!string.IsNullOrEmpty(entervalue) && entervalue.Trim() != string.Empty)
        {
            scriptRunner.Value = slider.ActualVal;
            scriptRunner.RunScript(entervalue);
        }

        RefreshMainInterface();
    }

    #endregion

    #region helper functions & classes

    /// <summary>
    /// Checks that the name denotes a direct entry of the objects directory.
    /// </summary>
    private bool IsObjectEntryName(string name)
    {
        string objectsPath = Path.GetFullPath(houseBaseAccess.HauseBasePath + ObjectsDirectory);
        return string.Equals(Path.GetDirectoryName(Path.GetFullPath(Path.Combine(objectsPath, name))), objectsPath, StringComparison.OrdinalIgnoreCase);
    }

    /// <summary>
    /// Encodes a query string value for use inside a quoted script string.
    /// </summary>
    private static string EncodeForScriptUrl(string value)
    {
        return (HttpUtility.UrlEncode(value) + string.Empty).Replace("'", "%27");
    }

    /// <summary>
    /// Gets the additional style of an element.
    /// </summary>
    private static string GetSetExtendedStyle(UserControl ctrl, HouseBaseAccess houseBaseAccess)
    {
        string extendedStyle = null;

        String fontSize = houseBaseAccess.ReadText(HouseBaseAccess.TEXT_SIZE_KEY, string.Empty);

        if (!String.IsNullOrEmpty(fontSize))
        {
            int normedFontSize;

            if (!Int32.TryParse(fontSize, out normedFontSize) || normedFontSize < 0)
            {
                fontSize = "10";
            }

            extendedStyle = HouseBaseAccess.FONT_SIZE_KEY_ARTIFACT + fontSize;
        }

        if (string.IsNullOrEmpty(extendedStyle))
        {
            if ((ctrl is UserControls_RefreshPicture) || (ctrl is UserControls_CameraPicture) || (ctrl is UserControls_Frame))
            {
                extendedStyle = HouseBaseAccess.NON_CHILD_STYLE;
            }
            else
            {
                extendedStyle = string.Empty;
            }
        }

        return extendedStyle;
    }

    #endregion

    #region picture pool

    /// <summary>
    /// Updates the picture panel if the state of the objects has changed
    /// </summary>
    protected void AutoPostBack_OnTick(object sender, EventArgs e)
    {
        if (picHash != HiddenFieldPicHash.Value)
        {
            UpdatePanelPic.Update();
            HiddenFieldPicHash.Value = picHash;
        }
    }
    #endregion
}
