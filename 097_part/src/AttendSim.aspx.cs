using System;
using System.Collections.Generic;
using System.Linq;
using System.Web.UI;
using System.Web.UI.WebControls;
using HouseBaseData.Enum;
using Resources;
using HouseBaseData.Actors;
using HouseBaseData.Controls;
using System.Web.Services;
using Newtonsoft.Json;


/// <summary>
/// Zeigt die Assistent - Anwesenheitssimulation der Seite. 
/// </summary>
public partial class Panels_Computer_Assistants_AttendSim_AttendSim : Visi2PageBase
{
    /// <summary>
    /// Wird bei Intialisierung der Seite aufgerufen. 
    /// </summary>
    /// <param name="sender">Der Absender des Events.</param>
    /// <param name="e">Das Eventargument.</param>
    protected void Page_Init(object sender, EventArgs e)
    {
        //Prüft die Berechtigung für den Assistenten Anwesenheitssimulation
        SecurityHelper.CheckRight(Assistants.AttendSim, false);
        //Default
        bool hasright = true;

        //Prüft die Berechtigungen für den BenutzerGast
        if (!SecurityHelper.HasRight(Assistants.AttendSim, false, UserRightCategory.Edit))
        { 
            ButtonRec.ClientClick = "altavioAlert('" + Visi2Helper.UrlEncode(Resource.MSG_ERR_NOT_ENOUGH_USER_RIGHTS) + "');";
            ButtonPlay.ClientClick = "altavioAlert('" + Visi2Helper.UrlEncode(Resource.MSG_ERR_NOT_ENOUGH_USER_RIGHTS) + "');";
            ButtonOff.ClientClick = "altavioAlert('" + Visi2Helper.UrlEncode(Resource.MSG_ERR_NOT_ENOUGH_USER_RIGHTS) + "');";
            hasright = false;
        }

        List<string> rooms = new List<string>(); //Raumliste initialisieren
        List<string> rooms2 = new List<string>(); //Raumliste initialisieren
        List<string> rooms3 = new List<string>(); //Raumliste initialisieren
        bool first = false; //Flag für ersten Raum - Raumüberschriften werden generiert

        #region Devices

        //Iteriert über alle Dimmer
        foreach (HBDimmer device in HBDimmer.FindAll().Where(
        device => device.DontShowInAttendSim == false).OrderBy(o => o.PosRoom=="").
        ThenBy(o => o.PosRoom).ThenBy(o => o.DisplayName).ToList())
        {
            var room = device.PosRoom; //Raum ermitteln

            //Fügt Raum zur Raumliste wenn noch nicht enthalten - Raumüberschriften wird generiert
            if (string.IsNullOrWhiteSpace(room) == false && 
                !rooms.Contains(room, StringComparer.CurrentCultureIgnoreCase))
            {
                rooms.Add(room);
                //Überschrift generieren
                Panel d = new Panel() {CssClass = "b-bot-1-gray text-center", 
                    Attributes = { ["style"] = "margin-top:15px;margin-bottom:15px" }};
                d.Controls.Add(new LiteralControl("<span style='font-size:18px'>" + room + "</span>"));
                DimmerPlaceHolder.Controls.Add(d);
                first = true;
            }
            //Wenn schon die Überschrift generiert wurde, pass
            else if (string.IsNullOrWhiteSpace(room) == false)
            {
                first = true;
            }
            //Generiert den letzten Rücklauf
            else if (first)
            {
                first = false;
                Panel d = new Panel() {CssClass = "b-bot-1-gray text-center", 
                    Attributes = { ["style"] = "margin-top:15px;margin-bottom:15px" }};
                d.Controls.Add(new LiteralControl("<span style='font-size:18px'>" + "" + "</span>"));
                DimmerPlaceHolder.Controls.Add(d);
            }

            //Eigentliche Inhalt (EntryControl dynamischer)
            var entryControl = (Panels_Computer_Assistants_AttendSim_AttendSimEntryControl)LoadControl("AttendSimEntryControl.ascx");
            entryControl.Title = device.DisplayName;
            entryControl.SubTitle = device.EntryName;
            entryControl.Type = "d";
            entryControl.Hasrights = hasright;
            //Panel hinzufügen
            DimmerPlaceHolder.Controls.Add(entryControl);
            //Anlageinstatus bestimmen (CHECKED oder nicht)
            entryControl.IncludeInAttendSim = device.AttendSim;
        }
        #endregion

        first = false;
        #region Relais
        //Iteriert über alle Relais
        foreach (HBRelais device in HBRelais.FindAll().Where(
        device => device.DontShowInAttendSim == false).OrderBy(o => o.PosRoom =="").
        ThenBy(o => o.PosRoom).ThenBy(o => o.DisplayName).ToList())
        {
            var room = device.PosRoom; //Raum ermitteln

            //Fügt Raum zur Raumliste wenn noch nicht enthalten - Raumüberschriften wird generiert
            if (string.IsNullOrWhiteSpace(room) == false && 
                !rooms2.Contains(room, StringComparer.CurrentCultureIgnoreCase))
            {
                rooms2.Add(room);
                //Überschrift generieren
                Panel r = new Panel() {CssClass = "b-bot-1-gray text-center", 
                    Attributes = { ["style"] = "margin-top:15px;margin-bottom:15px" }};
                r.Controls.Add(new LiteralControl("<span style='font-size:18px'>" + room + "</span>"));
                RelaisPlaceHolder.Controls.Add(r);
                first = true;
            }
            //Wenn schon die Überschrift generiert wurde, pass
            else if (string.IsNullOrWhiteSpace(room) == false)
            {
                first = true;
            }
            //Generiert den letzten Rücklauf
            else if (first)
            {
                first = false;
                var r = new Panel() {CssClass = "b-bot-1-gray text-center", 
                    Attributes = { ["style"] = "margin-top:15px;margin-bottom:15px" }};
                r.Controls.Add(new LiteralControl("<span style='font-size:18px'>" + "" + "</span>"));
                RelaisPlaceHolder.Controls.Add(r);
            }

            //Eigentliche Inhalt (EntryControl dynamischer)
            var entryControl = (Panels_Computer_Assistants_AttendSim_AttendSimEntryControl)LoadControl("AttendSimEntryControl.ascx");
            entryControl.Title = device.DisplayName;
            entryControl.SubTitle = device.EntryName;
            entryControl.Type = "r";
            entryControl.Hasrights = hasright;
            //Panel hinzufügen
            RelaisPlaceHolder.Controls.Add(entryControl);
            //Anlageinstatus bestimmen (CHECKED oder nicht)
            entryControl.IncludeInAttendSim = device.AttendSim;
        }
        #endregion
        
        #region Rolladen

        //Iteriert über alle Rolläden
        foreach (HBShutter device in HBShutter.FindAll().Where(
                     device => device.DontShowInAttendSim == false).OrderBy(o => o.PosRoom == "")
                     .ThenBy(o => o.PosRoom).ThenBy(o => o.DisplayName).ToList())
        {
            var room = device.PosRoom; //Raum ermitteln

            //Fügt Raum zur Raumliste wenn noch nicht enthalten - Raumüberschriften wird generiert
            if (string.IsNullOrWhiteSpace(room) == false && 
                !rooms3.Contains(room,StringComparer.CurrentCultureIgnoreCase))
            {
                rooms3.Add(room);
                //Überschrift generieren
                Panel r = new Panel() {CssClass = "b-bot-1-gray text-center", 
                    Attributes = { ["style"] = "margin-top:15px;margin-bottom:15px" }};
                r.Controls.Add(new LiteralControl("<span style='font-size:18px'>" + room + "</span>"));
                ShutterPlaceHolder.Controls.Add(r);
                first = true;
            }
            //Wenn schon die Überschrift generiert wurde, pass
            else if (string.IsNullOrWhiteSpace(room) == false)
            {
                first = true;
            }
            //Generiert den letzten Rücklauf
            else if (first)
            {
                first = false;
                var r = new Panel() {CssClass = "b-bot-1-gray", 
                    Attributes = { ["style"] = "margin-top:15px;margin-bottom:15px" }};
                r.Controls.Add(new LiteralControl("<span style='font-size:18px'>" + "" + "</span>"));
                ShutterPlaceHolder.Controls.Add(r);
            }

            //Eigentliche Inhalt (EntryControl dynamischer)
            var entryControl = (Panels_Computer_Assistants_AttendSim_AttendSimEntryControl)LoadControl("AttendSimEntryControl.ascx");
            entryControl.Title = device.DisplayName;
            entryControl.SubTitle = device.EntryName;
            entryControl.Type = "s";
            entryControl.Hasrights = hasright;
            //Panel hinzufügen
            ShutterPlaceHolder.Controls.Add(entryControl);
            //Anlageinstatus bestimmen (CHECKED oder nicht)
            entryControl.IncludeInAttendSim = device.AttendSim;
        }

        #endregion

        //Anlageinstatus für die Knopferln bestimmen
        switch (new HBAttendSim().Status.ToUpper())
        {
            case "RECORD":
            case "REC":
            case "R":
                ButtonRec.Color = "green";
                ButtonRec.IconColor = "red";
                break;
            case "PLAY":
                ButtonPlay.IconColor = "green";
                ButtonPlay.Color = "red";
                break;
            default:
                ButtonOff.Color = "blue";
                ButtonOff.IconColor = "red";
                break;
        }

        if (hasright)
            ButtonOff.ClientClick = "altavioConfirmClientCallback(this, '" +
                                    Visi2Helper.UrlEncode(Resource.CONFIG_ATTENDSIM_MSG_CONFIRM_DISABLE_ATTENDSIM) +
                                    "',false,SetAttendSimOff);";
    }

