/*
 * Creates a relation between two house-base elements, the "fromelem" source and the "toelem"
 * target, both named by query parameters. Page_Load resolves both to paths inside the house base
 * on every request and fills the editor lists only on the first request. When the target is an
 * Action, saving copies a template folder into a new function folder under the target. When the
 * target is a Sensor, saving writes a statement built from the chosen command into the chosen
 * status slot. The statement either replaces, extends or comments out the slot's existing text.
 * After a successful save, a startup script tells the parent window to reload and possibly hide.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using InterfacesAndClasses;
using System.IO;
using System.Collections;

public partial class Panels_Computer_Map_PopUpCreateRelation : Visi2PageBase
{
    /// <summary>
    /// Entries of the action list; their display text is also the item value, so SetSensorFunction
    /// matches the selected value against these constants.
    /// </summary>
    private const string CMD_CLEAR = "Funktion überschreiben";
    private const string CMD_ADD = "Funktion hinzufügen";
    private const string CMD_ADD_COMMENT = "Vorheriges Programm als Kommentar";
    private const string CMD_NONE = "Keine Aktion";

    /// <summary>
    /// Source and target elements, rebuilt from the query string on every request, including
    /// postbacks, because the validation and save handlers read them.
    /// </summary>
    private HouseBaseAccess _fromelem;
    private HouseBaseAccess _toelem;

    /// <summary>
    /// Both query parameters are mandatory; a missing or empty one throws instead of rendering the
    /// page. Each value is URL-decoded and stripped of leading backslashes so Path.Combine treats
    /// it as relative. It is then checked to resolve inside HouseBasePath.
    /// </summary>
    protected void Page_Load(object sender, EventArgs e)
    {
        SecurityHelper.CheckRight(Visi2RemotingService.Accessrights.SW_GEOMAP);
        if (!String.IsNullOrEmpty(Request.QueryString["toelem"]))
        {
            this._toelem = new HouseBaseAccess(CombineWithinBase(
                Visi2Helper.HouseBasePath,
                Visi2Helper.UrlDecode(Request.QueryString["toelem"]).TrimStart('\\')));
        }
        else
        {
            throw new ArgumentException("Die Seite erwartet den Parameter toelem!");
        }
        if (!String.IsNullOrEmpty(Request.QueryString["fromelem"]))
        {
            this._fromelem = new HouseBaseAccess(CombineWithinBase(
                Visi2Helper.HouseBasePath,
                Visi2Helper.UrlDecode(Request.QueryString["fromelem"]).TrimStart('\\')));
        }
        else
        {
            throw new ArgumentException("Die Seite erwartet den Parameter fromelem!");
        }
        // Lists, labels and icons are filled only on the first request; postbacks keep the user's
        // selections.
        if (!IsPostBack)
        {
            this.FillActionCommands();
            this.InitWhatAndWhen();
            this.LabelRelationFrom.Text = this._fromelem.GetDescOrEntryName();
            this.ImageSmartIconRelationFrom.ImageUrl = SmartIconHelper.CreateUrl(this._fromelem, this.Application);
            this.LabelRelationTo.Text = this._toelem.GetDescOrEntryName();
            this.ImageSmartIconRelationTo.ImageUrl = SmartIconHelper.CreateUrl(this._toelem, this.Application);
        }
    }

    /// <summary>
    /// Server check for the custom validator. A What entry is always required. For a Sensor target,
    /// an action must also be chosen when no When slot is selected or the selected slot already
    /// holds non-blank text. Index 0 is the blank first entry, meaning no choice.
    /// </summary>
    protected void CustomValidation(object sender, ServerValidateEventArgs e)
    {
        if (this.ListBoxWhat.SelectedIndex == -1)
        {
            this.cusCustom.ErrorMessage = "Bitte wählen Sie im Was eine Funktion aus.";
            e.IsValid = false;
            return;
        }

        if (HouseBaseHelper.GetHouseBaseType(this._toelem) == HouseBaseType.Sensor)
        {
            if (this.ListBoxWhen.SelectedIndex == -1 ||
                !String.IsNullOrEmpty(this._toelem.ReadText(this.ListBoxWhen.SelectedValue, String.Empty).Trim()))
            {
                if (this.ListBoxAction.SelectedIndex == 0)
                {
                    e.IsValid = false;
                    this.cusCustom.ErrorMessage = "Bitte wählen Sie eine Aktion aus.";
                    // Clearing the style reveals the action row that FillActionCommands hid, so
                    // the user can see what is being asked for.
                    this.tr_action.Attributes["style"] = String.Empty;
                    return;
                }
            }
        }
        e.IsValid = true;
    }

    /// <summary>
    /// Runs only after validation passes; the target's type decides which editor's data is written.
    /// Other target types save nothing.
    /// </summary>
    protected void ButtonSaveClicked(object sender, EventArgs e)
    {
        if (this.Page.IsValid)
        {
            if (HouseBaseHelper.GetHouseBaseType(this._toelem) == HouseBaseType.Action)
            {
                this.CreateNewFunction();
            }
            else if (HouseBaseHelper.GetHouseBaseType(this._toelem) == HouseBaseType.Sensor)
            {
                this.SetSensorFunction();
            }
        }
    }

    /// <summary>
    /// Shapes the form for the target type: command templates for an Action, status slots and
    /// popular commands for a Sensor.
    /// </summary>
    private void InitWhatAndWhen()
    {
        if (HouseBaseHelper.GetHouseBaseType(this._toelem) == HouseBaseType.Action)
        {
            this.InitActionEditor();
        }
        else if (HouseBaseHelper.GetHouseBaseType(this._toelem) == HouseBaseType.Sensor)
        {
            this.InitSensorEditor();
        }
    }

    /// <summary>
    /// Builds the action list with blank separator entries at indexes 0 and 3 and selects the blank
    /// first entry. The row starts hidden and is shown only when CustomValidation requires an
    /// action.
    /// </summary>
    private void FillActionCommands()
    {
        this.tr_action.Attributes["style"] = "display:none";
        this.ListBoxAction.Items.Add(String.Empty);
        this.ListBoxAction.Items.Add(CMD_CLEAR);
        this.ListBoxAction.Items.Add(CMD_ADD);
        this.ListBoxAction.Items.Add(String.Empty);
        this.ListBoxAction.Items.Add(CMD_ADD_COMMENT);
        this.ListBoxAction.Items.Add(CMD_NONE);
        this.ListBoxAction.SelectedIndex = 0;
    }

    /// <summary>
    /// Offers only the VISIDirective templates for the target's Method setting that also match the
    /// source device. The device function is the source path's grandparent and parent folder names,
    /// lowercased. For example, ...\Lights\Dimmer\Kitchen gives "lights/dimmer", which must equal
    /// the template's DeviceFunction after lowercasing.
    /// </summary>
    private void InitActionEditor()
    {
        IList<ListItem> listItemList = Visi2Helper.GetTemplatesByTemplateType(
            "VISIDirective",
            this._toelem.ReadText("Method",String.Empty));
        foreach (ListItem li in listItemList)
        {
            DirectoryInfo devicePath = new DirectoryInfo(_fromelem.HauseBasePath);
            string deviceFunction = devicePath.Parent.Parent.Name.ToLower() + "/" + devicePath.Parent.Name.ToLower();
            HouseBaseAccess templateConfig = new HouseBaseAccess(Path.Combine(Visi2Helper.TemplatePath, li.Value));
            if (deviceFunction == templateConfig.ReadText("DeviceFunction",String.Empty).ToLower())
            {
                this.ListBoxWhat.Items.Add(li);
            }
        }
        if (this.ListBoxWhat.Items.Count > 0 && !this.IsPostBack)
        {
            this.ListBoxWhat.SelectedIndex = 0;
        }

        // Action targets use no When list, so its row is hidden and What is relabelled as the
        // command choice.
        this.LabelWhat.Text = "Kommando";
        this.ListBoxWhat.Rows = 4;        
        this.tr_when.Attributes["style"] = "display:none";
    }

    /// <summary>
    /// Adds one When entry per StatusNChart key (N from 1 to 15) that exists on the target, so only
    /// the target's present slots are offered, in numeric order.
    /// </summary>
    private void InitSensorEditor()
    {
        if (this._toelem.ExistsText("Status1Chart"))
        {
            this.ListBoxWhen.Items.Add(new ListItem("Status 1 Display updaten", "Status1Chart"));
        }

        if (this._toelem.ExistsText("Status2Chart"))
        {
            this.ListBoxWhen.Items.Add(new ListItem("Status 2 Display updaten", "Status2Chart"));
        }

        if (this._toelem.ExistsText("Status3Chart"))
        {
            this.ListBoxWhen.Items.Add(new ListItem("Status 3 Display updaten", "Status3Chart"));
        }

        if (this._toelem.ExistsText("Status4Chart"))
        {
            this.ListBoxWhen.Items.Add(new ListItem("Status 4 Display updaten", "Status4Chart"));
        }

        if (this._toelem.ExistsText("Status5Chart"))
        {
            this.ListBoxWhen.Items.Add(new ListItem("Status 5 Display updaten", "Status5Chart"));
        }
        
        if (this._toelem.ExistsText("Status6Chart"))
        {
            this.ListBoxWhen.Items.Add(new ListItem("Status 6 Display updaten", "Status6Chart"));
        }

        if (this._toelem.ExistsText("Status7Chart"))
        {
            this.ListBoxWhen.Items.Add(new ListItem("Status 7 Display updaten", "Status7Chart"));
        }

        if (this._toelem.ExistsText("Status8Chart"))
        {
            this.ListBoxWhen.Items.Add(new ListItem("Status 8 Display updaten", "Status8Chart"));
        }

        if (this._toelem.ExistsText("Status9Chart"))
        {
            this.ListBoxWhen.Items.Add(new ListItem("Status 9 Display updaten", "Status9Chart"));
        }

        if (this._toelem.ExistsText("Status10Chart"))
        {
            this.ListBoxWhen.Items.Add(new ListItem("Status 10 Display updaten", "Status10Chart"));
        }

        if (this._toelem.ExistsText("Status11Chart"))
        {
            this.ListBoxWhen.Items.Add(new ListItem("Status 11 Display updaten", "Status11Chart"));
        }

        if (this._toelem.ExistsText("Status12Chart"))
        {
            this.ListBoxWhen.Items.Add(new ListItem("Status 12 Display updaten", "Status12Chart"));
        }

        if (this._toelem.ExistsText("Status13Chart"))
        {
            this.ListBoxWhen.Items.Add(new ListItem("Status 13 Display updaten", "Status13Chart"));
        }

        if (this._toelem.ExistsText("Status14Chart"))
        {
            this.ListBoxWhen.Items.Add(new ListItem("Status 14 Display updaten", "Status14Chart"));
        }

        if (this._toelem.ExistsText("Status15Chart"))
        {
            this.ListBoxWhen.Items.Add(new ListItem("Status 15 Display updaten", "Status15Chart"));
        }

        if (this.ListBoxWhen.Items.Count > 0 && !this.IsPostBack)
        {
            this.ListBoxWhen.SelectedIndex = 0;
        }

        // What entries come from the source element's popular commands; each key is the display
        // text and each value the command text, which GetBlotsStatement URL-decodes.
        foreach (DictionaryEntry commandItem in HouseBaseHelper.GetPopularCommands(this._fromelem))
        {
            this.ListBoxWhat.Items.Add(new ListItem((String)commandItem.Key, (String)commandItem.Value));
        }

        if (this.ListBoxWhat.Items.Count > 0 && !this.IsPostBack)
        {
            this.ListBoxWhat.SelectedIndex = 0;
        }
    }

    /// <summary>
    /// Each call creates a new function folder named by a fresh GUID under the target's
    /// .VisiHouseBase, so repeated saves never collide. The template folder's contents are copied
    /// in, then template variables are written.
    /// </summary>
    private void CreateNewFunction()
    {
        string templatePath = Path.Combine(Visi2Helper.TemplatePath, this.ListBoxWhat.SelectedValue);
        string functionPath = Path.Combine(this._toelem.HauseBasePath, ".VisiHouseBase", Guid.NewGuid().ToString());
        HouseBaseAccess haCfg = new HouseBaseAccess(functionPath);
        HouseBaseType deviceType;
        try
        {
            Directory.CreateDirectory(functionPath);
            Visi2Helper.CopyFolder(templatePath, functionPath);

            // Fill with templatevariables            
            haCfg.WriteText("dropText", this._fromelem.GetDescOrEntryName());
            // Besides dropText, at most one type-specific key receives the source's EntryName.
            // Source types not listed here get only dropText.
            deviceType = HouseBaseHelper.GetHouseBaseType(this._fromelem);
            if (deviceType == HouseBaseType.DimmerChannel)
            {
                haCfg.WriteText("dropValue", this._fromelem.EntryName);
            }
            else if (deviceType == HouseBaseType.DeviceKNX)
            {
                haCfg.WriteText("KNX_Device_ID", this._fromelem.EntryName);
            }
            else if (deviceType == HouseBaseType.Sensor)
            {
                haCfg.WriteText("dropVisi2SensorID", this._fromelem.EntryName);
            }
            else if (deviceType == HouseBaseType.Actor)
            {
                haCfg.WriteText("dropVisi2ActorID", this._fromelem.EntryName);
            }
            else if (deviceType == HouseBaseType.Group)
            {
                haCfg.WriteText("dropgroup", this._fromelem.EntryName);
            }
            else if (deviceType == HouseBaseType.Variable)
            {
                haCfg.WriteText("dropvariable", this._fromelem.EntryName);
            }
            this.RegisterReloadScript(true);
        }
        catch (Exception ex)
        {
            // On any failure the partly created folder is removed recursively before the wrapped
            // exception is rethrown.
            Directory.Delete(functionPath, true);
            throw new Exception("Die Funktion konnte nicht erstellt werden.", ex);
        }
    }

    /// <summary>
    /// Builds a relative script path from the source's grandparent and parent folder names plus its
    /// EntryName, keeping their case. For example, ...\Lights\Dimmer\Kitchen with EntryName
    /// "Kitchen" gives Scripts\Lights\Dimmer\Kitchen.cs.
    /// </summary>
    private string GetScriptPath()
    {
        DirectoryInfo devicePath = new DirectoryInfo(this._fromelem.HauseBasePath);
        return @"Scripts\" + devicePath.Parent.Parent.Name + @"\" + devicePath.Parent.Name + @"\" + this._fromelem.EntryName + ".cs";
    }

    /// <summary>
    /// Decodes the selected What value and appends the literal "QueryString" and the script path to
    /// each of its lines. Any trailing CR or LF characters are then trimmed, so callers control the
    /// final line break.
    /// </summary>
    private string GetBlotsStatement()
    {
        string actionCmd = String.Empty;
        using (StringReader sr = new StringReader(Visi2Helper.UrlDecode(this.ListBoxWhat.SelectedValue)))
        {
            string line;
            while ((line = sr.ReadLine()) != null)
            {
                actionCmd += line + "QueryString" + this.GetScriptPath() + System.Environment.NewLine;
            }
        }
        actionCmd = actionCmd.TrimEnd(System.Environment.NewLine.ToCharArray());
        return actionCmd;
    }

    /// <summary>
    /// Writes the statement into the selected When slot. An empty or blank slot is simply
    /// overwritten. Otherwise the chosen action decides the result, and any other value, including
    /// CMD_NONE or a blank entry, leaves disabledText null so the slot is untouched.
    /// </summary>
    private void SetSensorFunction()
    {
        try
        {
            string disabledText = null;

            if (!String.IsNullOrEmpty(this._toelem.ReadText(this.ListBoxWhen.SelectedValue, String.Empty).Trim()))
            {
                switch (this.ListBoxAction.SelectedValue)
                {
                    case CMD_CLEAR:
                        disabledText = this.GetBlotsStatement();
                        break;
                    case CMD_ADD:
                        // The old text loses its trailing line breaks before one NewLine is added,
                        // so appending never leaves empty lines between the old text and the new
                        // statement.
                        disabledText = this._toelem.ReadText(this.ListBoxWhen.SelectedValue, String.Empty).TrimEnd(System.Environment.NewLine.ToCharArray()) + System.Environment.NewLine + this.GetBlotsStatement();
                        break;
                    case CMD_ADD_COMMENT:
                        // New statement first, then the old lines: those not already starting with
                        // // get a // prefix, and the text of empty lines or lines that are only
                        // "." is not copied.
                        disabledText = this.GetBlotsStatement() + System.Environment.NewLine;
                        using (StringReader sr = new StringReader(this._toelem.ReadText(this.ListBoxWhen.SelectedValue, String.Empty)))
                        {
                            string line;
                            while ((line = sr.ReadLine()) != null)
                            {
                                if (!line.TrimStart().StartsWith("//"))
                                {
                                    disabledText = disabledText + "//";
                                }
                                if (!String.IsNullOrEmpty(line) && !line.Trim().Equals("."))
                                {
                                    disabledText = disabledText + line + System.Environment.NewLine;
                                }
                            }
                        }
                        break;
                    default:
                        break;
                }
            }
            else
            {
                disabledText = this.GetBlotsStatement();
            }

            if (disabledText != null)
            {
                this._toelem.WriteText(this.ListBoxWhen.SelectedValue, disabledText);
            }

            // For an AlphaEditor statement written to AuxiliaryInformationFormatted on a target
            // that has both chart description and unit, the logging and more-info entries are also
            // pointed at the source's script. The value type is Digital when the statement
            // mentions Digital, otherwise Analog.
            if (this.GetBlotsStatement().StartsWith("AlphaEditor") &&
                this.ListBoxWhen.SelectedValue == "AuxiliaryInformationFormatted" &&
                this._toelem.ExistsText("Aux_ChartDesc") &&
                this._toelem.ExistsText("Aux_ChartUnit"))
            {
                string valueType = "Analog";
                if (this.GetBlotsStatement().Contains("Digital"))
                {
                    valueType = "Digital";
                }
                // Update LogRecordingSensor in Displayelement
                this._toelem.WriteText(@"Recording\LogRecordingSensor",
                    "LogSensor(\"" + this._fromelem.EntryName + "\",LogType." + valueType + ",this," + this.GetScriptPath());

                this._toelem.WriteText("MoreInfoHandlingFunction", "Visi2.Script.HandleMoreInfo(" + this._fromelem.EntryName + ", \"" + this.GetScriptPath());
            }

            // The parent is reloaded either way, but hidden only when something was written to the
            // slot.
            this.RegisterReloadScript(disabledText != null);
        }
        catch (Exception ex)
        {
            throw new Exception("Die Geräterelation konnte nicht erstellt werden.", ex);
        }
    }

    /// <summary>
    /// Returns the plain combination, but only after comparing fully resolved forms. Both sides get
    /// exactly one trailing separator, so a base C:\hb does not accept C:\hb2\x, and the comparison
    /// ignores case. An empty path resolves as the current directory.
    /// </summary>
    private static string CombineWithinBase(string basePath, string relativePath)
    {
        string combined = Path.Combine(basePath, relativePath);
        string baseFull = Path.GetFullPath(String.IsNullOrEmpty(basePath) ? "." : basePath)
            .TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) + Path.DirectorySeparatorChar;
        string fullPath = Path.GetFullPath(String.IsNullOrEmpty(combined) ? "." : combined)
            .TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) + Path.DirectorySeparatorChar;
        if (!fullPath.StartsWith(baseFull, StringComparison.OrdinalIgnoreCase))
        {
            throw new ArgumentException("Der angegebene Pfad liegt außerhalb der HouseBase!");
        }
        return combined;
    }

    /// <summary>
    /// Registers a startup script that asks the hosting parent window to reload its content, and
    /// optionally to hide this pop-up as well.
    /// </summary>
    private void RegisterReloadScript(bool refreshTreeView)
    {
        string script = "window.parent.ReloadContent();";
        if (refreshTreeView)
        {
            script += "window.parent.Hide();";
        }
        this.ClientScript.RegisterStartupScript(this.GetType(), string.Empty, ScriptHelper.GetScript(script));
    }

}
