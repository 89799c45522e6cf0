/*
 * Sets up the configuration page for a sun-based time switch entry and handles its buttons. On the
 * first request Page_Load fills two tooltip panels from sorted event-log entries and builds the
 * month and day dropdowns. When the path query value is not empty, it also reads the entry's
 * description, day range, weekday flags and semicolon-separated entry fields from the
 * configuration manager into controls and session keys. Much of the state passes through
 * HTTP.NET.HTTP.SessionObject, which later requests and controls read. The two sun buttons take
 * today's sunrise or sunset from the localization data, store it under the entry name and log it,
 * and the delete button removes the switch named by tsname and redirects to the gallery.
 * getSunTimes returns the same localization times to client script as a page method.
 */
using System;
using System.Linq;
using System.Web.Script.Serialization;
using System.Web.Services;
using System.Web.UI;
using System.Web.UI.WebControls;

public partial class Panels_Computer_Assistants_Sunswitch_SunswitchConfig : Page
{
    /// <summary>
    /// Runs on every request, but all control filling and session seeding sits behind the
    /// IsPostBack check, so postbacks keep the values the user edited. On a first load a missing
    /// path query value raises an exception.
    /// </summary>
    protected void Page_Load(object sender, EventArgs e)
    {
        Utils.LogPageLoadTime();
        Utils utils = new Utils();

        // Created before the postback check, but within this method it is used only to add the
        // default switch on a first load.
        clsTimeSwitchHdl oclsTimeSwitchHdl = new clsTimeSwitchHdl();


        if (!IsPostBack)
        {

            Page.Title = Resources.Resource.TITLE_COMPUTER_ASSISTANTS_TIMESWITCH;

            // Reset to false on each first load; the sun buttons and the delete handler set it
            // back to true after they change stored data.
            HTTP.NET.HTTP.SessionObject["NeedRefresh"] = false;

            // Cleared first; SelectedValueChoice and SelectedValueType are set again below only
            // when the path query value is non-empty, so for an empty path all four stay blank.
            SelectedScene.Value = "";
            SelectedValueType.Value = "";
            SelectedValueChoice.Value = "";
            Selectedalarm.Value = "";

            //Neuen TimeSwitch anlegen
            if (Request.Params["tsname"] == null && HTTP.NET.HTTP.SessionObject["TimeSwitchName"] == null)
            {
                // A default switch is created only when neither the tsname parameter nor the
                // TimeSwitchName session key names one. Setting the session key to "timeswitch"
                // afterwards stops a later first load in the same session from creating another.
                oclsTimeSwitchHdl.addFirstDefaultTimeSwitch();
                HTTP.NET.HTTP.SessionObject["TimeSwitchName"] = "timeswitch";
            }

            //EventLog fuer ToolTips und Default-Entries
            EventLogEntryArray EventLogEntries = Utils.GetEventLogEntries();
            // Sorts LogicalEntries in place using the entries' own comparison, so every filtered
            // array below, and the tooltip paragraphs built from it, keep that order.
            Array.Sort(EventLogEntries.LogicalEntries);
            // Shared by all five tooltip loops; each iteration overwrites it before deciding
            // whether to append it.
            string TooltipString = "";



            //KSW
            EventLogEntry[] KswSunLogEntries = (from x in EventLogEntries.LogicalEntries where x.Class == "KSWSUN" || x.Class == "DAYTIME" || x.Class == "BRICKLET" || x.Class == "PI" select x).ToArray();
            // Only entries of these four classes whose Value is in the listed set add a paragraph;
            // every match is appended to both Span1 and Span2.
            for (int i = 0; i < KswSunLogEntries.Length; i++)
            {
                TooltipString = "<B>" + KswSunLogEntries[i].Title + "</B>" + "<BR>" + KswSunLogEntries[i].Description;
                if (KswSunLogEntries[i].Value == "KswSunRise" || KswSunLogEntries[i].Value == "Always" || KswSunLogEntries[i].Value == "On" || KswSunLogEntries[i].Value == "On_oder_Fernwartung_aktiv" || KswSunLogEntries[i].Value == "Net" || KswSunLogEntries[i].Value == "Touched")
                {
                    // Appends rather than assigns, so the spans collect paragraphs across all five
                    // loops; three matching entries here leave three <p> blocks in sort order.
                    Span1.InnerHtml = Span1.InnerHtml + "<p>" + TooltipString + "</p>";
                    Span2.InnerHtml = Span2.InnerHtml + "<p>" + TooltipString + "</p>";
                }
            }

            //IPS9
            EventLogEntry[] LocalizationLogEntries = (from x in EventLogEntries.LogicalEntries where x.Class == "Localization" select x).ToArray();
            // Same pattern for the Localization class, with its own set of accepted values.
            for (int i = 0; i < LocalizationLogEntries.Length; i++)
            {
                TooltipString = "<B>" + LocalizationLogEntries[i].Title + "</B>" + "<BR>" + LocalizationLogEntries[i].Description;
                if (LocalizationLogEntries[i].Value == "Altitude_Inactiv" || LocalizationLogEntries[i].Value == "Altitude" || LocalizationLogEntries[i].Value == "Aus_oder_Fernwartung_inaktiv" || LocalizationLogEntries[i].Value == "Time")
                {
                    Span1.InnerHtml = Span1.InnerHtml + "<p>" + TooltipString + "</p>";
                    Span2.InnerHtml = Span2.InnerHtml + "<p>" + TooltipString + "</p>";
                }
            }

            //TIMER
            EventLogEntry[] TimeLogEntries = (from x in EventLogEntries.LogicalEntries where x.Class == "Time" select x).ToArray();
            for (int i = 0; i < TimeLogEntries.Length; i++)
            {
                TooltipString = "<B>" + TimeLogEntries[i].Title + "</B>" + "<BR>" + TimeLogEntries[i].Description;
                // Time entries with the value On_time go into Span1 only, while the other classes
                // fill both spans.
                if (TimeLogEntries[i].Value == "On_time")
                {
                    Span1.InnerHtml = Span1.InnerHtml + "<p>" + TooltipString + "</p>";
                }
            }

            //Astro
            EventLogEntry[] AstroLogEntries = (from x in EventLogEntries.LogicalEntries where x.Class == "Astro" select x).ToArray();
            for (int i = 0; i < AstroLogEntries.Length; i++)
            {
                TooltipString = "<B>" + AstroLogEntries[i].Title + "</B>" + "<BR>" + AstroLogEntries[i].Description;
                // Astro entries qualify for any of these five values.
                if (AstroLogEntries[i].Value == "Sunrise" || AstroLogEntries[i].Value == "Sunset" || AstroLogEntries[i].Value == "Aus_oder_Fernwartung_aktiv" || AstroLogEntries[i].Value == "Touched" || AstroLogEntries[i].Value == "Hold_on_Astro_Danger")
                {
                    Span1.InnerHtml = Span1.InnerHtml + "<p>" + TooltipString + "</p>";
                    Span2.InnerHtml = Span2.InnerHtml + "<p>" + TooltipString + "</p>";
                }
            }

            //IPS10
            EventLogEntry[] ServerSide_SunTimeEntries = (from x in EventLogEntries.LogicalEntries where x.Class == "ServerSideTime" select x).ToArray();
            for (int i = 0; i < ServerSide_SunTimeEntries.Length; i++)
            {
                TooltipString = "<B>" + ServerSide_SunTimeEntries[i].Title + "</B>" + "<BR>" + ServerSide_SunTimeEntries[i].Description;
                // ServerSideTime entries qualify only for Sunrise or Sunset.
                if (ServerSide_SunTimeEntries[i].Value == "Sunrise" || ServerSide_SunTimeEntries[i].Value == "Sunset")
                {
                    Span1.InnerHtml = Span1.InnerHtml + "<p>" + TooltipString + "</p>";
                    Span2.InnerHtml = Span2.InnerHtml + "<p>" + TooltipString + "</p>";
                }
            }


            //Passe URL an.
            Uri url = Request.Url;
            string rawUrl = url.AbsoluteUri;
            // Cuts off any earlier onload parameter before adding a new one:
            // ".../page.aspx?path=a&onload=x" becomes ".../page.aspx?path=a". An index of 0 cannot
            // occur because the URI starts with its scheme.
            int index = rawUrl.IndexOf("&onload=");

            if (index > 0)
            {
                rawUrl = rawUrl.Substring(0, index);
            }

            // The appended parameter begins with '&', so it joins the existing query string, which
            // must already hold the required path parameter.
            URL_TextBox.Text = rawUrl + "&onload=key;TimeAssistant:set_sunSwitch_URL";


            //*******************
            // DROPDOWN - MONTH
            //*******************
            string[] MonthList = new string[12]{"Januar" ,                // 1st Item
                                            "Februar" , // 2nd Item 
                                            "Maerz" , // 3rd Item 
                                            "April" ,  // 4th Item
                                            "Mai" ,   // 5th Item
                                            "Juni" ,  // 6th Item
                                            "Juli" ,  // 7th Item
                                            "August" , //8th item
                                            "September" , //9th item
                                            "Oktober" , //10th item
                                            "November" , //11th item
                                            "Dezember"}; //12th item
            // The month list is first joined into one flat value,text string and then split back
            // into pairs.
            String strTL = "";

            strTL = "";
            for (int i = 0; i < MonthList.Length; i++)//Populate 12 Month
            {
                // After the loop the string reads "1,Januar,2,Februar,...,12,Dezember"; the comma
                // is skipped after index 11, so there is no trailing empty element.
                strTL = strTL + (i + 1).ToString() + "," + MonthList[i];

                if (i < 11)
                {
                    strTL = strTL + ",";
                }
            }

            // Saving the current value as lastvalue on focus lets seasonCheck compare the old and
            // new month when onchange fires.
            MonthFrom.Attributes["onfocus"] = "this.setAttribute('lastvalue',this.value);"; //lastvalue hilft dabei den richtigen Datumsbereich zu pruefen (von-bis)
            MonthFrom.Attributes["onchange"] = "seasonCheck(this);"; // event onchange will also fires when the selected item is changed by Keyboard
            MonthTo.Attributes["onfocus"] = "this.setAttribute('lastvalue',this.value);"; //lastvalue hilft dabei den richtigen Datumsbereich zu pruefen (von-bis)
            MonthTo.Attributes["onchange"] = "seasonCheck(this);"; // event onchange will also fires when the selected item is changed by Keyboard

            // The split yields 24 items: even indexes hold the month number, odd indexes the month
            // name.
            string[] MonthLista = strTL.Split(',');//Spilt the control's item string into a String Array
            ListItem oListItem;

            // Steps by two over the 24 items. ListItem(text, value) takes the name as text and the
            // number as value, so "Maerz" posts "3". The same ListItem instance is added to both
            // lists.
            for (int iref = 0; iref < 24; iref = iref + 2)//Adding Items into the DropDown List
            {
                oListItem = new ListItem(MonthLista[iref + 1], MonthLista[iref]);
                MonthFrom.Items.Add(oListItem);
                MonthTo.Items.Add(oListItem);
            }

            // Defaults to the whole year, January to December, unless changed later.
            MonthFrom.SelectedIndex = 0;
            MonthTo.SelectedIndex = 11;


            //***************************************************
            // DROPDOWN - DAY
            //***************************************************
            string[] DayList = new string[31]{"01" ,                // 1st Item
                                        "02" , // 2nd Item 
                                        "03" , // 3rd Item 
                                        "04" ,  // 4th Item
                                        "05" ,   // 5th Item
                                        "06" ,  // 6th Item
                                        "07" ,  // 7th Item
                                        "08" , //8th item
                                        "09" , //9th item
                                        "10" , //10th item
                                        "11" , //11th item
                                        "12" , //12th item
                                        "13" , //13th item
                                        "14" , //14th item
                                        "15" , //15th item
                                        "16" , //16th item
                                        "17" , //17th item
                                        "18" , //18th item
                                        "19" , //19th item
                                        "20" , //20th item
                                        "21" , //21th item
                                        "22" , //22th item
                                        "23" , //23th item
                                        "24" , //24th item
                                        "25" , //25th item
                                        "26" , //26th item
                                        "27" , //27th item
                                        "28" , //28th item
                                        "29" , //29th item
                                        "30" , //30th item
                                        "31"}; //31th item

            String strTLP = "";
            strTLP = "";
            // Builds "1,01,2,02,...,31,31": the value is the unpadded day number and the text is
            // the two-digit label.
            for (int i = 0; i < DayList.Length; i++)//Populate 31 Days
            {
                strTLP = strTLP + (i + 1).ToString() + "," + DayList[i];

                if (i < 30)
                {
                    strTLP = strTLP + ",";
                }
            }

            string[] DayListValue = strTLP.Split(',');//Spilt the control's item string into a String Array
            // 62 items make 31 pairs. Unlike the months, DayTo gets its own new ListItem for each
            // day.
            for (int iref = 0; iref < 62; iref = iref + 2)//Adding Items into the DropDown List
            {
                oListItem = new ListItem(DayListValue[iref + 1], DayListValue[iref]);
                DayFrom.Items.Add(oListItem);
                DayTo.Items.Add(new ListItem(DayListValue[iref + 1], DayListValue[iref]));
            }

            // Defaults to days 1 to 31; stored values below may override these indexes.
            DayFrom.SelectedIndex = 0;
            DayTo.SelectedIndex = 30;

            Selectedalarm.Value = "";


            // A missing path parameter is an error, but an empty one is allowed and skips loading,
            // which leaves the defaults above in place.
            if (Request.QueryString["path"] == null)
                throw new Exception("No path found.");

            if (Request.QueryString["path"] != "")
            {
                ASCEvt.clsConfigurationManager ocls = new ASCEvt.clsConfigurationManager();

                // Each setting is stored under the entry path plus a suffix, while the bare path
                // holds the semicolon-separated entry string parsed further down.
                string textDescription = ocls.getValue(Request.QueryString["path"] + ".Description");
                string textWeekdays = ocls.getValue(Request.QueryString["path"] + ".Weekdays");
                string textDay1From = ocls.getValue(Request.QueryString["path"] + ".DayFrom");
                string textDay1To = ocls.getValue(Request.QueryString["path"] + ".DayTo");
                string textEntries = ocls.getValue(Request.QueryString["path"]);
                string sunrise = ocls.getValue(Request.QueryString["path"] + ".Sunrise");
                string sunset = ocls.getValue(Request.QueryString["path"] + ".Sunset");

                // Keeps the path in a hidden field so the sun button handlers, which run on
                // postback, can build the .SunTimes key from it.
                entryNameHidden.Value = Request.QueryString["path"];
                TextBoxDescription.Text = textDescription;


                //********************************
                //Day/Month control beim Oeffnen 
                //********************************
                if ((textDay1From != null) && (textDay1From != ""))
                {
                    // Stored days are 1-based numbers: "15" selects index 14, which holds day 15.
                    // The raw string goes into session, and when nothing is stored the session
                    // gets "01" or "31" to match the default selection.
                    DayFrom.SelectedIndex = Convert.ToInt32(textDay1From) - 1;
                    HTTP.NET.HTTP.SessionObject["DayFrom"] = textDay1From;
                }
                else
                {
                    HTTP.NET.HTTP.SessionObject["DayFrom"] = "01";
                }
                if ((textDay1To != null) && (textDay1To != ""))
                {
                    DayTo.SelectedIndex = Convert.ToInt32(textDay1To) - 1;
                    HTTP.NET.HTTP.SessionObject["DayTo"] = textDay1To;
                }
                else
                {
                    HTTP.NET.HTTP.SessionObject["DayTo"] = "31";
                }
                // Marks the day range as unchanged at the start of editing.
                HTTP.NET.HTTP.SessionObject["DayChanged"] = "0";



                //********************************
                //WEEK control beim Oeffnen 
                //********************************
                string[] values = textWeekdays.Split(',');
                int I = 0;

                // The ten passes map to the switch cases in order: 0 is the whole week, 1
                // workdays, 2 weekend, and 3 to 9 are Monday to Sunday.
                for (int i = 0; i < 10; i++)
                {
                    switch (i)
                    {
                        case 0:
                            if (textWeekdays.Contains("Week:"))
                            {
                                // Substring(5) skips the five-character "Week:" prefix, so
                                // "Week:True" parses as "True". Convert.ToBoolean accepts only
                                // true or false text, ignoring case, and throws FormatException
                                // for anything else.
                                Week.checkBoxWeek.Checked = Convert.ToBoolean(values[0].Substring(5));

                                if (Week.checkBoxWeek.Checked == true)
                                {
                                    // With the whole week chosen, every group and single-day box
                                    // is disabled.
                                    Week.checkBoxWorkdays.Enabled = false;
                                    Week.checkBoxWeekend.Enabled = false;
                                    Week.checkBoxMon.Enabled = false;
                                    Week.checkBoxTue.Enabled = false;
                                    Week.checkBoxWed.Enabled = false;
                                    Week.checkBoxThu.Enabled = false;
                                    Week.checkBoxFri.Enabled = false;
                                    Week.checkBoxSat.Enabled = false;
                                    Week.checkBoxSun.Enabled = false;
                                }
                                HTTP.NET.HTTP.SessionObject["Day_All"] = Week.checkBoxWeek.Checked;
                                HTTP.NET.HTTP.SessionObject["WD_All_Changed"] = "0";
                                I = 1;
                            }
                            else
                            {
                                HTTP.NET.HTTP.SessionObject["Day_All"] = false;
                                HTTP.NET.HTTP.SessionObject["WD_All_Changed"] = "0";
                                I = 0;
                            }
                            break;
                        case 1:
                            // Drops the first nine characters as a label before parsing, so this
                            // element must be a nine-character label followed by True or False.
                            Week.checkBoxWorkdays.Checked = Convert.ToBoolean(values[I].Substring(9));

                            if (Week.checkBoxWorkdays.Checked == true)
                            {
                                // Checking workdays ticks Monday to Friday here, but cases 3 to 9
                                // run afterwards and set each day box from its own stored flag, so
                                // the stored day flags decide the final state.
                                Week.checkBoxMon.Checked = true;
                                Week.checkBoxTue.Checked = true;
                                Week.checkBoxWed.Checked = true;
                                Week.checkBoxThu.Checked = true;
                                Week.checkBoxFri.Checked = true;
                                Week.checkBoxSat.Checked = false;
                                Week.checkBoxSun.Checked = false;

                                // The week box is disabled while a group is active, but only when
                                // the Week element did not already check it.
                                Week.checkBoxWeek.Enabled = false;
                            }
                            HTTP.NET.HTTP.SessionObject["Day_Workday"] = Week.checkBoxWorkdays.Checked;
                            HTTP.NET.HTTP.SessionObject["WD_All_Changed"] = "0";
                            break;
                        case 2:
                            // Same nine-character label rule as the workdays element.
                            Week.checkBoxWeekend.Checked = Convert.ToBoolean(values[I].Substring(9));

                            if (Week.checkBoxWeekend.Checked == true)
                            {
                                Week.checkBoxMon.Checked = false;
                                Week.checkBoxTue.Checked = false;
                                Week.checkBoxWed.Checked = false;
                                Week.checkBoxThu.Checked = false;
                                Week.checkBoxFri.Checked = false;
                                Week.checkBoxSat.Checked = true;
                                Week.checkBoxSun.Checked = true;

                                Week.checkBoxWeek.Enabled = false;
                            }
                            HTTP.NET.HTTP.SessionObject["Day_Weekend"] = Week.checkBoxWeekend.Checked;
                            HTTP.NET.HTTP.SessionObject["WD_All_Changed"] = "0";
                            break;
                        case 3:
                            // Day elements carry no label and are parsed whole, e.g. "True".
                            Week.checkBoxMon.Checked = Convert.ToBoolean(values[I]);

                            if (Week.checkBoxMon.Checked == true)
                            {
                                // Any checked single day disables all three group boxes.
                                Week.checkBoxWeek.Enabled = false;
                                Week.checkBoxWeekend.Enabled = false;
                                Week.checkBoxWorkdays.Enabled = false;
                            }

                            HTTP.NET.HTTP.SessionObject["Day_Mon"] = Week.checkBoxMon.Checked;
                            // The WD_n_Changed keys run from 2 for Monday to 8 for Sunday, and all
                            // start at "0".
                            HTTP.NET.HTTP.SessionObject["WD_2_Changed"] = "0";
                            break;
                        case 4:
                            Week.checkBoxTue.Checked = Convert.ToBoolean(values[I]);

                            if (Week.checkBoxTue.Checked == true)
                            {
                                Week.checkBoxWeek.Enabled = false;
                                Week.checkBoxWeekend.Enabled = false;
                                Week.checkBoxWorkdays.Enabled = false;
                            }
                            HTTP.NET.HTTP.SessionObject["Day_Tue"] = Week.checkBoxTue.Checked;
                            HTTP.NET.HTTP.SessionObject["WD_3_Changed"] = "0";
                            break;
                        case 5:
                            Week.checkBoxWed.Checked = Convert.ToBoolean(values[I]);

                            if (Week.checkBoxWed.Checked == true)
                            {
                                Week.checkBoxWeek.Enabled = false;
                                Week.checkBoxWeekend.Enabled = false;
                                Week.checkBoxWorkdays.Enabled = false;
                            }
                            HTTP.NET.HTTP.SessionObject["Day_Wed"] = Week.checkBoxWed.Checked;
                            HTTP.NET.HTTP.SessionObject["WD_4_Changed"] = "0";
                            break;
                        case 6:
                            Week.checkBoxThu.Checked = Convert.ToBoolean(values[I]);

                            if (Week.checkBoxThu.Checked == true)
                            {
                                Week.checkBoxWeek.Enabled = false;
                                Week.checkBoxWeekend.Enabled = false;
                                Week.checkBoxWorkdays.Enabled = false;
                            }
                            HTTP.NET.HTTP.SessionObject["Day_Thu"] = Week.checkBoxThu.Checked;
                            HTTP.NET.HTTP.SessionObject["WD_5_Changed"] = "0";
                            break;
                        case 7:
                            Week.checkBoxFri.Checked = Convert.ToBoolean(values[I]);

                            if (Week.checkBoxFri.Checked == true)
                            {
                                Week.checkBoxWeek.Enabled = false;
                                Week.checkBoxWeekend.Enabled = false;
                                Week.checkBoxWorkdays.Enabled = false;
                            }
                            HTTP.NET.HTTP.SessionObject["Day_Fri"] = Week.checkBoxFri.Checked;
                            HTTP.NET.HTTP.SessionObject["WD_6_Changed"] = "0";
                            break;
                        case 8:
                            Week.checkBoxSat.Checked = Convert.ToBoolean(values[I]);

                            if (Week.checkBoxSat.Checked == true)
                            {
                                Week.checkBoxWeek.Enabled = false;
                                Week.checkBoxWeekend.Enabled = false;
                                Week.checkBoxWorkdays.Enabled = false;
                            }
                            HTTP.NET.HTTP.SessionObject["Day_Sat"] = Week.checkBoxSat.Checked;
                            HTTP.NET.HTTP.SessionObject["WD_7_Changed"] = "0";
                            break;
                        case 9:
                            Week.checkBoxSun.Checked = Convert.ToBoolean(values[I]);

                            if (Week.checkBoxSun.Checked == true)
                            {
                                Week.checkBoxWeek.Enabled = false;
                                Week.checkBoxWeekend.Enabled = false;
                                Week.checkBoxWorkdays.Enabled = false;
                            }
                            HTTP.NET.HTTP.SessionObject["Day_Sun"] = Week.checkBoxSun.Checked;
                            HTTP.NET.HTTP.SessionObject["WD_8_Changed"] = "0";
                            break;
                    }
                    // Advances the read position after every pass, including pass 0.
                    I = I + 1;
                }


                // An empty string means no entry is stored yet, and the session gets the -1
                // defaults below.
                if (textEntries.Length > 0)
                {
                    // Drops the first two characters before the string is shown in textBoxIndex
                    // and split.
                    textEntries = textEntries.Substring(2);

                    textBoxIndex.Text = textEntries;

                    // Fields read by position: 0 choice, 1 value type, 2 value id, 3 time of day,
                    // 4 value, 6 script id, 7 ramp seconds, 8 a clock time. A string with fewer
                    // than nine fields throws IndexOutOfRangeException below.
                    String[] sSplit05 = textEntries.Split(new Char[] { ';' });

                    string time = sSplit05[3];

                    // Field 3 must be TimeSpan text such as "07:05:00"; Hours and Minutes then
                    // give 7 and 5.
                    TimeSpan result = TimeSpan.Parse(time); // create TimeSpan from string

                    String TimeString = result.Hours.ToString();
                    int result1 = Convert.ToInt32(TimeString);
                    int hourTime;

                    // Pads hours 1 to 9 with a leading zero. Hour 0 stays "0" in TimeString, and
                    // hourTime keeps the plain number for the branch tests below.
                    if (result1 >= 1 && result1 <= 9)
                    {
                        hourTime = result1;
                        TimeString = "0" + result1;
                    }
                    else
                    {
                        hourTime = result1;
                    }

                    String TimeString1 = result.Minutes.ToString();
                    int result2 = Convert.ToInt32(TimeString1);
                    int minTime;

                    // Minutes follow the same padding rule: 5 becomes "05" and 0 stays "0".
                    if (result2 >= 1 && result2 <= 9)
                    {
                        minTime = result2;
                        TimeString1 = "0" + result2;
                    }
                    else
                    {
                        minTime = result2;
                    }

                    string timeFormated = "";
                    string leadingZero2 = "0";
                    string h = "h";

                    // Traces: 0:00 gives "", 0:05 gives "h05", 7:00 gives "07h", 7:05 gives
                    // "07h05" and 14:30 gives "14h30". The branches cover every hour with minutes
                    // 0 to 59, so one of them always matches.
                    if ((hourTime == 0) && (minTime != 0) && (minTime < 10))
                    {
                        timeFormated = h + TimeString1;
                    }
                    else if ((hourTime == 0) && (minTime != 0) && (minTime >= 10))
                    {
                        timeFormated = h + TimeString1;
                    }
                    else if ((hourTime == 0) && (minTime == 0))
                    {
                        timeFormated = "";
                    }
                    else if ((hourTime != 0) && (hourTime < 10) && (minTime == 0))
                    {
                        timeFormated = TimeString + h;
                    }
                    else if ((hourTime != 0) && (hourTime >= 10) && (minTime == 0))
                    {
                        timeFormated = TimeString + h;
                    }
                    else if ((hourTime != 0) && (hourTime < 10) && (minTime < 10))
                    {
                        timeFormated = TimeString + h + TimeString1;
                    }
                    else if ((hourTime != 0) && (hourTime < 10) && (minTime >= 10))
                    {
                        timeFormated = TimeString + h + TimeString1;
                    }
                    else if ((hourTime != 0) && (hourTime >= 10) && (minTime >= 1) && (minTime <= 9))
                    {
                        timeFormated = TimeString + h + TimeString1;
                    }
                    else if ((hourTime != 0) && (hourTime >= 10) && (minTime >= 10) && (minTime <= 59))
                    {
                        timeFormated = TimeString + h + TimeString1;
                    }
                    HTTP.NET.HTTP.SessionObject["time"] = timeFormated;

                    // int.Parse and double.Parse use the server's current culture, so the decimal
                    // separator in field 4 has to match it.
                    HTTP.NET.HTTP.SessionObject["Choice"] = int.Parse(sSplit05[0]);
                    HTTP.NET.HTTP.SessionObject["ValueType"] = int.Parse(sSplit05[1]);
                    HTTP.NET.HTTP.SessionObject["ValueID"] = int.Parse(sSplit05[2]);

                    HTTP.NET.HTTP.SessionObject["Value"] = double.Parse(sSplit05[4]);
                    HTTP.NET.HTTP.SessionObject["ScriptID"] = int.Parse(sSplit05[6]);
                    // Field 7 holds whole seconds: "90" becomes a ramp of 00:01:30.
                    HTTP.NET.HTTP.SessionObject["RampTime"] = new TimeSpan(0, 0, int.Parse(sSplit05[7]));

                    // Remove(5) keeps the first five characters, so "23:59:00" becomes "23:59",
                    // split into "23" from positions 0-1 and "59" from positions 3-4.
                    string ex = sSplit05[8].Remove(5);
                    string hour = ex.Substring(0, 2);
                    string min = ex.Substring(3, 2);
                    HTTP.NET.HTTP.SessionObject["UserTime"] = new String[] { hour, min }; //Uhrzeit im Format 23, 59

                }
                else
                {
                    // Without stored entries, the ids default to -1, a zero ramp is used, and
                    // Value and UserTime become empty strings instead of the double and string
                    // array stored in the other branch.
                    HTTP.NET.HTTP.SessionObject["Choice"] = -1;
                    HTTP.NET.HTTP.SessionObject["ValueType"] = -1;
                    HTTP.NET.HTTP.SessionObject["ValueID"] = -1;
                    HTTP.NET.HTTP.SessionObject["Value"] = "";
                    HTTP.NET.HTTP.SessionObject["ScriptID"] = -1;
                    HTTP.NET.HTTP.SessionObject["RampTime"] = new TimeSpan(0, 0, 0, 0, 0);
                    HTTP.NET.HTTP.SessionObject["UserTime"] = "";
                }
                // Set the same way whether or not entries were found.
                HTTP.NET.HTTP.SessionObject["SessionKey"] = "simpleEntryDetailControl:Cancel";

                // Copies the parsed choice and value type into hidden fields for the page's client
                // side; with no entries both read "-1".
                SelectedValueChoice.Value = HTTP.NET.HTTP.SessionObject["Choice"].ToString();
                SelectedValueType.Value = HTTP.NET.HTTP.SessionObject["ValueType"].ToString();

                //******************************
                //Tiefensuche im IPS-Verzeichnis
                //******************************
                if (SelectedValueType.Value.ToString() == "2")
                {
                    HTTP.NET.HTTP.SessionObject["IPSVarSelected"] = "true";
                }
                else
                {
                    HTTP.NET.HTTP.SessionObject["IPSVarSelected"] = "false";
                }
            }
        }
        else
        {
            // On postback the dropdowns, checkboxes and text boxes keep their posted and
            // view-state values, so nothing is rebuilt or written to session here.
            string textWeekday = TextBoxDescription.Text;

            ASCEvt.clsConfigurationManager ocls = new ASCEvt.clsConfigurationManager();

            string textDescription = ocls.getValue(Request.QueryString["path"] + ".Description");
        }
    }
    /// <summary>
    /// Stores today's sunrise from the localization data for the entry named in entryNameHidden and
    /// logs it with event id 1.
    /// </summary>
    protected void ButtonAlways_OnClick(object sender, EventArgs e)
    {
        Utils utils = new Utils();

        // Tells the rest of the application that stored switch data has changed.
        HTTP.NET.HTTP.SessionObject["NeedRefresh"] = true;

        TimeSpan ts = new TimeSpan();
        int EventID = 1;
        string EntryName = entryNameHidden.Value;
        var functionState = Utils.GetCurrentLocalizationData();

        // Formatting each part with {0:00} and parsing it back yields the same integer, so 6:45:00
        // gives a TimeSpan of 06:45:00, while s keeps the padding as "06;45;00".
        ts = new TimeSpan(int.Parse(String.Format("{0:00}", functionState.Sunrise.Hour)), int.Parse(String.Format("{0:00}", functionState.Sunrise.Minute)), int.Parse(String.Format("{0:00}", functionState.Sunrise.Second)));
        string s = String.Format("{0:00}", functionState.Sunrise.Hour) + ";" + String.Format("{0:00}", functionState.Sunrise.Minute) + ";" + String.Format("{0:00}", functionState.Sunrise.Second);

        // The sunset handler writes to the same .SunTimes key, so whichever button was clicked
        // last decides the stored value.
        Utils.SetHMConfigurationString(EntryName + ".SunTimes", s);
        // Logs under the query path plus ".Sunrise" with the time text "06:45:00" from
        // TimeSpan.ToString.
        WriteEventLogEntry(Request.QueryString["path"] + ".Sunrise", EventID, ts.ToString(), "ASCTimer");
    }
    /// <summary>
    /// Mirrors the sunrise handler using the Sunset time, event id 2 and the ".Sunset" path suffix.
    /// </summary>
    protected void ButtonAlwaysSunset_OnClick(object sender, EventArgs e)
    {
        HTTP.NET.HTTP.SessionObject["NeedRefresh"] = true;

        TimeSpan ts = new TimeSpan();
        int EventID = 2;
        string EntryName = entryNameHidden.Value;
        var functionState = Utils.GetCurrentLocalizationData();

        ts = new TimeSpan(int.Parse(String.Format("{0:00}", functionState.Sunset.Hour)), int.Parse(String.Format("{0:00}", functionState.Sunset.Minute)), int.Parse(String.Format("{0:00}", functionState.Sunset.Second)));
        string s = String.Format("{0:00}", functionState.Sunset.Hour) + ";" + String.Format("{0:00}", functionState.Sunset.Minute) + ";" + String.Format("{0:00}", functionState.Sunset.Second);

        Utils.SetHMConfigurationString(EntryName + ".SunTimes", s);
        WriteEventLogEntry(Request.QueryString["path"] + ".Sunset", EventID, ts.ToString(), "ASCTimer");
    }
    protected void ButtonDeleteTimeSwitch_OnClick(object sender, EventArgs e)
    {
        // Request.Params looks up tsname across the query string, form fields, cookies and server
        // variables.
        String TimeSwitchName = Request.Params["tsname"];
        HTTP.NET.HTTP.SessionObject["NeedRefresh"] = true;

        clsTimeSwitchHdl oclsTimeSwitchHdl = new clsTimeSwitchHdl();


        // Deletes the switch before the redirect, because the redirect ends the request.
        oclsTimeSwitchHdl.deleteTimeSwitchedTimeSwitch(TimeSwitchName);


        // Response.Redirect with one argument ends the current response, so nothing placed after
        // it would run.
        Response.Redirect("/default.aspx?path=panels/computer/assistants/gallery.aspx");
    }
    protected override void OnPreRender(EventArgs e)
    {
        // The base call runs first so the normal pre-render work finishes before the attribute is
        // set.
        base.OnPreRender(e);

        // Set in PreRender so it applies on every request, first load and postback alike, after
        // any event handler has run.
        URL_TextBox.Attributes["onClick"] = "this.select();";
    }
    /// <summary>
    /// Wraps one log write; the sun buttons pass the entry path with a suffix, their event id, the
    /// time text and the class "ASCTimer".
    /// </summary>
    protected void WriteEventLogEntry(String hmPath, int EventID, String Name, String EventLogClass)
    {
        EventLog EventLog = new EventLog();
        // The arguments go in a different order from this method's parameters: the log class is
        // third and the time text last.
        EventLog.WriteEntry(hmPath, EventID, EventLogClass, Name);
    }

    /// <summary>
    /// As a static WebMethod on the page, it can be called from client script without a postback,
    /// and its SunTimes result is serialized for the caller.
    /// </summary>
    [WebMethod()]
    public static SunTimes getSunTimes()
    {
        var functionState = Utils.GetCurrentLocalizationData();
        SunTimes times = new SunTimes();

        // Each value is turned into text with its default ToString, so the date and time formats
        // follow the server's culture.
        times.Day = functionState.day.ToString();
        times.Sunrise = functionState.Sunrise.ToString();
        times.SunriseTomorrow = functionState.SunriseTomorrow.ToString();
        times.Sunset = functionState.Sunset.ToString();
        times.SunsetTomorrow = functionState.SunsetTomorrow.ToString();

        return times;
    }
}
