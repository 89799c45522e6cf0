/*
 * Creates a relation between two house base elements named in the query string by writing command
 * text from the second element (the actor) into a program text of the first (the sensor), or, for
 * an IA display sensor, by copying a panel template into its folder. Page_Load rebuilds both
 * HouseBaseAccess objects from elem1 and elem2 on every request, and on the first request fills
 * the What, When and Action lists according to the sensor type. On Save, CustomValidation checks
 * whether any target program already holds code and, if so, makes the user pick an action first.
 * ButtonSaveClicked then routes to SaveRelationIADisplay or to SaveRelationSensor, which writes
 * each affected program through SaveRelation. Each line of new command text is tagged with the
 * actor's marker from GetDragDropPostFix, and markers of that form are what
 * GetListOfPrgsToCheckToOverwrite searches for.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Web.UI;
using System.Web.UI.WebControls;
using HouseBaseData;
using InterfacesAndClasses;
using InterfacesAndClasses2;

public partial class Panels_Computer_Map_PopUpCreateRelation : Visi2PageBase
{
    /// <summary>
    /// Action codes stored as values of ListBoxAction items by InitActions and matched in
    /// SaveRelation's switch; they decide what happens to a program that already holds code.
    /// </summary>
    private const string ACTION_OVERWRITE = "overwrite";
    private const string ACTION_ADD = "add";
    private const string ACTION_COMMENT = "comment";
    private const string ACTION_NO_ACTION = "noaction";

    /// <summary>
    /// Sensor element built from the elem1 query value; its program texts are the ones written. It
    /// is rebuilt in Page_Load on every request, so each handler relies on Page_Load having run
    /// first.
    /// </summary>
    private HouseBaseAccess _hbaSensor;
    /// <summary>
    /// Actor element built from the elem2 query value; it supplies the commands, the entry name and
    /// the marker written into the sensor.
    /// </summary>
    private HouseBaseAccess _hbaActor;
    
    /// <summary>
    /// Runs on every request, postbacks included; lists and labels are filled only on the first
    /// request, while row visibility is recomputed each time.
    /// </summary>
    protected void Page_Load(object sender, EventArgs e)
    {
        // The right is checked before the query string is read.
        SecurityHelper.CheckRight("Maps_DragDrop", null);
        if (!String.IsNullOrEmpty(Request.QueryString["elem1"]))
        {
            // Leading backslashes are stripped because Path.Combine returns the second argument
            // unchanged when it is rooted, which would drop the house base root.
            // CombineHouseBasePath then rejects a path resolving outside that root, and a missing
            // elem1 throws instead of building an element.
            _hbaSensor = new HouseBaseAccess(CombineHouseBasePath(Visi2Helper.UrlDecode(Request.QueryString["elem1"]).TrimStart('\\'), Resources.Resource.MSG_ERROR_QUERY_MISSING_ELEM_1));
        }
        else
        {
            throw new ArgumentException(Resources.Resource.MSG_ERROR_QUERY_MISSING_ELEM_1);
        }
        if (!String.IsNullOrEmpty(Request.QueryString["elem2"]))
        {
            _hbaActor = new HouseBaseAccess(CombineHouseBasePath(Visi2Helper.UrlDecode(Request.QueryString["elem2"]).TrimStart('\\'), Resources.Resource.MSG_ERROR_QUERY_MISSING_ELEM_2));
        }
        else
        {
            throw new ArgumentException(Resources.Resource.MSG_ERROR_QUERY_MISSING_ELEM_2);
        }
        if (!IsPostBack)
        {
            // InitSensors must run before UpdateLocalFunction, which reads the What selection that
            // InitSensors makes.
            InitSensors();
            InitActions();
            UpdateLocalFunction();

            // The From side shows the actor (elem2) and the To side shows the sensor (elem1).
            LabelRelationFrom.Text = _hbaActor.GetDescOrEntryName();
            ImageSmartIconRelationFrom.ImageUrl = SmartIconHelper.CreateUrl(_hbaActor, Application);
            LabelRelationTo.Text = _hbaSensor.GetDescOrEntryName();
            ImageSmartIconRelationTo.ImageUrl = SmartIconHelper.CreateUrl(_hbaSensor, Application);
        }

        // On a postback the list already holds the user's selection when Page_Load runs, so the
        // When row follows the current What choice. A macro entry hides it because the macro's own
        // keys name the programs to write.
        if (ListBoxWhat.SelectedValue.StartsWith("#Macro"))
        {
            tr_when.Attributes["style"] = "display:none";
        }
        else
        {
            tr_when.Attributes["style"] = String.Empty;
        }
        // Cleared on each request; CustomValidation sets a message only when it fails.
        cusCustom.ErrorMessage = string.Empty;
        // The Action row starts hidden on every request and is shown only by CustomValidation when
        // the user must choose how to treat existing code.
        tr_action.Attributes["style"] = "display:none";
    }

    /// <summary>
    /// Combines the house base root with a relative element path and throws with errorMessage
    /// unless the full result is the root itself or lies beneath it. Example: root C:\HB with
    /// Sensors\S1 gives C:\HB\Sensors\S1, which is accepted, while ..\Other gives C:\Other, which
    /// is rejected. The combined path is returned, not the normalized one.
    /// </summary>
    private static string CombineHouseBasePath(string relativePath, string errorMessage)
    {
        var basePath = Visi2Helper.HouseBasePath;
        var combinedPath = Path.Combine(basePath, relativePath);
        // An empty root is treated as the current directory, and trailing separators are trimmed
        // so that both sides compare in the same form.
        var fullBase = Path.GetFullPath(string.IsNullOrEmpty(basePath) ? "." : basePath)
            .TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar);
        var fullPath = Path.GetFullPath(string.IsNullOrEmpty(combinedPath) ? "." : combinedPath)
            .TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar);
        // Appending the separator before the prefix test keeps a sibling such as C:\HBX from
        // passing as inside C:\HB; the comparison ignores case.
        if (!String.Equals(fullPath, fullBase, StringComparison.OrdinalIgnoreCase) &&
            !fullPath.StartsWith(fullBase + Path.DirectorySeparatorChar, StringComparison.OrdinalIgnoreCase))
        {
            throw new ArgumentException(errorMessage);
        }
        return combinedPath;
    }

    /// <summary>
    /// Sets the explanatory text under the local-function checkbox, and shows that row only if
    /// HouseBaseHelper.IsLocalFunctionSupported accepts the actor, the sensor and the decoded What
    /// value. Called on the first request and whenever the What selection changes.
    /// </summary>
    private void UpdateLocalFunction()
    {
        // IRTrans and MeteoSensor sensors each get their own description text; every other type
        // hides it.
        if (new HouseBaseData.Sensors.HBSensor(_hbaSensor.HauseBasePath).HouseBaseType == HouseBaseData.Enum.HouseBaseType.IRTrans)
        {
            LabelLocalFunctionDesc.Visible = true;
            LabelLocalFunctionDesc.Text = Resources.Resource.CONFIG_IS_LOCAL_FUNCTION_DESC;
        }
        else if (new HouseBaseData.Sensors.HBSensor(_hbaSensor.HauseBasePath).HouseBaseType == HouseBaseData.Enum.HouseBaseType.MeteoSensor)
        {
            LabelLocalFunctionDesc.Visible = true;
            LabelLocalFunctionDesc.Text = Resources.Resource.CONFIG_IS_LOCAL_FUNCTION_METEO_DESC;
        }
        else
        {
            LabelLocalFunctionDesc.Visible = false;
        }
        LabelLocalFunctionDesc.Attributes["style"] = "font-size:small";
        // A row hidden here also stops CustomValidation from registering its popup resize script.
        tr_localfunction.Attributes["style"] = HouseBaseHelper.IsLocalFunctionSupported(_hbaActor, _hbaSensor, Visi2Helper.UrlDecode(ListBoxWhat.SelectedValue))
                                                   ? String.Empty
                                                   : "display:none";
    }

    /// <summary>
    /// Server-side check for cusCustom. It fails when nothing is selected under What. For Switch,
    /// MeteoSensor, Detector and Alarm sensors, it also fails while the Action list holds an empty
    /// value and an action is needed, that is, when any program from
    /// GetListOfPrgsToCheckToOverwrite already has non-blank code or when no When entry is
    /// selected. Other sensor types pass as soon as a What entry is chosen.
    /// </summary>
    protected void CustomValidation(object sender, ServerValidateEventArgs e)
    {
        if (ListBoxWhat.SelectedIndex == -1)
        {
            cusCustom.ErrorMessage = Resources.Resource.POPUP_CREATE_RELATION_MSG_ERROR_NO_RELATION_COULD_BE_CREATED;
            e.IsValid = false;
            return;
        }
        if (HouseBaseHelper.GetHouseBaseType(_hbaSensor) == HouseBaseType.Switch ||
            HouseBaseHelper.GetHouseBaseType(_hbaSensor) == HouseBaseType.MeteoSensor ||
            HouseBaseHelper.GetHouseBaseType(_hbaSensor) == HouseBaseType.Detector ||
            HouseBaseHelper.GetHouseBaseType(_hbaSensor) == HouseBaseType.Alarm)
        {
            // Set once any program to be written holds text other than white space; the loop keeps
            // running, but the result cannot change back.
            var anyProgramsContainCode = false;
            var listOfPrgsToCheckToOverwrite = GetListOfPrgsToCheckToOverwrite();
            foreach (var prgToCheck in listOfPrgsToCheckToOverwrite)
            {
                if (!string.IsNullOrEmpty(_hbaSensor.ReadText(prgToCheck, string.Empty).Trim()))
                {
                    anyProgramsContainCode = true;
                }
            }
            if (ListBoxWhen.SelectedIndex == -1 || // in case of macro...
                anyProgramsContainCode)
            {
                // Both blank entries in ListBoxAction, at indexes 0 and 3, have an empty value, so
                // either one counts as no choice.
                if (string.IsNullOrEmpty(ListBoxAction.SelectedValue))
                {
                    e.IsValid = false;

                    cusCustom.ErrorMessage = Resources.Resource.POPUP_CREATE_RELATION_MSG_SWITCH_ALREADY_CONTAINS_PROGRAM;
                    // Showing the row lets the user pick an action; Page_Load hides it again on
                    // the next request.
                    tr_action.Attributes["style"] = "";
                    // The popup is enlarged only while the local-function row is shown alongside
                    // the newly visible Action row.
                    if (tr_localfunction.Attributes["style"] != "display:none")
                    {
                        ScriptManager.RegisterStartupScript(this, GetType(), "resizePopup", "parent.resizePopup(null, 570, 470);", true);
                    }
                    return;
                }
            }
        }
        e.IsValid = true;
    }

    /// <summary>
    /// Returns the program names a save would write. For a macro these are the macro's keys.
    /// Otherwise the list holds the selected When program and, when that program is a standard one
    /// whose text holds an HBPath marker, every other standard program whose text contains the same
    /// marker. Example: Prg_Short holds "On '#HBPath=Actors/Dimmer/D1#" and Prg_Long contains that
    /// marker too, so the result is Prg_Short, Prg_Long. SaveRelationSensor writes the extra
    /// programs with empty command text.
    /// </summary>
    private List<string> GetListOfPrgsToCheckToOverwrite()
    {
        var whatValue = Visi2Helper.UrlDecode(ListBoxWhat.SelectedValue);
        var listOfPrgsToCheckToOverwrite = new List<string>();
        if (whatValue.StartsWith("#Macro"))
        {
            var macroCommands = HouseBaseHelper.GetMacroCommands(whatValue, _hbaActor);
            foreach (DictionaryEntry item in macroCommands)
            {
                listOfPrgsToCheckToOverwrite.Add((string) item.Key);   
            }
        }
        else
        {
            listOfPrgsToCheckToOverwrite.Add(ListBoxWhen.SelectedValue);
            if (IsStandardPrg(ListBoxWhen.SelectedValue))
            {
                var selectedPrgContent = _hbaSensor.ReadText(ListBoxWhen.SelectedValue, string.Empty).Trim();
                // With start and end kept, the result has the same form as GetDragDropPostFix, so
                // it can be compared with it and searched for in other program texts. Only the
                // first marker in the text is used.
                var selectedPathInHbSensor = betweenStrings(selectedPrgContent, "'#HBPath=", "#", true);
                if (!string.IsNullOrEmpty(selectedPrgContent) && !string.IsNullOrEmpty(selectedPathInHbSensor))
                {
                    foreach (var standardPrg in StandardPrgs())
                    {
                        if (!String.Equals(standardPrg, ListBoxWhen.SelectedValue, StringComparison.CurrentCultureIgnoreCase))
                        {
                            var standardPrgContent = _hbaSensor.ReadText(standardPrg, string.Empty).Trim();
                            // Other programs are pulled in only when the marker found differs,
                            // ignoring case, from this actor's own marker.
                            if (!string.IsNullOrEmpty(standardPrgContent) && 
                                standardPrgContent.Contains(selectedPathInHbSensor) &&
                                !String.Equals(selectedPathInHbSensor, GetDragDropPostFix(), StringComparison.CurrentCultureIgnoreCase))
                            {
                                    listOfPrgsToCheckToOverwrite.Add(standardPrg);
                            }
                        }
                    }
                }
            }
        }
        return listOfPrgsToCheckToOverwrite;
    }

    /// <summary>
    /// Returns the text from the first occurrence of start to the next occurrence of end after it,
    /// or an empty string when any argument is empty or either delimiter is missing. Example: for
    /// "x '#HBPath=A/B/C# y" with start "'#HBPath=" and end "#", it returns "'#HBPath=A/B/C#" when
    /// includeStartAndEnd is true and "A/B/C" when false.
    /// </summary>
    private static string betweenStrings(string text, string start, string end, bool includeStartAndEnd = false)
    {
        if (string.IsNullOrEmpty(text) || 
            string.IsNullOrEmpty(start) ||
            string.IsNullOrEmpty(end))
        {
            return string.Empty;
        }
        int p1 = text.IndexOf(start);
        if (p1 < 0)
        {
            return string.Empty;
        }
        // The search for end begins after the whole start string, so the '#' inside start itself
        // is not taken as the end.
        int p2 = text.IndexOf(end, p1 + start.Length);
        if (p2 < 0)
        {
            return string.Empty;
        }
        if (!includeStartAndEnd)
        {
            p1 += start.Length;
        }
        if (includeStartAndEnd)
        {
            p2 += end.Length;
        }
        return text.Substring(p1, p2 - p1);
    }

    /// <summary>
    /// Membership test against StandardPrgs that ignores case.
    /// </summary>
    private static bool IsStandardPrg(string prgName)
    {
        return StandardPrgs().Any(standardPrg => standardPrg.Equals(prgName, StringComparison.CurrentCultureIgnoreCase));
    }

    /// <summary>
    /// Builds a new list on each call, so no caller can change the set another caller sees.
    /// </summary>
    private static List<string> StandardPrgs()
    {
        var stdPrgs = new List<string> {"Prg_Short", "Prg_Press", "Prg_Rel", "Prg_Long"};
        return stdPrgs;
    }

    /// <summary>
    /// Does nothing unless every validator passed. IA display sensors get a copied panel template,
    /// the four program-based types get program text, and any other sensor type saves nothing.
    /// </summary>
    protected void ButtonSaveClicked(object sender, EventArgs e)
    {
        if (Page.IsValid)
        {
            if (HouseBaseHelper.GetHouseBaseType(_hbaSensor) == HouseBaseType.IaDisplay)
            {
                SaveRelationIADisplay();
            }
            else if (HouseBaseHelper.GetHouseBaseType(_hbaSensor) == HouseBaseType.Switch ||
                     HouseBaseHelper.GetHouseBaseType(_hbaSensor) == HouseBaseType.MeteoSensor ||
                HouseBaseHelper.GetHouseBaseType(_hbaSensor) == HouseBaseType.Detector ||
                HouseBaseHelper.GetHouseBaseType(_hbaSensor) == HouseBaseType.Alarm)
            {
                SaveRelationSensor();
            }
        }
    }
    
    /// <summary>
    /// Fills the lists by sensor type, then closes the popup with an error when nothing can be
    /// related.
    /// </summary>
    private void InitSensors()
    {
        if (HouseBaseHelper.GetHouseBaseType(_hbaSensor) == HouseBaseType.IaDisplay)
        {
            InitIADisplay();
        }
        else if (HouseBaseHelper.GetHouseBaseType(_hbaSensor) == HouseBaseType.Switch)
        {
            InitSwitch();
        }
        else if (HouseBaseHelper.GetHouseBaseType(_hbaSensor) == HouseBaseType.Alarm)
        {
            InitAlarm();
        }
        else if (HouseBaseHelper.GetHouseBaseType(_hbaSensor) == HouseBaseType.Detector)
        {
            InitDetector();
        }
        else if (HouseBaseHelper.GetHouseBaseType(_hbaSensor) == HouseBaseType.MeteoSensor)
        {
            InitMeteo();
        }
        // InitIADisplay hides the When row before this check, so an IA display needs only What
        // entries; for other types, a visible When row with no entries also closes the popup. A
        // sensor type handled by none of the branches leaves What empty and closes it.
        if (ListBoxWhat.Items.Count == 0 || (tr_when.Attributes["style"] != "display:none" && ListBoxWhen.Items.Count == 0))
        {
            ClosePopUp(Resources.Resource.POPUP_CREATE_RELATION_MSG_ERROR_NO_RELATION_COULD_BE_CREATED);
        }
        
    }

    /// <summary>
    /// Builds the Action choices on the first request: a blank at index 0, overwrite, add, a second
    /// blank at index 3, comment, and no action. The first blank is preselected, so an action must
    /// be picked explicitly whenever CustomValidation asks for one.
    /// </summary>
    private void InitActions()
    {
        tr_action.Attributes["style"] = "display:none";
        ListBoxAction.Items.Add("");
        ListBoxAction.Items.Add(new ListItem(Resources.Resource.POPUP_CREATE_RELATION_ACTION_OVERWRITE, ACTION_OVERWRITE));
        ListBoxAction.Items.Add(new ListItem(Resources.Resource.POPUP_CREATE_RELATION_ACTION_ADD, ACTION_ADD));
        ListBoxAction.Items.Add("");
        ListBoxAction.Items.Add(new ListItem(Resources.Resource.POPUP_CREATE_RELATION_ACTION_COMMENT, ACTION_COMMENT));
        ListBoxAction.Items.Add(new ListItem(Resources.Resource.POPUP_CREATE_RELATION_ACTION_NONE, ACTION_NO_ACTION));
        ListBoxAction.SelectedIndex = 0;
    }

    /// <summary>
    /// Lists the panel templates for this IA display's Type whose DragDropType matches the actor's
    /// type. That type is taken from the actor folder's grandparent and parent names, lowercased
    /// and joined by a dot, so an actor at ...\Actors\Dimmer\D1 yields "actors.dimmer". Item values
    /// are paths relative to Visi2Helper.TemplatePath, which SaveRelationIADisplay later uses as
    /// the folder to copy.
    /// </summary>
    private void InitIADisplay()
    {
        var correctTypes = Visi2Helper.GetTemplatesByTemplateType("Sensors.IADisplays.%.Panels.", _hbaSensor.ReadText("Type", string.Empty));
        
        foreach (var item in correctTypes)
        {
            var hauseBaseDirInfo = new DirectoryInfo(_hbaActor.HauseBasePath);
            var hauseBaseType = hauseBaseDirInfo.Parent.Parent.Name.ToLower() + "." + hauseBaseDirInfo.Parent.Name.ToLower();
            
            var templateHbPath = new HouseBaseAccess(Path.Combine(Visi2Helper.TemplatePath, item.Value));
            var dragDropType = templateHbPath.ReadText("DragDropType", string.Empty);
            
            if (hauseBaseType == dragDropType.ToLower())
            {
                ListBoxWhat.Items.Add(item);
            }
        }
        if (ListBoxWhat.Items.Count > 0 && !IsPostBack)
        {
            ListBoxWhat.SelectedIndex = 0;
        }
        LabelWhat.Text = Resources.Resource.TYPE;
        ListBoxWhat.Rows = 4;
        // IA displays get no When choice, and the hidden row also lets InitSensors accept an empty
        // When list.
        tr_when.Attributes["style"] = "display:none";
    }

    /// <summary>
    /// Offers as When choices only those program texts that already exist on the switch, in a fixed
    /// order. Each item's value is the program text name that SaveRelation later reads and writes.
    /// The What list gets the actor's popular commands for this sensor, with the caption as text
    /// and the command as value; that value is URL-decoded before use.
    /// </summary>
    private void InitSwitch()
    {
        if (_hbaSensor.ExistsText("Prg_Short"))
        {
            ListBoxWhen.Items.Add(new ListItem(Resources.Resource.CONFIG_SWITCH_CHOICE_PRESS_SHORT, "Prg_Short"));
        }
        if (_hbaSensor.ExistsText("Prg_Long"))
        {
            ListBoxWhen.Items.Add(new ListItem(Resources.Resource.CONFIG_SWITCH_CHOICE_PRESS_LONG, "Prg_Long"));
        }
        if (_hbaSensor.ExistsText("Prg_XLong"))
        {
            ListBoxWhen.Items.Add(new ListItem(Resources.Resource.CONFIG_SWITCH_CHOICE_PRESS_EXTRA_LONG, "Prg_XLong"));
        }
        if (_hbaSensor.ExistsText("Prg_Rep"))
        {
            ListBoxWhen.Items.Add(new ListItem(Resources.Resource.CONFIG_SWITCH_CHOICE_PRESS_CONTINUOUSLY, "Prg_Rep"));
        }
        if (_hbaSensor.ExistsText("Prg_On"))
        {
            ListBoxWhen.Items.Add(new ListItem(Resources.Resource.CONFIG_SWITCH_CHOICE_PRESS_ON_SHORT, "Prg_On"));
        }
        if (_hbaSensor.ExistsText("Prg_OnLong"))
        {
            ListBoxWhen.Items.Add(new ListItem(Resources.Resource.CONFIG_SWITCH_CHOICE_PRESS_ON_LONG, "Prg_OnLong"));
        }
        if (_hbaSensor.ExistsText("Prg_OnRep"))
        {
            ListBoxWhen.Items.Add(new ListItem(Resources.Resource.CONFIG_SWITCH_CHOICE_PRESS_ON_CONTINUOUSLY, "Prg_OnRep"));
        }
        if (_hbaSensor.ExistsText("Prg_Off"))
        {
            ListBoxWhen.Items.Add(new ListItem(Resources.Resource.CONFIG_SWITCH_CHOICE_PRESS_OFF_SHORT, "Prg_Off"));
        }
        if (_hbaSensor.ExistsText("Prg_OffLong"))
        {
            ListBoxWhen.Items.Add(new ListItem(Resources.Resource.CONFIG_SWITCH_CHOICE_PRESS_OFF_LONG, "Prg_OffLong"));
        }
        if (_hbaSensor.ExistsText("Prg_OffRep"))
        {
            ListBoxWhen.Items.Add(new ListItem(Resources.Resource.CONFIG_SWITCH_CHOICE_PRESS_OFF_CONTINUOUSLY, "Prg_OffRep"));
        }
        if (_hbaSensor.ExistsText("Prg_Both"))
        {
            ListBoxWhen.Items.Add(new ListItem(Resources.Resource.CONFIG_SWITCH_CHOICE_PRESS_ON_OFF_TOGETHER, "Prg_Both"));
        }
        if (_hbaSensor.ExistsText("Prg_Brt"))
        {
            ListBoxWhen.Items.Add(new ListItem(Resources.Resource.CONFIG_SWITCH_CHOICE_PRESS_BRT_X10, "Prg_Brt"));
        }
        if (_hbaSensor.ExistsText("Prg_Dim"))
        {
            ListBoxWhen.Items.Add(new ListItem(Resources.Resource.CONFIG_SWITCH_CHOICE_PRESS_DIM_X10, "Prg_Dim"));
        }
        if (_hbaSensor.ExistsText("Prg_Press"))
        {
            ListBoxWhen.Items.Add(new ListItem(Resources.Resource.CONFIG_SWITCH_CHOICE_PRESS_BUTTON, "Prg_Press"));
        }
        if (_hbaSensor.ExistsText("Prg_Rel"))
        {
            ListBoxWhen.Items.Add(new ListItem(Resources.Resource.CONFIG_SWITCH_CHOICE_PRESS_RELEASE, "Prg_Rel"));
        }
        if (_hbaSensor.ExistsText("Prg_fulltouch"))
        {
            ListBoxWhen.Items.Add(new ListItem(Resources.Resource.CONFIG_SWITCH_PROGRAM_ACTION_ON_FULLTOUCH_TITLE, "Prg_fulltouch"));
        }
        if (_hbaSensor.ExistsText("Prg_Swipetoptoright"))
        {
            ListBoxWhen.Items.Add(new ListItem(Resources.Resource.CONFIG_SWITCH_PROGRAM_ACTION_ON_SWIPETOPTORIGHT_TITLE, "Prg_Swipetoptoright"));
        }
        if (_hbaSensor.ExistsText("Prg_swipetoptoleft"))
        {
            ListBoxWhen.Items.Add(new ListItem(Resources.Resource.CONFIG_SWITCH_PROGRAM_ACTION_ON_SWIPETOPTOLEFT_TITLE, "Prg_swipetoptoleft"));
        }
        if (_hbaSensor.ExistsText("Prg_swipebottomtoright"))
        {
            ListBoxWhen.Items.Add(new ListItem(Resources.Resource.CONFIG_SWITCH_PROGRAM_ACTION_ON_SWIPEBOTTOMTORIGHT_TITLE, "Prg_swipebottomtoright"));
        }
        if (_hbaSensor.ExistsText("Prg_swipebottomtoleft"))
        {
            ListBoxWhen.Items.Add(new ListItem(Resources.Resource.CONFIG_SWITCH_PROGRAM_ACTION_ON_SWIPEBOTTOMTOLEFT_TITLE, "Prg_swipebottomtoleft"));
        }
        if (_hbaSensor.ExistsText("Prg_swipelefttotop"))
        {
            ListBoxWhen.Items.Add(new ListItem(Resources.Resource.CONFIG_SWITCH_PROGRAM_ACTION_ON_SWIPELEFTTOTOP_TITLE, "Prg_swipelefttotop"));
        }
        if (_hbaSensor.ExistsText("Prg_swipelefttobottom"))
        {
            ListBoxWhen.Items.Add(new ListItem(Resources.Resource.CONFIG_SWITCH_PROGRAM_ACTION_ON_SWIPELEFTTOBOTTOM_TITLE, "Prg_swipelefttobottom"));
        }
        if (_hbaSensor.ExistsText("Prg_swiperighttotop"))
        {
            ListBoxWhen.Items.Add(new ListItem(Resources.Resource.CONFIG_SWITCH_PROGRAM_ACTION_ON_SWIPERIGHTTOTOP_TITLE, "Prg_swiperighttotop"));
        }
        if (_hbaSensor.ExistsText("Prg_swiperighttobottom"))
        {
            ListBoxWhen.Items.Add(new ListItem(Resources.Resource.CONFIG_SWITCH_PROGRAM_ACTION_ON_SWIPERIGHTTOBOTTOM_TITLE, "Prg_swiperighttobottom"));
        }
        if (_hbaSensor.ExistsText("Prg_doubleswipetotop"))
        {
            ListBoxWhen.Items.Add(new ListItem(Resources.Resource.CONFIG_SWITCH_PROGRAM_ACTION_ON_DOUBLESWIPETOTOP_TITLE, "Prg_doubleswipetotop"));
        }
        if (_hbaSensor.ExistsText("Prg_doubleswipetobottom"))
        {
            ListBoxWhen.Items.Add(new ListItem(Resources.Resource.CONFIG_SWITCH_PROGRAM_ACTION_ON_DOUBLESWIPETOBOTTOM_TITLE, "Prg_doubleswipetobottom"));
        }
        if (_hbaSensor.ExistsText("Prg_leftclick"))
        {
            ListBoxWhen.Items.Add(new ListItem(Resources.Resource.CONFIG_SWITCH_PROGRAM_ACTION_ON_LEFTCLICK_TITLE, "Prg_leftclick"));
        }
        if (_hbaSensor.ExistsText("Prg_rightclick"))
        {
            ListBoxWhen.Items.Add(new ListItem(Resources.Resource.CONFIG_SWITCH_PROGRAM_ACTION_ON_RIGHTCLICK_TITLE, "Prg_rightclick"));
        }
        if (_hbaSensor.ExistsText("Prg_clicktopleft"))
        {
            ListBoxWhen.Items.Add(new ListItem(Resources.Resource.CONFIG_SWITCH_PROGRAM_ACTION_ON_CLICKTOPLEFT_TITLE, "Prg_clicktopleft"));
        }
        if (_hbaSensor.ExistsText("Prg_clicktopright"))
        {
            ListBoxWhen.Items.Add(new ListItem(Resources.Resource.CONFIG_SWITCH_PROGRAM_ACTION_ON_CLICKTOPRIGHT_TITLE, "Prg_clicktopright"));
        }
        if (_hbaSensor.ExistsText("Prg_clickbottomleft"))
        {
            ListBoxWhen.Items.Add(new ListItem(Resources.Resource.CONFIG_SWITCH_PROGRAM_ACTION_ON_CLICKBOTTOMLEFT_TITLE, "Prg_clickbottomleft"));
        }
        if (_hbaSensor.ExistsText("Prg_clickbottomright"))
        {
            ListBoxWhen.Items.Add(new ListItem(Resources.Resource.CONFIG_SWITCH_PROGRAM_ACTION_ON_CLICKBOTTOMRIGHT_TITLE, "Prg_clickbottomright"));
        }
        if (ListBoxWhen.Items.Count > 0 && !IsPostBack)
        {
            ListBoxWhen.SelectedIndex = 0;
        }

        var popularCommands = HouseBaseHelper.GetPopularCommands(_hbaActor,_hbaSensor);
        foreach (DictionaryEntry popularCommand in popularCommands)
        {
            ListBoxWhat.Items.Add(new ListItem((string) popularCommand.Key, (string) popularCommand.Value));
        }
        if (ListBoxWhat.Items.Count > 0 && !IsPostBack)
        {
            ListBoxWhat.SelectedIndex = 0;
        }
    }

    /// <summary>
    /// Follows the same pattern as InitSwitch, using the alarm, technical alarm, sabotage and
    /// battery programs and their reset counterparts.
    /// </summary>
    private void InitAlarm()
    {
        if (_hbaSensor.ExistsText("Prg_Alarm"))
        {
            ListBoxWhen.Items.Add(new ListItem(Resources.Resource.CONFIG_ALARM_ON, "Prg_Alarm"));
        }
        if (_hbaSensor.ExistsText("Prg_AlarmReset"))
        {
            ListBoxWhen.Items.Add(new ListItem(Resources.Resource.CONFIG_ALARM_OFF, "Prg_AlarmReset"));
        }
        if (_hbaSensor.ExistsText("Prg_Alarm1"))
        {
            ListBoxWhen.Items.Add(new ListItem(Resources.Resource.CONFIG_ALARM_ON, "Prg_Alarm1"));
        }
        if (_hbaSensor.ExistsText("Prg_Alarm1Reset"))
        {
            ListBoxWhen.Items.Add(new ListItem(Resources.Resource.CONFIG_ALARM_OFF, "Prg_Alarm1Reset"));
        }
        if (_hbaSensor.ExistsText("Prg_Alarm2"))
        {
            ListBoxWhen.Items.Add(new ListItem(Resources.Resource.CONFIG_ALARM_2_ON, "Prg_Alarm2"));
        }
        if (_hbaSensor.ExistsText("Prg_Alarm2Reset"))
        {
            ListBoxWhen.Items.Add(new ListItem(Resources.Resource.CONFIG_ALARM_2_OFF, "Prg_Alarm2Reset"));
        }
        if (_hbaSensor.ExistsText("Prg_TechAlarm"))
        {
            ListBoxWhen.Items.Add(new ListItem(Resources.Resource.CONFIG_ALARM_TECHNICAL_ON, "Prg_TechAlarm"));
        }
        if (_hbaSensor.ExistsText("Prg_TechAlarmReset"))
        {
            ListBoxWhen.Items.Add(new ListItem(Resources.Resource.CONFIG_ALARM_TECHNICAL_OFF, "Prg_TechAlarmReset"));
        }
        if (_hbaSensor.ExistsText("Prg_Sabotage"))
        {
            ListBoxWhen.Items.Add(new ListItem(Resources.Resource.CONFIG_ALARM_SABOTAGE_ON, "Prg_Sabotage"));
        }
        if (_hbaSensor.ExistsText("Prg_SabotageReset"))
        {
            ListBoxWhen.Items.Add(new ListItem(Resources.Resource.CONFIG_ALARM_SABOTAGE_OFF, "Prg_SabotageReset"));
        }
        if (_hbaSensor.ExistsText("Prg_Battery"))
        {
            ListBoxWhen.Items.Add(new ListItem(Resources.Resource.CONFIG_ALARM_BATTERY_ON, "Prg_Battery"));
        }
        if (_hbaSensor.ExistsText("Prg_BatteryReset"))
        {
            ListBoxWhen.Items.Add(new ListItem(Resources.Resource.CONFIG_ALARM_BATTERY_OFF, "Prg_BatteryReset"));
        }
        if (ListBoxWhen.Items.Count > 0 && !IsPostBack)
        {
            ListBoxWhen.SelectedIndex = 0;
        }
        var popularCommands = HouseBaseHelper.GetPopularCommands(_hbaActor, _hbaSensor);
        foreach (DictionaryEntry popularCommand in popularCommands)
        {
            ListBoxWhat.Items.Add(new ListItem((string)popularCommand.Key, (string)popularCommand.Value));
        }
        if (ListBoxWhat.Items.Count > 0 && !IsPostBack)
        {
            ListBoxWhat.SelectedIndex = 0;
        }
    }

    /// <summary>
    /// Offers only Prg_On and Prg_Off, where present, plus the actor's popular commands.
    /// </summary>
    private void InitDetector()
    {
        if (_hbaSensor.ExistsText("Prg_On"))
        {
            ListBoxWhen.Items.Add(new ListItem(Resources.Resource.CONFIG_DIMMER_PROGRAM_ACTION_ON_ON_TITLE, "Prg_On"));
        }
        if (_hbaSensor.ExistsText("Prg_Off"))
        {
            ListBoxWhen.Items.Add(new ListItem(Resources.Resource.CONFIG_DIMMER_PROGRAM_ACTION_ON_OFF_TITLE, "Prg_Off"));
        }
        if (ListBoxWhen.Items.Count > 0 && !IsPostBack)
        {
            ListBoxWhen.SelectedIndex = 0;
        }
        var popularCommands = HouseBaseHelper.GetPopularCommands(_hbaActor, _hbaSensor);
        foreach (DictionaryEntry popularCommand in popularCommands)
        {
            ListBoxWhat.Items.Add(new ListItem((string)popularCommand.Key, (string)popularCommand.Value));
        }
        if (ListBoxWhat.Items.Count > 0 && !IsPostBack)
        {
            ListBoxWhat.SelectedIndex = 0;
        }
    }
    
    /// <summary>
    /// Offers Prg_Input, where present, plus the actor's popular commands.
    /// </summary>
    private void InitMeteo()
    {
        if (_hbaSensor.ExistsText("Prg_Input"))
        {
            ListBoxWhen.Items.Add(new ListItem(Resources.Resource.CONFIG_METEO_CHOICE_INPUT, "Prg_Input"));
        }
        if (ListBoxWhen.Items.Count > 0 && !IsPostBack)
        {
            ListBoxWhen.SelectedIndex = 0;
        }
        var popularCommands = HouseBaseHelper.GetPopularCommands(_hbaActor, _hbaSensor);
        foreach (DictionaryEntry popularCommand in popularCommands)
        {
            ListBoxWhat.Items.Add(new ListItem((string)popularCommand.Key, (string)popularCommand.Value));
        }
        if (ListBoxWhat.Items.Count > 0 && !IsPostBack)
        {
            ListBoxWhat.SelectedIndex = 0;
        }
    }
    /// <summary>
    /// Creates a new panel folder from the selected template, named by a fresh GUID under the
    /// sensor's Panels folder, and points it at the actor. The panel gets the actor's description,
    /// plus the actor's entry name under a key chosen by actor type (Tube, Dimmer, Relais,
    /// Shutter1, Director or Camera); other actor types get no such key.
    /// </summary>
    private void SaveRelationIADisplay()
    {
        var fromPanelDir = Path.Combine(Visi2Helper.TemplatePath, ListBoxWhat.SelectedValue);
        var toPanelsDir = Path.Combine(_hbaSensor.HauseBasePath, "Panels", Guid.NewGuid().ToString());

        var hbaNewIaDisplayPanel = new HouseBaseAccess(toPanelsDir);
        try
        {
            IOAccess.DirectoryCreate(toPanelsDir);
            Visi2Helper.CopyFolder(fromPanelDir, toPanelsDir, null);

            hbaNewIaDisplayPanel.WriteText("Description", _hbaActor.GetDescOrEntryName());
            var hbt = HouseBaseHelper.GetHouseBaseType(_hbaActor);
            if (hbt == HouseBaseType.IRTrans)
            {
                hbaNewIaDisplayPanel.WriteText("Tube", _hbaActor.EntryName);
            }
            else if (hbt == HouseBaseType.Dimmer)
            {
                hbaNewIaDisplayPanel.WriteText("Dimmer", _hbaActor.EntryName);
            }
            else if (hbt == HouseBaseType.Relais)
            {
                hbaNewIaDisplayPanel.WriteText("Relais", _hbaActor.EntryName);
            }
            else if (hbt == HouseBaseType.Shutter)
            {
                hbaNewIaDisplayPanel.WriteText("Shutter1", _hbaActor.EntryName);
            }
            else if (hbt == HouseBaseType.Director)
            {
                hbaNewIaDisplayPanel.WriteText("Director", _hbaActor.EntryName);
            }
            else if (hbt == HouseBaseType.Camera)
            {
                hbaNewIaDisplayPanel.WriteText("Camera", _hbaActor.EntryName);
            }
            ClosePopUp();
        }
        catch(Exception err)
        {
            // Any failure, including one from ClosePopUp, removes the partly built folder before
            // the error is rethrown wrapped with the create-error message.
            IOAccess.DirectoryDelete(toPanelsDir, true);
            throw new Exception(Resources.Resource.POPUP_CREATE_RELATION_MSG_ERROR_ON_CREATE, err);
        }
    }

    /// <summary>
    /// Builds the marker appended to each command line from the actor folder's grandparent and
    /// parent names and the actor's entry name, for example "'#HBPath=Actors/Dimmer/D1#". It begins
    /// with an apostrophe, the same character SaveRelation's comment action treats as the start of
    /// a commented line.
    /// </summary>
    private string GetDragDropPostFix()
    {
        var hauseBaseDirInfo = new DirectoryInfo(_hbaActor.HauseBasePath);
        return "'#HBPath=" + hauseBaseDirInfo.Parent.Parent.Name + "/" + hauseBaseDirInfo.Parent.Name + "/" + _hbaActor.EntryName + "#";
    }

    /// <summary>
    /// Writes the relation into the sensor's programs. For a macro, each entry's command goes into
    /// the program named by its key. Otherwise the selected When program gets the What command, and
    /// every other program from GetListOfPrgsToCheckToOverwrite gets empty text: overwrite empties
    /// them, comment turns their lines into comments, and no action leaves them unchanged. Any
    /// failure is rethrown wrapped with the create-error message.
    /// </summary>
    private void SaveRelationSensor()
    {
        try
        {
            var whatValue = Visi2Helper.UrlDecode(ListBoxWhat.SelectedValue);
            var actionValue = ListBoxAction.SelectedValue;
            // Local function mode needs both the checkbox and support for this actor, sensor and
            // command; the checkbox alone is not enough.
            var isLocalFunction = BoolLocalFunction.BoolValue && HouseBaseHelper.IsLocalFunctionSupported(_hbaActor, _hbaSensor, whatValue);

            if (whatValue.StartsWith("#Macro"))
            {
                var macroCommands = HouseBaseHelper.GetMacroCommands(whatValue, _hbaActor);
                foreach (DictionaryEntry item in macroCommands)
                {
                    SaveRelation(_hbaSensor, _hbaActor, (string) item.Value, (string) item.Key, actionValue, isLocalFunction);
                }
            }
            else
            {
                var listOfPrgsToCheckToOverwrite = GetListOfPrgsToCheckToOverwrite();
                foreach (var prgToCheck in listOfPrgsToCheckToOverwrite)
                {
                    if (ListBoxWhen.SelectedValue.Equals(prgToCheck, StringComparison.CurrentCultureIgnoreCase))
                    {
                        SaveRelation(_hbaSensor, _hbaActor, whatValue, prgToCheck, actionValue, isLocalFunction);
                    }
                    else
                    {
                        SaveRelation(_hbaSensor, _hbaActor, string.Empty, prgToCheck, actionValue, isLocalFunction);
                    }
                }
            }

            ClosePopUp();
        }
        catch (Exception err)
        {
            throw new Exception(Resources.Resource.POPUP_CREATE_RELATION_MSG_ERROR_ON_CREATE, err);
        }
    }

    /// <summary>
    /// Writes one program. The command is first converted to its local form if requested, and each
    /// of its lines is then tagged with the actor's marker. Example: "On\nDim 50" becomes "On
    /// '#HBPath=...#" and "Dim 50 '#HBPath=...#" on two lines, with the final line break trimmed,
    /// while an empty command stays empty. If the program already holds non-blank text, action
    /// decides the result; otherwise the tagged command is written as is.
    /// </summary>
    private void SaveRelation(HouseBaseAccess hbaSensor, HouseBaseAccess hbaActor, string what, string when, string action, bool isLocalFunction = false)
    {
        var whatValue = what;
        if (isLocalFunction)
        {
            if (!string.IsNullOrEmpty(whatValue))
            {
                whatValue = HouseBaseHelper.ConvertFunctionToLocalFunction(hbaActor, whatValue);
            }
        }

        var whatValueWithMerk = string.Empty;
        if (!string.IsNullOrEmpty(whatValue))
        {
            using (var r = new StringReader(whatValue))
            {
                string line;
                while ((line = r.ReadLine()) != null)
                {
                    whatValueWithMerk += (line + " " + GetDragDropPostFix() + Environment.NewLine);
                }
            }
        }
        // Drops the line break added after the last tagged line.
        whatValueWithMerk = whatValueWithMerk.TrimEnd(Environment.NewLine.ToCharArray());
        whatValue = whatValueWithMerk;
        
        var textToWrite = "";
        if (!string.IsNullOrEmpty(hbaSensor.ReadText(when, string.Empty).Trim()))
        {
            // An action value not listed here, including an empty one, leaves textToWrite empty,
            // so the existing program is replaced by empty text.
            switch (action)
            {
                case ACTION_NO_ACTION:
                    // Returns before any write, so the existing program stays as it was.
                    return;

                case ACTION_OVERWRITE:
                    textToWrite = whatValue;
                    break;

                case ACTION_ADD:
                    // Trailing line breaks of the existing text are trimmed first, so exactly one
                    // break separates old and new code; with an empty command this only appends a
                    // line break.
                    textToWrite = hbaSensor.ReadText(when, string.Empty).TrimEnd(Environment.NewLine.ToCharArray()) + Environment.NewLine + whatValue;
                    break;

                // Puts the new command first, followed by the old lines, prefixing "' " to each
                // line that does not already start with an apostrophe. Example: old lines "Light
                // on" and "'note" become "' Light on" and "'note". Lines that are empty or hold
                // only an apostrophe are dropped, though an empty line still adds its prefix,
                // which then runs into the next line.
                case ACTION_COMMENT:
                    textToWrite = whatValue + Environment.NewLine;
                    using (var r = new StringReader(hbaSensor.ReadText(when, string.Empty)))
                    {
                        string line;
                        while ((line = r.ReadLine()) != null)
                        {
                            if (!line.TrimStart().StartsWith("'"))
                            {
                                textToWrite += "' ";
                            }
                            if (!String.IsNullOrEmpty(line) && !line.Trim().Equals("'"))
                            {
                                textToWrite = textToWrite + line + Environment.NewLine;
                            }
                        }
                    }
                    break;
            }
        }
        else
        {
            textToWrite = whatValue;
        }

        hbaSensor.WriteText(when, textToWrite);
    }

    /// <summary>
    /// Closes with the success message when asked to, and without a message by default, which is
    /// how both save paths call it.
    /// </summary>
    private void ClosePopUp(bool inclSuccessAlert = false)
    {
        ClosePopUp(inclSuccessAlert ? Resources.Resource.MSG_SUCCESS_RELATION_CREATED : string.Empty);
    }
   
    /// <summary>
    /// Registers a startup script that hides the parent page's main popup and, when the message is
    /// not empty, shows it URL-encoded through the page's alert function. The script uses an empty
    /// key, so a second registration from the same page type in one request is ignored.
    /// </summary>
    private void ClosePopUp(string alert)
    {
        var script = "parent.hideMainPopUp();";
        if (!String.IsNullOrEmpty(alert))
        {
            script += " altavioAlert('" + Visi2Helper.UrlEncode(alert) + "');";
        }
        ClientScript.RegisterStartupScript(GetType(), string.Empty, ScriptHelper.GetScript(script));
    }

    /// <summary>
    /// Re-evaluates the local-function row for the newly selected What entry.
    /// </summary>
    protected void ListBoxWhat_OnSelectedIndexChanged(object sender, EventArgs e)
    {
        UpdateLocalFunction();
    }
}
