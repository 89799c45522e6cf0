/*
 * Builds one editor card in a script assistant for a single function call: it reads the call's
 * current arguments into at least ten text slots, looks up the function's XML description, and,
 * for a known function, builds one input control per parameter from that parameter's helper
 * string. Page_Init must run first, because CreateChildControls relies on the function description
 * and the filled slots it sets up. When the user changes a control, UserChangedInput reads the
 * parameter index from the control's ID, updates the slot, and checks the new text against the
 * parameter type, converting it where it can. It then rebuilds the call's argument list and
 * triggers a client postback of the update panel. A dropdown can be narrowed by the value chosen
 * in an earlier parameter through the linked indices, and session entries decide whether the add
 * and remove buttons show.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Text.RegularExpressions;
using System.Web.UI;
using System.Web.UI.WebControls;
using FunctionWizard;
using HouseBaseData;
using InterfacesAndClasses;
using InterfacesAndClasses2;
using InterfacesAndClasses2.ScriptRunner;
using InterfacesAndClasses2.ScriptRunner.XmlToFunctionMaper;
using ScriptRunner;
using VBScriptParser;
using VBScriptParser.ParserLogic;
using Color = System.Drawing.Color;
using GlobalParameters = HouseBaseData.GlobalParameters;

public partial class UserControls_FunctionWizard_FunctionControl : UserControl, IFunctionWizardControl
{
    /// <summary>
    /// Function names that let a parameter's value narrow later lists: CheckIfDependant tests
    /// whether FunctionName contains any of these as a substring, so a longer name that includes
    /// one of them counts too.
    /// </summary>
    public List<string> DependantFunctions = new List<string>
                                             {
                                                 "AudioPlayFavorite",
                                                 "AudioPlayRadio",
                                                 "VideoConsumerSelectSource",
                                                 "DeviceSendCommand",
                                                 "DeviceSetParameter",
                                                 "DeviceGetParameter",
                                                 "ProcessStep",
                                                 "MixerSelectInput",
                                                 "MixerSelectOutput",
                                                 "MixerSetOutputParameter",
                                                 "MoverMoveToPosition",
                                                 "MoverSavePostion",
                                                 "MoverStorePosition",
                                                 "GetMeteoValue",
                                                 "GetMeterValue",
                                                 "GetMeteringValue",
                                                 "SetMeterRate",
                                                 "SetGlobalMemo",
                                                 "GetGlobalMemo",
                                                 "SendRCUCommand",
                                                 "AlarmSectionStatus",
                                                 "AlarmSectionSet",
                                                 "TubeSelectSource",
                                                 "SetProcessorParameter",
                                                 "GetProcessorParameter",
                                                 "SetStatus",
                                                 "SetStatusTimer",
                                                 "StatusIs",
                                                 "LastStatusWas",
                                                 "ShutterUpStop",
                                                 "ShutterDownStop",
                                                 "ShutterTriState"
                                             };

    /// <summary>
    /// Access to the house base root; its path is the prefix for every folder the dropdown helpers
    /// list.
    /// </summary>
    private readonly HouseBaseAccess _hbAccess = new HouseBaseAccess(Visi2Helper.HouseBasePath);
    /// <summary>
    /// Index of the parameter whose stored input narrows later group, status and window-choice
    /// lists; -1 means none. CheckIfDependant overwrites it with the current index on each matching
    /// call, so it points to the most recent such parameter.
    /// </summary>
    private int _linkedControlId = -1;
    /// <summary>
    /// Second link index, set by the window-choice helper to its own index unless the function name
    /// contains GetMeterValue; a later window choice passes that parameter's input as its second
    /// filter.
    /// </summary>
    private int _secondLinkedId = -1;
    /// <summary>
    /// Argument texts in parameter order, one slot per parameter; Page_Init pads it to at least ten
    /// so lookups by parameter index stay in range for up to ten parameters.
    /// </summary>
    private readonly List<string> _userInput = new List<string>();
    /// <summary>
    /// Ten slots for the item text a dropdown actually shows, filled by SelectDropDownToValue at
    /// the current parameter index and used only when building captions.
    /// </summary>
    private readonly List<string> _displayedInput = new List<string> {null, null, null, null, null, null, null, null, null, null};
    /// <summary>
    /// Index of the parameter whose control CreateChildControls is building; it is also the numeric
    /// prefix of each control ID, which GetIdFromControl reads back.
    /// </summary>
    private byte _numberOfInput;

    public VBToken ParentToken { get; set; }
    public VBToken Token { get; set; }

    /// <summary>
    /// Typed view of Token; the getter casts, so Token must hold a BrickFunction whenever this is
    /// read.
    /// </summary>
    public BrickFunction BrickFunction
    {
        get { return (BrickFunction) Token; }
        set { Token = value; }
    }

    /// <summary>
    /// Function description from the XML catalogue, set in Page_Init from the function identifier
    /// and the panel language.
    /// </summary>
    public FunctionElement FunctionXmlElement { get; set; }

    public bool HideAddRemove { get; set; }

    public Hashtable LinkedDropdowns;
    /// <summary>
    /// When not null, this card edits a function inside an expression: new argument lists are
    /// mirrored into it, and the add/remove and content panels are laid out differently.
    /// </summary>
    public BrickExpression BrickExpr;


    /// <summary>
    /// Passes the tokens to the add and remove buttons, loads the current arguments into
    /// _userInput, and looks up the function description in the panel language, falling back to DE.
    /// CreateChildControls needs both FunctionXmlElement and the filled slots, so this must run
    /// first.
    /// </summary>
    protected void Page_Init(object sender, EventArgs e)
    {
        Add.ParentToken = ParentToken;
        Add.Token = Token;
        Remove.ParentToken = ParentToken;
        Remove.Token = Token;
        Add.Visible = !HideAddRemove;
        Remove.Visible = !HideAddRemove;

        // A function without arguments has a null list; its slots are then filled only by the
        // padding loop below.
        if (BrickFunction.ExprList != null)
        {
            foreach (Expression expression in BrickFunction.ExprList)
            {
                GetUserInput(expression);
            }
        }
        // Pads with nulls until ten slots exist; with ten or more arguments nothing is added.
        // Example: two arguments fill slots 0 and 1, and eight nulls follow.
        for (int i = 0; _userInput.Count < 10; i++)
        {
            _userInput.Add(null);
        }
        var mapper = new Visi2Helper(Request);
        var actualLanguage = mapper.GetPanelParameter("ActualLanguage", "DE");
        FunctionXmlElement = UserControlScriptAssistant.UserSelectedCommand(BrickFunction.Identifier.ToString(), actualLanguage);
    }

    /// <summary>
    /// Shows or hides the add/remove bar from session state. Session["IsReturn"] must be present,
    /// and on a return postback Session["LastControlId"] must be present too.
    /// </summary>
    protected void Page_Load(object sender, EventArgs e)
    {
        bool isReturn;
        // TryParse leaves isReturn false when the text is not True or False; a missing session
        // entry makes ToString throw first.
        bool.TryParse(Session["IsReturn"].ToString(), out isReturn);

        if(!IsPostBack)
        {
            // On the first load of a return view the bar stays hidden.
            if (isReturn)
            {
                addRemove.Visible = false;
                return;
            }
        }
        if (IsPostBack)
        {
            if(isReturn)
            {
                // Only the card whose client ID was stored last gets the bar back, with the add
                // button hidden so that only remove is offered.
                if(Session["LastControlId"].ToString() == ClientID)
                {
                    addRemove.Visible = true;
                    Add.Visible = false;
                    return;
                }
            }
        }
        // Reached on a return postback for every other card, which keeps the bar hidden.
        if (isReturn)
        {
            addRemove.Visible = false;
        }
    }


    /// <summary>
    /// Stores one argument's text in the next slot, so slot order follows argument order, and a
    /// null argument still takes a slot. Text that holds a comparison is cut before the first
    /// '&gt;' or, when there is none, before the first '&lt;'. Example: "x&gt;3" stores "x" and
    /// "a&lt;b" stores "a".
    /// </summary>
    private void GetUserInput(Expression expression)
    {
        string userinput = null;

        if(expression == null)
        {
            _userInput.Add(null);
            return;
        }
        if (!string.IsNullOrEmpty(expression.ToString()))
        {
            if (expression.ToString().Contains(">") || expression.ToString().Contains("<"))
            {
                userinput += expression.ToString().Substring(0, (expression.ToString().Contains(">")) ? expression.ToString().IndexOf(">", StringComparison.Ordinal) : expression.ToString().Contains("<") ? expression.ToString().IndexOf("<",StringComparison.Ordinal) : 0);
            }
        }
        // When no cut happened, the full text is stored, including an empty string.
        _userInput.Add((userinput ?? (expression.ToString())));
    }

    /// <summary>
    /// Builds the card: caption, category icon, and one labelled control per parameter. Where the
    /// argument list is missing entries or holds only nulls, it then writes a fresh list from the
    /// slots without a reload.
    /// </summary>
    protected override void CreateChildControls()
    {
        // A missing catalogue name means the call is not a known function: the card shows only the
        // inserter text with a question icon and no run button, and no parameter controls are
        // built.
        if (FunctionXmlElement.FunctionName == null)
        {
            Description.Visible = !string.IsNullOrEmpty(Description.ToolTip);
            webPanel.Visible = false;
            Caption.Text = FunctionXmlElement.FunctionInserter;
            InfoImage.Visible = false;
            var leftImagePanel = new Panel
                                 {
                                     Width = 50,
                                     Height = 50,
                                     ForeColor = Color.LightGray,
                                     CssClass = "centerChildren imageTooltip tmi-question"
                                 };
            leftImagePanel.Attributes["style"] = "margin-left:-3px;font-size:24px;";
            leftImagePanel.Attributes["Title"] = Resources.Resource.ASSISTANT_CONTROL_FUNCTION_NOT_ALTAVIO_FUNCTION;
            leftImage.Controls.Add(leftImagePanel);
            Run.Visible = false;
            return;
        }

        Panel leftImagePanel1 = new Panel();
        // The first category in this order that Categories contains picks the icon, so a function
        // listed under both Dimmer and Shutter gets the Dimmer icon; Exclude and the fallback
        // share the gear icon.
        if(FunctionXmlElement.Categories.Contains("Dimmer"))
        {
            leftImagePanel1.CssClass = "tmi-lightblup";
        }
        else if (FunctionXmlElement.Categories.Contains("Shutter"))
        {
            leftImagePanel1.CssClass = "tmi-shutter-3";
        }
        else if (FunctionXmlElement.Categories.Contains("Audio"))
        {
            leftImagePanel1.CssClass = "tmi-sound";
        }
        else if (FunctionXmlElement.Categories.Contains("Meteo"))
        {
            leftImagePanel1.CssClass = "tmi-cool";
        }
        else if (FunctionXmlElement.Categories.Contains("Relais"))
        {
            leftImagePanel1.CssClass = "tmi-power";
        }
        else if (FunctionXmlElement.Categories.Contains("Access"))
        {
            leftImagePanel1.CssClass = "tmi-lock-closed";
        }
        else if (FunctionXmlElement.Categories.Contains("Alarm"))
        {
            leftImagePanel1.CssClass = "tmi-bell";
        }
        else if (FunctionXmlElement.Categories.Contains("Time"))
        {
            leftImagePanel1.CssClass = "tmi-linewatch";
        }
        else if (FunctionXmlElement.Categories.Contains("Log"))
        {
            leftImagePanel1.CssClass = "tmi-edit";
        }
        else if (FunctionXmlElement.Categories.Contains("Device"))
        {
            leftImagePanel1.CssClass = "tmi-whiteware-tumbler";
        }
        else if (FunctionXmlElement.Categories.Contains("Special"))
        {
            leftImagePanel1.CssClass = "tmi-settings";
        }
        else if (FunctionXmlElement.Categories.Contains("Operation"))
        {
            leftImagePanel1.CssClass = "tmi-t";
        }
        else if (FunctionXmlElement.Categories.Contains("Video"))
        {
            leftImagePanel1.CssClass = "tmi-tv";
        }
        else if (FunctionXmlElement.Categories.Contains("Camera"))
        {
            leftImagePanel1.CssClass = "tmi-camera-video";
        }
        else if (FunctionXmlElement.Categories.Contains("Message"))
        {
            leftImagePanel1.CssClass = "tmi-envelope-closed";
        }
        else if (FunctionXmlElement.Categories.Contains("Exclude"))
        {
            leftImagePanel1.CssClass = "tmi-gear";
        }
        else
        {
            // Only the fallback sets a title here, and the title line below keeps it instead of
            // using the long description.
            leftImagePanel1.CssClass = "tmi-gear";
            leftImagePanel1.Attributes["title"] = "Abfrage";
        }
        leftImagePanel1.Width = 50;
        leftImagePanel1.Height = 50;
        leftImagePanel1.ForeColor = Color.LightGray;
        leftImagePanel1.CssClass += " centerChildren imageTooltip";
        leftImagePanel1.Attributes["style"] = "margin-left:-3px;font-size:30px;";
        // An empty title is replaced by the function's long description.
        leftImagePanel1.Attributes["title"] = string.IsNullOrEmpty(leftImagePanel1.Attributes["title"]) ? FunctionXmlElement.FunctionLongDescription : leftImagePanel1.Attributes["title"];
        leftImage.Controls.Add(leftImagePanel1);

        HeaderPanel.BackColor = webPanel.BackColor;

        // Inside an expression the header gets a bottom border.
        HeaderPanel.Attributes["style"] = "margin-top:10px;margin-left:10px;" + (BrickExpr != null ? "border-bottom:1px;" : string.Empty);

        Description.Attributes["style"] = "float:right;";
        Description.Visible = false;

        InfoImage.Attributes["title"] = FunctionXmlElement.FunctionLongDescription;
        InfoImage.Attributes["style"] = "color:#" + GlobalParameters.DefaultBlueColorAsHex;

        // Editing inside an expression hides the add/remove bar; the content panel is hidden
        // unless the view is a return, in which case the bar panel gets a top margin instead.
        // Session["IsReturn"] must hold True or False here, because bool.Parse throws on any other
        // text.
        if (BrickExpr != null)
        {
            addRemove.Visible = false;
            addRemovePanel.CssClass = "none";
            if(!bool.Parse(Session["IsReturn"].ToString()))
            {
                ContentPanel.CssClass = "none";
            }
            else
            {
                addRemovePanel.Attributes["style"] = "margin-top:20px;";
            }
        }


        // Any function above difficulty 1 turns on the advanced view for the session; nothing here
        // turns it off again.
        if (FunctionXmlElement.Difficulty > 1)
        {
            Session["ShowAdvanced"] = true;
        }
        

        webshortLabel.Text = FunctionXmlElement.FunctionDescription;
        webshortLabel.Visible = false;

        // Excluded functions get an overlay and a caption but no parameter controls. The argument
        // list is left as it was, because the method returns before the rewrite at its end.
        if (FunctionXmlElement.Categories.Contains("Exclude"))
        {
            ExcludeOverlay();
            SetCaption();
            return;
        }

        // One row per parameter in catalogue order, so the row index matches both the _userInput
        // slot and _numberOfInput.
        foreach (ParamStruct parameter in FunctionXmlElement.Parameters)
        {
            bool special = false;
            if (!special)
            {
                Panel panel = new Panel();
                panel.Attributes["style"] = "float:left;width:95%;height:auto;margin-bottom:15px;max-width:1000px;";
                Panel controlPanel = new Panel();
                Panel controlPanel2 = new Panel();
                controlPanel2.Attributes["style"] = "width: 275px;float:left;";
                controlPanel.Attributes["style"] = "width:200px;float:left;margin-top:4px; margin-left:15px;";

                var paraType = parameter.ParameterType;
                // The name label is added only for these type words, matched as upper-case
                // substrings; "byte 0..255" matches BYTE, and any type text containing INT, such
                // as INTEGER, matches as well.
                if (paraType.ToUpper().Contains("string".ToUpper()) || paraType.ToUpper().Contains("int".ToUpper()) || paraType.ToUpper().Contains("byte".ToUpper()) || paraType.ToUpper().Contains("Single".ToUpper()) || paraType.ToUpper().Contains("Real".ToUpper())
                    || paraType.ToUpper().Contains("Float".ToUpper()) || paraType.ToUpper().Contains("Variant".ToUpper()) || paraType.ToUpper().Contains("bool".ToUpper()))
                {
                    // The display name wins over the raw parameter name; quotes are removed from
                    // either.
                    Label label = !string.IsNullOrEmpty(parameter.ParameterDisplayName) ? new Label { Text = parameter.ParameterDisplayName.Replace("\"", "") } :
                        new Label { Text = parameter.Parametername.Replace("\"", "") };
                    Label label2 = new Label {Text = "[i]"};
                    label2.Font.Bold = false;
                    label.Font.Bold = false;
                    label.ForeColor = Color.Gray;
                    label.Attributes["style"] = "width:210px;";
                    label2.ForeColor = Color.Gray;
                    controlPanel.Controls.Add(label);
                }

                // Only the last helper of each parameter decides its control. _numberOfInput goes
                // up for every parameter, so indices stay in line with _userInput.
                Control tempControl = AddFromHlp(parameter.ParameterHelpers[parameter.ParameterHelpers.Count - 1]);
                // A helper string that matches no known helper yields null: the row then holds
                // only its label and info icon, yet the index still moves on.
                if (tempControl != null)
                {
                    if (tempControl is WebControl)
                    {
                        WebControl webControlStyle = (WebControl)tempControl;
                        webControlStyle.CssClass = webControlStyle.CssClass + " functionControl";
                    }
                    controlPanel2.Controls.Add(tempControl);

                    // A stored value that fails the type check gets a red alert icon whose tooltip
                    // names the expected type; an empty slot (null) gets no icon.
                    if(!CrossCheckInputWithType(_userInput[_numberOfInput], parameter.ParameterType.Replace("\"", "")) && _userInput[_numberOfInput] != null)
                    {
                        var alertImagePanel = new Panel
                                          {
                                              CssClass = "imageTooltip alertImage tmi-alert"
                                          };
                        alertImagePanel.Attributes["style"] = ("color:#" + GlobalParameters.DefaultRedColorAsHex) + ";float:right;top:-20px;left: 6px;position: relative;";
                        alertImagePanel.Attributes["title"] = string.Format(Resources.Resource.CONFIG_ASSISTANT_FUNCTION_PARAMETER_MUST_BE_OF_TYPE, parameter.ParameterType.Replace("\"", ""));
                        controlPanel2.Controls.Add(alertImagePanel);
                    }
                }

                _numberOfInput++;

                //Infoimage
                var infoImagePanel = new Panel
                                     {
                                         CssClass = "tmi-info imageTooltip infoImage"
                                     };
                infoImagePanel.Attributes["style"] += "margin-left:35px;color:#" + GlobalParameters.DefaultBlueColorAsHex + ";font-size: 18px;margin-top: -2px;";
                // The info icon's tooltip carries the parameter description.
                infoImagePanel.Attributes["title"] = parameter.ParameterDescription;
                controlPanel.Controls.Add(infoImagePanel);


                panel.Controls.Add(controlPanel);
                panel.Controls.Add(controlPanel2);
                PlaceHolderDescription.Controls.Add(panel);
            }
        }
        // The return-type labels are filled but kept hidden. They are filled when the type is not
        // nothing, or when a description exists that does not contain keine.
        if (FunctionXmlElement.ReturnType != null)
        {
            if(!FunctionXmlElement.ReturnType.ToUpper().Contains("nothing".ToUpper()) || (FunctionXmlElement.ReturnDescription != null && !FunctionXmlElement.ReturnDescription.ToUpper().Contains("keine".ToUpper())))
            {
                tooltipLabel.Visible = false;
                tooltipLabel.Text = Resources.Resource.CONFIG_FUNCTION_RETURN_TYPE + " : " + FunctionXmlElement.ReturnType;
                returnDescriptionLabel.Visible = false;
                returnDescriptionLabel.Text = FunctionXmlElement.ReturnDescription;
            }
        }

        SetCaption();
        ToogleButton.Attributes["style"] = "float:right;";
        // The client script toggles the parameter panel over one second and calls toogleWidth on
        // the header; return false stops the button from posting back.
        ToogleButton.OnClientClick = "$(\'#" + (webPanel.ClientID) + "\').toggle(1000);" + "toogleWidth('" + (HeaderPanel.ClientID) + "');" + " return false;";

        //If edittig a expression
        if(BrickExpr != null && HideAddRemove)
        {
            leftImage.Visible = false;
            Run.Visible = false;
        }

        //if no input is set
        if (BrickFunction.ExprList == null)
        {
            return;
        }

        // The list is rewritten from the slots when it has fewer entries than there are
        // parameters, or when every entry is null and the function takes parameters. Example:
        // three parameters and two arguments rebuild all three, with the empty numeric slot
        // written as 0. No reload is requested because the page is still being built.
        if (BrickFunction.ExprList.Count() >= FunctionXmlElement.Parameters.Count)
        {
            if (BrickFunction.ExprList.All(s => s == null) && FunctionXmlElement.Parameters.Count != 0)
            {
                SaveRenverelFunctionExprList(false);
            }
        }
        else
        {
            SaveRenverelFunctionExprList(false);
        }

        // Marks a parameterless function on the token.
        if (FunctionXmlElement.Parameters.Count == 0)
        {
            BrickFunction.HasNoParameters = true;
        }
    }

    /// <summary>
    /// Adds an overlay saying the function was created in professional mode and hides the run
    /// button; it adds no inputs.
    /// </summary>
    private void ExcludeOverlay()
    {
        Panel excludeErrorPanel = new Panel();
        Image brokenImage = new Image();
        Label excludedFunctionLabel = new Label();
        excludeErrorPanel.CssClass = "excludeOverlayFunction";
        brokenImage.ImageUrl = "~/Theme/Symbols/Assistant/False40x40.png";
        brokenImage.Attributes["style"] = "top:30px !important;margin-left:70px;";
        excludedFunctionLabel.Text = Resources.Resource.ASSISTANT_MSG_FUNCTION_CREATED_IN_PROFESSIONAL_MODE;
        excludeErrorPanel.Controls.Add(brokenImage);
        excludeErrorPanel.Controls.Add(excludedFunctionLabel);
        PlaceHolderDescription.Controls.Add(excludeErrorPanel);
        Run.Visible = false;
    }

    /// <summary>
    /// Caption text comes from the catalogue caption, with parameter names filled from the slots
    /// and, where a dropdown matched, from the displayed item text. The caption label stays hidden
    /// in both branches; the function name shows as a fallback only when the built caption is
    /// empty.
    /// </summary>
    private void SetCaption()
    {
        Caption.Text = ScriptHelper.CreateCaption(FunctionXmlElement.Caption, FunctionXmlElement.Parameternames, _userInput, _displayedInput);
        // HTML encoding keeps argument text from being read as markup inside the literal.
        LiteralCaption.Text = "<span style=\"color:Gray;font-size:15px;\">" + System.Web.HttpUtility.HtmlEncode(ScriptHelper.CreateCaption(FunctionXmlElement.Caption, FunctionXmlElement.Parameternames, _userInput, _displayedInput)) + "</span>";
        if (!string.IsNullOrEmpty(Caption.Text))
        {
            Caption.Visible = false;
            FallBackCaption.Visible = false;
        }
        else
        {
        FallBackCaption.Text = FunctionXmlElement.FunctionName;
        Caption.Visible = false;
        FallBackCaption.Visible = true;
        }
    }


    /// <summary>
    /// Turns one helper string into the input control for the parameter at _numberOfInput. The
    /// branch is chosen by the first helper name the string contains, tested in this order. The
    /// house base, status, preset and choice dropdowns and the checkbox preselect the stored slot
    /// value and call CheckIfDependant, so later parameters can filter on this one. Returns null
    /// when no helper name matches.
    /// </summary>
    private Control AddFromHlp(string helperString)
    {
        string basePath = _hbAccess.HauseBasePath + "\\";

        if (helperString.Contains("HlpDropdownHBNodes"))
        {
            string varname;
            string nodeName;

            // The second argument names a folder below the house base root.
            ExtractStringDropDown(helperString, out varname, out nodeName);

            string locationPath = basePath + nodeName;

            DropDownList drop = CreateDropdown(_numberOfInput, varname);
            ListItemCollection items = drop.Items;
            var hashSet = new List<string>();
            // One item per subfolder: the text is the entry's description or name with underscores
            // turned into spaces, and the value is the entry name. A repeated text gets the entry
            // name appended, so two folders described as Hall with entries A and B give "Hall" and
            // "Hall (B)".
            foreach (string directory in Directory.GetDirectories(locationPath))
            {
                HouseBaseAccess hlpAccess = new HouseBaseAccess(directory);

                string entryName = hlpAccess.GetDescOrEntryName().Replace("_"," ");

                ListItem item;
                if (!hashSet.Contains(entryName))
                {
                    item = new ListItem(entryName, hlpAccess.EntryName);
                    hashSet.Add(entryName);
                }
                else
                {
                    item = new ListItem(entryName + " (" + hlpAccess.EntryName + ")", hlpAccess.EntryName);
                }

                // An item equal to one already in the list is skipped.
                if(!items.Contains(item))
                {
                    items.Add(item);
                }
            }
            // A stored value that is not found is appended and selected by SelectDropDownToValue,
            // so it survives the next save.
            if (_userInput[_numberOfInput] != null)
            {
                SelectDropDownToValue(drop, items, _userInput[_numberOfInput]);
            }
            CheckIfDependant();
            return drop;
        }
        if (helperString.Contains("HlpDropdownHBGroups"))
        {
            string varname;
            string nodeName;

            ExtractStringDropDown(helperString, out varname, out nodeName);

            var locationPath = basePath + nodeName;


            // With a linked parameter, its stored value, with quotes and backslashes removed, is
            // appended as a subfolder, so the group list follows the choice made in that earlier
            // parameter. Example: a linked value of Kitchen in quotes adds \Kitchen to the path.
            string input = (_linkedControlId != -1) ? _userInput[_linkedControlId] != null ? "\\" + _userInput[_linkedControlId].Replace("\"","").Replace("\\","") : string.Empty : string.Empty;

            locationPath += input;

            DropDownList drop = CreateDropdown(_numberOfInput, varname);
            ListItemCollection items = drop.Items;

            // Items are read from the InGroups.txt file in that folder.
            items.AddRange(ScriptHelper.GetValuesFromFile(locationPath, "InGroups.txt"));

            if (_userInput[_numberOfInput] != null)
            {
                SelectDropDownToValue(drop, items, _userInput[_numberOfInput]);
            }
            CheckIfDependant();
            return drop;
        }


        if (helperString.Contains("HlpDropdownHBFiles"))
        {
            string varname;
            string nodeName;
            ExtractStringDropDown(helperString, out varname, out nodeName);

            var locationPath = basePath + nodeName;

            DropDownList drop = CreateDropdown(_numberOfInput, varname);
            ListItemCollection items = drop.Items;

            // Lists the files matching *.txt in the folder; the next branch lists every file
            // instead.
            items.AddRange(ScriptHelper.GetFilesFromLocation(locationPath, "*.txt", true));

            if (_userInput[_numberOfInput] != null)
            {
                SelectDropDownToValue(drop, items, _userInput[_numberOfInput]);
            }
            CheckIfDependant();
            return drop;
        }

        if (helperString.Contains("HlpDropdownExtFiles"))
        {
            string varname;
            string nodeName;
            ExtractStringDropDown(helperString, out varname, out nodeName);

            var locationPath = basePath + nodeName;

            DropDownList drop = CreateDropdown(_numberOfInput, varname);
            ListItemCollection items = drop.Items;

            items.AddRange(ScriptHelper.GetFilesFromLocation(locationPath, "*", false));
            if (_userInput[_numberOfInput] != null)
            {
                SelectDropDownToValue(drop, items, _userInput[_numberOfInput]);
            }
            CheckIfDependant();
            return drop;
        }

        if (helperString.Contains("HlpDropdownSetStatus"))
        {
            // The name is the text from the opening parenthesis up to just before the closing one,
            // with quotes removed.
            var varname = helperString.Substring(helperString.IndexOf('('), helperString.IndexOf(')') - helperString.IndexOf('(')).Replace("\"", string.Empty);

            DropDownList drop = CreateDropdown(_numberOfInput, varname);
            ListItemCollection items = drop.Items;



            // Status entries are the folders under Controls\status, narrowed by the linked
            // parameter's value in the same way as the group list.
            var locationPath = basePath + "Controls\\status";

            string input = _linkedControlId != -1 ? _userInput[_linkedControlId] != null ? "\\" + _userInput[_linkedControlId].Replace("\"", "").Replace("\\","") : string.Empty : string.Empty;

            locationPath += input;

            items.AddRange(ScriptHelper.GetDirsFromLocation(locationPath, "*"));
            if (_userInput[_numberOfInput] != null)
            {
                SelectDropDownToValue(drop, items, _userInput[_numberOfInput]);
            }
            CheckIfDependant();
            return drop;
        }

        if (helperString.Contains("HlpDropdownHBPresets"))
        {
            string varname;
            string nodeName;
            ExtractStringDropDown(helperString, out varname, out nodeName);

            // Collects the Presets subfolders of every folder under the node; the hash set drops
            // items that ListItem treats as equal.
            var files = new HashSet<ListItem>();
            foreach (ListItem item in ScriptHelper.GetDirsFromLocation(basePath + nodeName, "*"))
            {
                var locationPath = basePath + nodeName + "\\" + item.Value + "\\Presets";
                foreach (ListItem itema in ScriptHelper.GetDirsFromLocation(locationPath, "*"))
                {
                    files.Add(itema);
                }
            }

            DropDownList drop = CreateDropdown(_numberOfInput, varname);
            ListItemCollection items = drop.Items;

            items.AddRange(files.Cast<ListItem>().ToArray());

            if (_userInput[_numberOfInput] != null)
            {
                SelectDropDownToValue(drop, items, _userInput[_numberOfInput]);
            }
            CheckIfDependant();
            return drop;
        }

        if (helperString.Contains("HlpDropdownChoice"))
        {
            string varname;

            string[] values = ExtractStringWindow(helperString, out varname);

            DropDownList drop = CreateDropdown(_numberOfInput, varname);
            ListItemCollection items = drop.Items;

            // The second piece lists choices as label=value pairs joined by '|'. The label is the
            // text before the first '=' without quotes; the value is the rest, with quotes, '>',
            // '%', ')' and spaces removed. Example: A=1) gives label A and value 1. Every pair
            // must contain '=', because Remove is called with its position.
            string[] result = values[1].Split('|');
            foreach (string s in result)
            {
                ListItem item = new ListItem(s.Remove(s.IndexOf("=", StringComparison.Ordinal)).Replace("\"", string.Empty))
                                                 { Value = s.Substring(s.IndexOf("=", StringComparison.Ordinal) + 1).Replace("\"", string.Empty).Replace(">", string.Empty).Replace("%", string.Empty).Replace(")", string.Empty).Replace(" ", string.Empty) };
                items.Add(item);
            }
            if (_userInput[_numberOfInput] != null)
            {
                SelectDropDownToValue(drop, items, _userInput[_numberOfInput]);
            }
            CheckIfDependant();
            return drop;
        }

        if (helperString.Contains("HlpWindowCheckbox"))
        {
            string varname;
            var values = ExtractStringWindow(helperString, out varname);
            
            // A stored value wins over the helper's default, which is the second piece up to ')'.
            // Either text must read as True or False, in any case, or bool.Parse throws.
            bool checkState;
            if(_userInput[_numberOfInput] != null)
            {
                checkState = bool.Parse(_userInput[_numberOfInput].Trim().Replace("\"", ""));
            }
            else
            {
                checkState = bool.Parse(values[1].Substring(0, values[1].IndexOf(')')));
            }
          
            // The ID starts with the parameter index, which GetIdFromControl reads back when the
            // box changes.
            CheckBox check = new CheckBox { ID = _numberOfInput + varname, Text = varname };
            check.CheckedChanged += UserChangedInput;
            check.Checked = (checkState);
            CheckIfDependant();
            return check;
        }

        if (helperString.Contains("HlpInput"))
        {
            string varname;
            string[] values = ExtractStringWindow(helperString, out varname);
            values[1] = values[1].Substring(0, values[1].Length);
            // The second piece is the box width and must be an integer.
            int inputSize = int.Parse(values[1]);
            try
            {
                // The third piece, without its first character and its last three, is the default;
                // when the piece is missing or too short for that, the default is null.
                values[2] = values[2].Substring(1, values[2].Length - 4);
            }
            catch
            {
                values[2] = null;
            }

            // An empty slot takes the default, so the next save writes the default instead of
            // nothing.
            var input = _userInput[_numberOfInput] ?? values[2];

            if(_userInput[_numberOfInput] == null)
            {
                _userInput[_numberOfInput] = values[2];
            }

            var textbox = new TextBox { ID = _numberOfInput + varname };
            textbox.TextChanged += UserChangedInput;
            // The shared styling sets height 25 and width 250; the next lines override both with
            // the helper's size.
            SetControlStyling(textbox);
            textbox.Height = 19;
            textbox.Width = inputSize;
            if (!string.IsNullOrEmpty(input))
            {
                textbox.Text = input.Replace("\"", string.Empty);
            }

            int intResult;
            // Text that is not an integer always stays a text box; only integer text can become a
            // slider.
            if(!int.TryParse(textbox.Text.Replace("\"",""), out intResult))
            {
                return textbox;
            }

            // Non-string parameters with integer text may get a slider, and their stored slot
            // loses its quotes so that it compares equal to the slider's output later.
            if(!FunctionXmlElement.Parameters[_numberOfInput].ParameterType.ToUpper().Contains("string".ToUpper()))
            {
                var returnString = _userInput[_numberOfInput];
                if(returnString != null)
                {
                    _userInput[_numberOfInput] = returnString.Replace("\"","");
                }
                var slider = (UserControls_Slider)LoadControl("~/UserControls/Slider.ascx");

                slider.DisableProgressEvents = true;
                if(input != null)
                {
                    // The input shown sets the starting value, with quotes removed.
                    slider.ActualVal = int.Parse(input.Trim().Replace("\"", ""));
                }
                // Shutter values are shown inverted: a stored 55 appears as 200, and
                // GetUserInputFrom turns 200 back into 55.
                if (FunctionXmlElement.Categories.Contains("Shutter"))
                {
                    slider.ActualVal = 255 - slider.ActualVal;
                }
		// Same index-prefixed ID scheme as the other controls.
		slider.ID = ((_numberOfInput) + (varname));
                slider.Width = 250;
                slider.Height = 30;


                // Any exception while setting up the slider, such as a digit run too large for
                // int, falls through to the text box below.
                try
                {
                    // The maximum is the run of digits at the end of the type text: "byte 0..255"
                    // gives 255, while a type ending in any other character gives an empty match
                    // and keeps the text box.
                    var maxVal = Regex.Match(FunctionXmlElement.Parameters[_numberOfInput].ParameterType.Replace("\"", ""), @"(\d)*$", RegexOptions.Singleline).ToString();

                    if(!string.IsNullOrWhiteSpace(maxVal))
                    {
                        slider.MaxVal = int.Parse(maxVal);
                        slider.Click += UserChangedInput;

                        // By operator precedence this reads as (maximum above 1 and type contains
                        // byte) or type contains int; any other type, such as a float with a
                        // range, keeps the text box even though the click handler is already
                        // wired.
                        if (slider.MaxVal > 1 && FunctionXmlElement.Parameters[_numberOfInput].ParameterType.ToLower().Contains("byte") ||
                            FunctionXmlElement.Parameters[_numberOfInput].ParameterType.ToLower().Contains("int"))
                        {
                            // The name fragments rot, gun and blau each set a progress colour;
                            // when several match, the last one checked wins.
                            if (FunctionXmlElement.Parameters[_numberOfInput].Parametername.ToLower().Contains("rot"))
                            {
                                slider.ProgressColor = "FF0000";
                            }
                            if (FunctionXmlElement.Parameters[_numberOfInput].Parametername.ToLower().Contains("gun"))
                            {
                                slider.ProgressColor = "33FF00";
                            }
                            if (FunctionXmlElement.Parameters[_numberOfInput].Parametername.ToLower().Contains("blau"))
                            {
                                slider.ProgressColor = "0066FF";
                            }
                            if (FunctionXmlElement.Parameters[_numberOfInput].ParameterType.ToLower().Contains("int"))
                            {
                                // int types whose text contains 360 use the hue slider.
                                if (FunctionXmlElement.Parameters[_numberOfInput].ParameterType.ToLower().Contains("360"))
                                {
                                    slider.Type = "hue";
                                }
                            }
                            return slider;
                        }
                    }
                }
                catch
                {
                }
            }
                return textbox;
        }

        // A choice list whose items come from ScriptHelper.GetHlpWindowChoice, with the fourth
        // piece as the list name and the inputs of both linked parameters as filters (empty when
        // unset).
        if (helperString.Contains("HlpWindowChoice"))
        {
            string varName;
            string[] values = ExtractStringWindow(helperString, out varName);
            string input = _userInput[_numberOfInput] ?? values[2];
            string name = values[3];
            // An empty input, or a bare pair of quotes, counts as no input.
            if(string.IsNullOrEmpty(input) || input == "\"\"")
            {
                input = string.Empty;
            }
            var select = new DropDownList { ID = _numberOfInput + varName,Text = input};
            SetControlStyling(select);
            try
            {
                select.Items.AddRange(ScriptHelper.GetHlpWindowChoice(name, varName, _hbAccess.HauseBasePath, _linkedControlId != -1 ? _userInput[_linkedControlId] : string.Empty,_secondLinkedId != -1 ? _userInput[_secondLinkedId] : string.Empty));
            }
            catch (Exception exception)
            {
                // A failure while loading items is shown as an item holding the exception message
                // and source, so the card still renders.
                select.Items.Add(exception.Message + " " + exception.Source);
            }

            if (_userInput[_numberOfInput] != null)
            {
                SelectDropDownToValue(select, select.Items, _userInput[_numberOfInput]);
            }
            // Unless the function is GetMeterValue, this parameter becomes the second link for any
            // later window choice.
            if (!FunctionXmlElement.FunctionName.ToUpper().Contains("GetMeterValue".ToUpper()))
            {
                _secondLinkedId = _numberOfInput;
            }
            return select;
        }

        return null;
    }

    /// <summary>
    /// Every dropdown gets an ID made of its parameter index followed by the name, then the shared
    /// styling, which also adds an empty first item.
    /// </summary>
    private DropDownList CreateDropdown(byte id, string name)
    {
        var dropdownlist = new DropDownList { ID = id + name };
        SetControlStyling(dropdownlist);
        return dropdownlist;
    }

    /// <summary>
    /// Splits the helper on commas. The first piece keeps the text from two characters after '(' up
    /// to, but not including, its last character; the second piece loses its first character and
    /// its last three. Example: Hlp("Name" gives Name. The helper needs at least one comma and
    /// pieces long enough for these cuts, or Substring throws.
    /// </summary>
    private static void ExtractStringDropDown(string complete, out string varname, out string nodename)
    {
        var splits = Regex.Split(complete, ",");
        splits[0] = splits[0].Substring(splits[0].IndexOf("(", StringComparison.Ordinal) + 2,
                                        splits[0].Length - splits[0].IndexOf("(", StringComparison.Ordinal) - 3);
        splits[1] = splits[1].Substring(1, splits[1].Length - 4);
        varname = splits[0];
        nodename = splits[1];
    }
    
    /// <summary>
    /// Same name extraction as ExtractStringDropDown, but it returns every piece, with the first
    /// replaced by the name, so callers read the remaining arguments by position.
    /// </summary>
    private static string[] ExtractStringWindow(string complete, out string varname)
    {
        var splits = Regex.Split(complete, ",");
        splits[0] = splits[0].Substring(splits[0].IndexOf("(", StringComparison.Ordinal) + 2,
                                        splits[0].Length - splits[0].IndexOf("(", StringComparison.Ordinal) - 3);
        varname = splits[0];
        return splits;
    }

    /// <summary>
    /// Text boxes and dropdowns both post back on change. Only dropdowns get the change handler
    /// here; text box handlers are added by their callers. Dropdowns also get an empty first item,
    /// so an unset parameter can show blank.
    /// </summary>
    private void SetControlStyling(Control control)
    {
        if (control is TextBox)
        {
            var textbox = (TextBox)control;
            textbox.CssClass = "paramterControl";
            textbox.ForeColor = System.Drawing.Color.Black;
            textbox.BackColor = Color.White;
            textbox.BorderColor = Color.FromArgb(50, 50, 50);
            textbox.BorderStyle = BorderStyle.Groove;
            textbox.Height = 25;
            textbox.Attributes["style"] = "border-radius: 5px;padding-left:5px;";
            textbox.Width = 250;
            textbox.AutoPostBack = true;
        }
        if (control is DropDownList)
        {
            var drop = (DropDownList)control;
            drop.ForeColor = System.Drawing.Color.Black;
            drop.BackColor = Color.White;
            drop.BorderColor = Color.FromArgb(50, 50, 50);
            drop.Font.Bold = true;
            drop.Height = 25;
            drop.Width = 250;
            drop.Attributes["style"] = "border-radius: 5px;padding-left:5px;";
            drop.AutoPostBack = true;
            drop.SelectedIndexChanged += UserChangedInput;
            drop.Items.Add("");
        }
    }

    /// <summary>
    /// Selects the item whose text or value equals setString once quotes and parentheses are
    /// removed and the text is trimmed and lowercased, and records the matched item's text for the
    /// caption. A value with no match is appended and selected, with a not-found note when the slot
    /// holds text, so the stored value is kept.
    /// </summary>
    private void SelectDropDownToValue(DropDownList dropDown, ListItemCollection items, string setString)
    {
        // Dropdowns from CreateDropdown already hold the empty item, so they take this branch; a
        // dropdown with no items at all gets only the no-entries message.
        if (dropDown.Items.Count > 0)
        {
            int i = 0;
           
            // Example: a stored (On) and an item text "on" both become on and match.
            string replaced = setString.Replace("\"", "").Replace("(", "").Replace(")", "").Trim().ToLower();
            
            foreach (ListItem item in items)
            {
                var text = item.Text.Replace("\"", "").Replace("(", "").Replace(")", "").Trim().ToLower();
                var value = item.Value.Replace("\"", "").Replace("(", "").Replace(")", "").Trim().ToLower();
                
                if (text.Equals(replaced) || value.Equals(replaced))
                {
                    dropDown.SelectedIndex = i;
                    _displayedInput[_numberOfInput] = item.ToString();
                    break;
                }
                i++;
                
            }

            // i stays below the item count only when the loop found a match.
            if (i < items.Count)
            {
                return;
            }
            if(string.IsNullOrEmpty(_userInput[_numberOfInput]))
            {
                items.Add(setString);
                // SelectedValue picks the appended item because its value is setString.
                dropDown.SelectedValue = setString;
            }
            else
            {
                items.Add(new ListItem(setString + " " + Resources.Resource.MSG_ERROR_NOT_FOUND,setString));
                dropDown.SelectedValue = setString;
            }
        }
        else
        {
            items.Add(new ListItem(Resources.Resource.CONFIG_ASSISTANT_FUNCTION_NO_ENTRIES_FOUND_IN_HOUSEBASE, string.Empty));
        }
    }

    public static string ConvertHtmltoCs(string text)
    {
        Visi2Helper.UrlDecode(text);
        return text;
    }

    /// <summary>
    /// Reads a control back as slot text: checkboxes give True or False, sliders give their value
    /// rounded up (inverted from 255 for shutters), dropdowns give their selected value with
    /// boolean text normalised, and empty text boxes give null.
    /// </summary>
    private string GetUserInputFrom(Control control)
    {
        if (control is CheckBox)
        {
            return (((CheckBox)control).Checked).ToString();
        }
        if (control is UserControls_Slider)
        {
            if(FunctionXmlElement.Categories.Contains("Shutter"))
            {
                // Example: a slider at 199.2 rounds up to 200 and is stored as 55.
                var revVal = 255 - (int)Math.Ceiling(((UserControls_Slider)control).ActualVal);
                return ((revVal)).ToString(CultureInfo.InvariantCulture);
            }
            else
            {
                return ((int)Math.Ceiling(((UserControls_Slider)control).ActualVal)).ToString(CultureInfo.InvariantCulture);
            }
        }
        if (control is DropDownList)
        {
            bool boolcontrol;
            // Boolean text is rewritten through bool, so true becomes True; any other value passes
            // through unchanged.
            return !bool.TryParse(((DropDownList)control).SelectedValue, out boolcontrol) ? ((DropDownList)control).SelectedValue : boolcontrol.ToString();
        }
        if (control is TextBox)
        {
            return !string.IsNullOrEmpty(((TextBox)control).Text) ? ((TextBox)control).Text : null;
        }
        return null;
    }

    /// <summary>
    /// Takes the parameter index from the first underscore-and-digit pair in the client ID, reading
    /// only that one digit. Example: a client ID ending in _3Level gives 3, as long as no earlier
    /// part of the ID has an underscore followed by a digit. Indices 0 to 9 fit, and an ID with no
    /// such pair makes the parse of the empty match throw.
    /// </summary>
    private static int GetIdFromControl(Control control)
    {
        Match match = Regex.Match(control.ClientID, @"_\d");
        int id = int.Parse(match.Value.Substring(1));

        return id;
    }

    /// <summary>
    /// Handles a change in any parameter control: finds the parameter index and ignores changes
    /// that leave the stored value the same. Otherwise it stores the new text, converts it where it
    /// fails the type check, and rebuilds the argument list with a reload.
    /// </summary>
    private void UserChangedInput(object sender, EventArgs eventArgs)
    {
        Control control = (Control)sender;

        int idfromcontrol = GetIdFromControl(control);

        string type = FunctionXmlElement.Parameters[idfromcontrol].ParameterType.Replace("\"", "");

        // A stored 0 counts as unchanged when the control now gives empty text, 0.0 or 0.00.
        if(_userInput[idfromcontrol] == "0")
        {
            if (string.IsNullOrEmpty(GetUserInputFrom(control)) || GetUserInputFrom(control) == "0.0" || GetUserInputFrom(control) == "0.00")
            {
                return;
            }
        }
        // A stored False counts as unchanged when the control now gives empty text.
        if(_userInput[idfromcontrol] == "False")
        {
            if (string.IsNullOrEmpty(GetUserInputFrom(control)))
            {
                return;
            }
        }
        double numberTemp;
        // Numeric text is compared once more in its invariant double form, so a differently
        // written number that parses to the stored text counts as unchanged.
        bool isDouble = double.TryParse(GetUserInputFrom(control), out numberTemp);
        if (_userInput[idfromcontrol] == GetUserInputFrom(control) || (isDouble && _userInput[idfromcontrol] == numberTemp.ToString(CultureInfo.InvariantCulture)))
        {
            return;
        }


        _userInput[idfromcontrol] = GetUserInputFrom(control);

        //checks if input type matches the expected type of the parameter
        //if not attempts to convert value to right type and continues

        string newValue;
        // When the new text fails the type check but can be converted, the converted text replaces
        // it; otherwise the raw text stays.
        if(!CrossCheckInputWithType(_userInput[idfromcontrol], type))
        {
            if(AttemptToConvertValueToType(_userInput[idfromcontrol], type, out newValue))
            {
                _userInput[idfromcontrol] = newValue;
            }
        }
        SaveRenverelFunctionExprList();
    }

    /// <summary>
    /// Checks text against a parameter type such as "byte 0..255". The type word is the first run
    /// of letters; the lower bound is the number right after the first word and its spaces, and the
    /// upper bound is the run of digits at the end. Example: "float 0..100" gives bounds 0 and 100,
    /// so 150 fails; "byte [0..255]" finds neither bound and keeps 0 and double.MaxValue.
    /// </summary>
    private static bool CrossCheckInputWithType(string value, string type)
    {
        //LOWER AND UPPER BOUNDS OF DOUBLE BY TYPE EXPRESSION
        var lowerLimit = 0.0;
        var upperLimit = double.MaxValue;

        string getbound = Regex.Match(type, @"(?<=^\w+\s+)\d+").Value;
        if(!string.IsNullOrWhiteSpace(getbound))
        {
            // A failed parse sets lowerLimit to 0, the same as its default.
            double.TryParse(getbound, out lowerLimit);
        }

        string upperLimitString = Regex.Match(type, @"(\d)*$", RegexOptions.Singleline).ToString();
        if (!string.IsNullOrWhiteSpace(upperLimitString))
        {
            double.TryParse(upperLimitString, out upperLimit);
        }


            switch (Regex.Match(type, @"\b[A-Za-z]+\b", RegexOptions.Singleline).Value.ToLower())
        {
            case "bool":
            case "boolean":
            case "bit":
                // 0 and 1 count as booleans, as do True and False in any case.
                return value == "0" || value == "1" ? true : bool.TryParse(value, out bool _);
            case "int":
            case "integer":
                // int ignores the bounds.
                return int.TryParse(value, out int _);
            case "byte":
                {
                    if (byte.TryParse(value, out byte tempByte))
                    {
                        // Bytes and floats must lie within the bounds; with no bound in the type,
                        // the lower limit of 0 still rejects negative floats.
                        return tempByte >= lowerLimit ? tempByte <= upperLimit : false;
                    }
                    return false;
                }
            case "float":
            case "single":
            case "real":
                if (float.TryParse(value, out float tempFloat))
                {
                    return tempFloat >= lowerLimit ? tempFloat <= upperLimit : false;
                }
                return false;
            // Text counts as a string only when it reads as neither a boolean nor a number, so 12
            // and True fail the check for a string parameter.
            case "string":
                if (bool.TryParse(value, out bool _))
                {
                    return false;
                }
                return !float.TryParse(value, out float _);
            case "variant":
                return true;
            // Unknown type words fail, including an empty one.
            default:
                return false;
        }
    }

    /// <summary>
    /// Converts by the whole type text in lower case, so only the exact spellings listed match:
    /// "byte 0..255" converts, "byte 0..100" returns false. Returns true with the converted text in
    /// newValue, or false with newValue empty.
    /// </summary>
    private static bool AttemptToConvertValueToType(string value, string type, out string newValue)
    {
        bool hasConvertet = false;

        newValue = "";

        switch (type.ToLower())
        {
            case "bool":
            case "boolean":
            case "bit":
            // byte 0..1 is converted like a boolean: only True or False text converts, so 1 does
            // not.
            case "byte 0..1":
                if (bool.TryParse(value, out bool tempbool))
                {
                    hasConvertet = true;
                    newValue = tempbool.ToString();
                }
                break;
            case "int":
            case "integer":
                if (int.TryParse(value, out int tempInt))
                {
                    hasConvertet = true;
                    newValue = tempInt.ToString(CultureInfo.InvariantCulture);
                }
                break;
            case "byte 0..255":
            case "byte [0..255]":
            case "byte":
                // Whole numbers from 0 to 255 only; uint parsing rejects negative values.
                if (uint.TryParse(value, out uint tempByte) && tempByte <= 255)
                {
                    hasConvertet = true;
                    newValue = tempByte.ToString(CultureInfo.InvariantCulture);
                }
                break;
            case "float":
            case "single":
            case "real":
                if (double.TryParse(value, out double tempDouble))
                {
                    hasConvertet = true;
                    newValue = tempDouble.ToString(CultureInfo.InvariantCulture);
                }
                break;
            case "string":
                // Any text converts to a string by wrapping it in double quotes; a null value
                // gives a bare pair of quotes.
                newValue = "\"" + value + "\"";
                hasConvertet = true;
                break;
        }

        return hasConvertet;
    }

    /// <summary>
    /// Rebuilds BrickFunction.ExprList from the slots, one expression per catalogue parameter in
    /// order, choosing the literal kind from the parameter type with quotes removed and in lower
    /// case. A function with no parameters gets a null list. With reloadPage true, a startup script
    /// posts back the function update panel so the card is rebuilt with the new arguments.
    /// </summary>
    private void SaveRenverelFunctionExprList(bool reloadPage = true)
    {

        Sequence<Expression> mySequence = null;
        int counter = 0;

        // Works on a copy and takes its first entry for each parameter, removing it after use, so
        // _userInput keeps all its slots.
        var inputs = new List<string>(_userInput);

        for (; counter < FunctionXmlElement.Parameters.Count; counter++)
        {
            ParamStruct parameter = FunctionXmlElement.Parameters[counter];
            // Only these exact numeric type names take this branch; numeric types with other range
            // spellings, such as "float 0..100", fall through to the string branch below.
            if (parameter.ParameterType.Replace("\"", "").ToLower() == ("int") || parameter.ParameterType.Replace("\"", "").ToLower() == ("integer") || parameter.ParameterType.Replace("\"", "").ToLower() == ("byte 0..255") || parameter.ParameterType.Replace("\"", "").ToLower() == ("byte [0..255]") || parameter.ParameterType.Replace("\"", "").ToLower() == ("byte") || parameter.ParameterType.Replace("\"", "").ToLower() == ("float") || parameter.ParameterType.Replace("\"", "").ToLower() == ("single") || parameter.ParameterType.Replace("\"", "").ToLower() == ("real"))
            {
                // Every parameter, the first included: an empty numeric input is written as 0 so
                // the argument list keeps its positions. Input that does not pass the type check,
                // for example "abc" for "int", is kept as a StringLiteral rather than dropped, so
                // the argument count still matches the parameter count.
                var literal = new IntLiteral(inputs.First());
                Expression argument = string.IsNullOrEmpty(inputs.First()) ? new IntLiteral("0") : !CrossCheckInputWithType(inputs.First(), parameter.ParameterType.Replace("\"", "").ToLower()) ? new StringLiteral(inputs.First()) : (Expression)literal;
                if (mySequence == null)
                {
                    mySequence = new Sequence<Expression>(argument);
                }
                else
                {
                    mySequence.AddElement(null, argument);
                }
            }
            else if (parameter.ParameterType.Replace("\"", "").ToLower() == ("bool") || parameter.ParameterType.Replace("\"", "").ToLower() == ("boolean") || parameter.ParameterType.Replace("\"", "").ToLower() == ("bit") || parameter.ParameterType.Replace("\"", "").ToLower() == ("byte 0..1"))
            {
                // Boolean types accept 0 and 1 as integer literals, and true or false in any case
                // as keywords spelled as typed.
                bool handled = false;
                if (inputs.First() != null)
                {
                    switch (inputs.First().ToLower())
                    {
                        case "0":
                        case "1":
                            var literal = new IntLiteral(inputs.First());
                            if (mySequence == null)
                            {
                                mySequence = new Sequence<Expression>(literal);
                            }
                            else
                            {
                                mySequence.AddElement(null, literal);
                            }
                            handled = true;
                            break;
                        case "false":
                        case "true":
                            var outputbool = new BoolLiteral(new KeywordToken(inputs.First()));
                            if (mySequence == null)
                            {
                                mySequence = new Sequence<Expression>(outputbool);
                            }
                            else
                            {
                                mySequence.AddElement(null, outputbool);
                            }
                            handled = true;
                            break;
                    }
                }
                // Anything else becomes False, except integers above 0 or exactly -1, which become
                // True. Example: 2 and -1 give True, while -2, abc and null give False.
                if (!handled)
                {
                    var outBool = new BoolLiteral(new KeywordToken("False"));
                    int intParse;
                    if (int.TryParse(inputs.First(), out intParse))
                    {
                        if (intParse > 0 || intParse == -1)
                        {
                            outBool = new BoolLiteral(new KeywordToken("True"));
                        }
                    }
                    if (mySequence == null)
                    {
                        mySequence = new Sequence<Expression>(outBool);
                    }
                    else
                    {
                        mySequence.AddElement(null, outBool);
                    }
                }
            }
            else
            {

                // Every other type, string included, is stored as a string literal of the slot
                // text as it stands.
                var outputString = new StringLiteral(inputs.First());
                if (mySequence == null)
                {
                    mySequence = new Sequence<Expression>(outputString);
                }
                else
                {
                    mySequence.AddElement(null, outputString);
                }
            }
            // Removing the first entry brings the next slot to the front for the next parameter.
            inputs.Remove(inputs.First());
            if (FunctionXmlElement.Parameters.Count < counter + 1)
            {
                break;
            }
        }
        // The token's previous argument list is replaced entirely.
        BrickFunction.ExprList = mySequence;

        // An expression that embeds this function shares the new list.
        if (BrickExpr != null)
        {
            BrickExpr.ExprList = BrickFunction.ExprList;
        }

        if(reloadPage)
        {
            // The postback targets the function update panel by its client ID.
            ScriptManager.RegisterStartupScript(Page, typeof(string), "manualPostBack", "__doPostBack(\'" + FunctionUpdatePanel.ClientID + "\', '');", true);
        }
    }

    /// <summary>
    /// When the function name contains any dependant name, the current parameter index becomes the
    /// linked index, so later group, status and window-choice lists are narrowed by this
    /// parameter's value. Example: in DeviceSetParameter, a dropdown as the first parameter sets
    /// the link to 0.
    /// </summary>
    private void CheckIfDependant()
    {
        foreach (var dependantFunction in DependantFunctions.Where(dependantFunction => FunctionXmlElement.FunctionName.Contains(dependantFunction)))
        {
            _linkedControlId = _numberOfInput;
        }
    }

    /// <summary>
    /// Runs the whole token text as a script. A blank result from RunScript shows a green ok icon
    /// and any other result a red cancel icon; a startup script then fades out the result panel
    /// over two seconds.
    /// </summary>
    protected void Run_OnClick(object sender, EventArgs e)
    {
        if (string.IsNullOrWhiteSpace (ScriptRunnerWrapper.RunScript(Token.ToString())))
        {
            RunEvalImage.Visible = true;
            RunEvalImage.CssClass = "tmi-ok";
            RunEvalImage.Attributes["style"] = "font-size:28px;margin-right:15px;color:#" + GlobalParameters.DefaultGreenColorAsHex;
        }
        else
        {
            RunEvalImage.Visible = true;
            RunEvalImage.CssClass = "tmi-cancel";
            RunEvalImage.Attributes["style"] = "font-size:28px;margin-right:15px;color:#" + GlobalParameters.DefaultRedColorAsHex;

        }
        ScriptManager.RegisterStartupScript(Page, Page.GetType(), "fadeout", "$('.RunEvalPanel').fadeOut(2000);", true);
    }
}