    /// <summary>
    /// Wird aufgerufen sobald die Seite geladen ist.
    /// </summary>
    /// <param name="sender">Der Absender des Events.</param>
    /// <param name="e">Das Eventargument.</param>
    protected void Page_Load(object sender, EventArgs e)
    {
        var showTitle = Request.Params["ShowTitle"]; //Holt den Parameter ShowTitle
        if( !string.IsNullOrEmpty(showTitle) && bool.TryParse(showTitle, out bool show)) //testet ob leer
        {
            DivShowTitle.Visible = show; //Aufgrund des Wertes sichtbarkeit
        }
    }


    /// <summary>
    /// Schreibt die neue Anlageinstatus des AEs in BD und sendet
    /// </summary>
    /// <param name="data">Die Daten inkl. Typ, Name, Wert als Json.</param>
    /// <returns>true bei erfolg.</returns>
    [WebMethod(EnableSession = true)]
    public static bool UpdateAttendSimEntry(object data)
    {
        //Prüft die Berechtigungen für den Assistenten Anwesenheitssimulation
        if (!SecurityHelper.HasRight("CallFunction_AttendSim") || !SecurityHelper.HasRight("AttendSim_Edit"))
            return false;

        //JSON-Konvertierung des Eingabewertes
        var jObject = Newtonsoft.Json.Linq.JObject.Parse(data.ToString());
        Newtonsoft.Json.Linq.JToken type = jObject["type"];
        Newtonsoft.Json.Linq.JToken name = jObject["name"];
        Newtonsoft.Json.Linq.JToken value = jObject["value"];

        string nType = type.ToString();
        string nName = name.ToString();
        Boolean nValue = Boolean.Parse(value.ToString());

        
        //Es werden die Anlageninstatus des AEs des gewünschten Anlagen gesetzt. 
        switch (nType)
        {
            case "d":
                HBDimmer.FindByName(nName).AttendSim = nValue;
                return true;
            case "r":
                HBRelais.FindByName(nName).AttendSim = nValue;
                return true;
            case "s":
                HBShutter.FindByName(nName).AttendSim = nValue;
                return true;
        }

        return false;
    }

    /// <summary>
    /// Setzt separaten Button, jedoch auch in BD
    /// </summary>
    /// <param name="status">Einzustellender Status.</param>
    /// <returns>true bei Erfolg.</returns>
    [WebMethod(EnableSession = true)]
    public static bool UpdateAttendSimStatus(string status)
    {
        //Prüft die Berechtigungen für den Assistenten Anwesenheitssimulation
        if (!SecurityHelper.HasRight("CallFunction_AttendSim") || !SecurityHelper.HasRight("AttendSim_Edit"))
            return false;

        switch (status)
        {
            case "rec": //Record
                var hbAttendSim = new HBAttendSim { Status = "RECORD"};

                return true;
            case "play": //Play
                var hbAttendSim2 = new HBAttendSim { Status = "PLAY"};

                return true;
            case "off": //Off
                var hbAttendSim3 = new HBAttendSim { Status = "off"};

                return true;
        }

        return false;
    }

}
