/*
 * Builds and shows a weekly menu for a web page: it picks random recipes from a
 * semicolon-separated "Menu" text under the Controls/Menu node and stores each week's pick in a
 * "History" subnode. Page_Load loads the full list and the menus of the three previous weeks, then
 * reuses the current week's stored menu or draws and saves a new one. GetRecepies does the
 * drawing, filtering by season, type spacing, duplicate titles and recent history. Recipy.ToString
 * writes the same "seasons;type;title" line that both loaders parse back. AddMenu_OnClick appends
 * a new recipe line to the Menu text.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using HouseBaseData;

public partial class mobile_Assistants_MenuChooser : Visi2PageBase
{
    protected void Page_Load(object sender, EventArgs e)
    {
        RecipyNode = new HBNode(new HBRoot().GetSubNode("Controls").GetSubNode("Menu"));
        int currWeek = GetCurrentWeek();
        // History file names carry the date of the week's first day (a Friday, as in
        // GetCurrentWeek), e.g. "W-2025-01-31", so a week number that comes round again in another
        // year, and the weeks before it across New Year, each have an id of their own.
        DateTime weekStart = DateTime.Today.AddDays(-(((int)DateTime.Today.DayOfWeek - (int)DayOfWeek.Friday + 7) % 7));
        string currWeekId = "W-" + weekStart.ToString("yyyy-MM-dd");
        // The History node is created first so that the ExistsText checks and the later save have
        // a place to read and write.
        if (!RecipyNode.GetSubNode("History").Exists())
            RecipyNode.GetSubNode("History").MakePath();
        Recipies = LoadRecepies();

        var lastWeekId = "W-" + weekStart.AddDays(-7).ToString("yyyy-MM-dd");
        var twoWeeksAgoId = "W-" + weekStart.AddDays(-14).ToString("yyyy-MM-dd");
        var threeWeeksAgoId = "W-" + weekStart.AddDays(-21).ToString("yyyy-MM-dd");

        // This must be filled before GetRecepies runs, because every candidate title is checked
        // against it.
        LastXWeeksRecipies = new List<Recipy>();
        if (RecipyNode.GetSubNode("History").ExistsText(lastWeekId))
            LastXWeeksRecipies.AddRange(GetRecepiesFromFile(lastWeekId));
        if (RecipyNode.GetSubNode("History").ExistsText(twoWeeksAgoId))
            LastXWeeksRecipies.AddRange(GetRecepiesFromFile(twoWeeksAgoId));
        if (RecipyNode.GetSubNode("History").ExistsText(threeWeeksAgoId))
            LastXWeeksRecipies.AddRange(GetRecepiesFromFile(threeWeeksAgoId));
        //get this curr week recipies(or make them)
        List<Recipy> currWeekRecipies;
        // Reusing the stored file keeps the menu fixed for the whole week across requests; only
        // the first request of a new week draws and saves one.
        if (RecipyNode.GetSubNode("History").ExistsText(currWeekId))
            currWeekRecipies = GetRecepiesFromFile(currWeekId);

        else
        {
            Recipies = LoadRecepies();
            currWeekRecipies = GetRecepies(7);
            SaveRecipies(currWeekId, currWeekRecipies);
        }

        //present them to the user
        if (!IsPostBack)
        {
            List<string> distinctTypes = new List<string>();
            foreach (var recipy in Recipies)
            {
                // Types are compared without case, so the first spelling met in the Menu text is
                // the one listed.
                if (!distinctTypes.Any(o => o.Equals(recipy.Type, StringComparison.CurrentCultureIgnoreCase)))
                    distinctTypes.Add(recipy.Type);
            }
            foreach (var distinctType in distinctTypes)
            {
                ListItem newItem = new ListItem(distinctType, distinctType);
                TypeDropdown.Items.Add(newItem);
            }
        }

        WeekLabel.InnerText = "Woche " + currWeek;

        // The panels are rebuilt on every request, postbacks included, because dynamically added
        // controls are not kept between requests.
        foreach (var recipy in currWeekRecipies)
        {
            var panel = new Panel();
            panel.CssClass = "pl-3 pr-3 mt-3 mb-3";
            panel.Attributes["style"] = "width: auto;display: contents;text-align: center;";
            var type = new Label();
            // Type and title come from the stored text, so they are HTML-encoded to show markup
            // characters as text.
            type.Text = HttpUtility.HtmlEncode(recipy.Type);
            var title = new Label();
            title.Text = HttpUtility.HtmlEncode(recipy.Title);
            title.Attributes["style"] = "margin-left:20px;font-weight:400";
            title.CssClass = "text font-22 white";
            panel.Controls.Add(type);
            panel.Controls.Add(title);
            panel.Controls.Add(new LiteralControl("<div class=\"clearSmallSpace\" style=\"width:100%\"></div>"));
            recipyPlaceHolder.Controls.Add(panel);
        }
    }

    /// <summary>
    /// Recipy does not override Equals, so Remove and the loop test compare references. If
    /// GetRecepies(1) returns an empty list, indexing throws, the exception is swallowed, newRecipy
    /// stays null and the loop ends with nothing added. The type and title rules in GetRecepies are
    /// applied only within that one-item draw, not against the remaining list.
    /// </summary>
    public List<Recipy> ChangeRecipies(List<Recipy> recipies, Recipy recipyToChange)
    {
        recipies.Remove(recipyToChange);
        Recipy newRecipy = null;
        do
        {
            try
            {
                newRecipy = GetRecepies(1)[0];
            }
            catch (Exception)
            {
            }
        } while (newRecipy == recipyToChange);

        if (newRecipy != null)
            recipies.Add(newRecipy);
        return recipies;
    }


    /// <summary>
    /// Gives the week number under the de-CH culture's week rule, with Friday as the first day of
    /// the week, the same day Page_Load uses to date history files.
    /// </summary>
    public int GetCurrentWeek()
    {
        System.Globalization.CultureInfo ciCurr = new System.Globalization.CultureInfo("de-CH");

        System.Globalization.Calendar myCal = ciCurr.Calendar;

        // Gets the DTFI properties required by GetWeekOfYear.
        System.Globalization.CalendarWeekRule myCWR = ciCurr.DateTimeFormat.CalendarWeekRule;
        System.DayOfWeek myFirstDOW = System.DayOfWeek.Friday;

        return myCal.GetWeekOfYear(DateTime.Now, myCWR, myFirstDOW);
    }

    /// <summary>
    /// Each line is "seasons;type;title". Lines that do not split into exactly three parts, or have
    /// a blank title, are skipped. Seasons are comma-separated names or numbers, matched without
    /// case; unparsable entries are dropped. For example, "1,4;Soup;Minestrone" gives Spring and
    /// Winter, and an empty seasons field gives all four.
    /// </summary>
    public List<Recipy> GetRecepiesFromFile(string fileName)
    {
        var retVal = new List<Recipy>();
        foreach (string line in RecipyNode.GetSubNode("History")
                     .ReadAllLines(fileName, "", false, StringSplitOptions.RemoveEmptyEntries))
        {
            var parts = line.Split(';');
            if (parts.Length == 3)
            {
                var type = parts[1];
                var title = parts[2];
                if (string.IsNullOrWhiteSpace(title)) continue;
                var seasonsString = (parts[0]);
                var seasons = new List<Season>();
                foreach (var seasonString in seasonsString.Split(','))
                {
                    Season thisSeason;
                    if (Enum.TryParse<Season>(seasonString, true, out thisSeason))
                        seasons.Add(thisSeason);
                }

                if (!seasons.Any())
                {
                    seasons.Add(Season.Winter);
                    seasons.Add(Season.Spring);
                    seasons.Add(Season.Summer);
                    seasons.Add(Season.Autumn);
                }

                retVal.Add(new Recipy() { Seasons = seasons, Title = title, Type = type });
            }
        }

        return retVal;
    }

    /// <summary>
    /// Parses the Menu text with the same rules as GetRecepiesFromFile; AddMenu_OnClick appends
    /// lines in this format.
    /// </summary>
    public List<Recipy> LoadRecepies()
    {
        var retVal = new List<Recipy>();
        foreach (string line in RecipyNode.ReadAllLines("Menu",
                     "", false,
                     StringSplitOptions.RemoveEmptyEntries))
        {
            var parts = line.Split(';');
            if (parts.Length == 3)
            {
                var type = parts[1];
                var title = parts[2];

                if (string.IsNullOrWhiteSpace(title)) continue;
                var seasonsString = (parts[0]);
                var seasons = new List<Season>();
                foreach (var seasonString in seasonsString.Split(','))
                {
                    Season thisSeason;
                    if (Enum.TryParse<Season>(seasonString, true, out thisSeason))
                        seasons.Add(thisSeason);
                }

                if (!seasons.Any())
                {
                    seasons.Add(Season.Winter);
                    seasons.Add(Season.Spring);
                    seasons.Add(Season.Summer);
                    seasons.Add(Season.Autumn);
                }

                retVal.Add(new Recipy() { Seasons = seasons, Title = title, Type = type });
            }
        }

        return retVal;
    }

    /// <summary>
    /// Draws with replacement for at most 250 tries, so it can return fewer than count recipes. The
    /// result is empty when Recipies is empty or no candidate passes the filters.
    /// </summary>
    public List<Recipy> GetRecepies(int count = 7, bool ignoreSeason = false)
    {
        var newRecipies = new List<Recipy>();
        //get the current season
        DateTime today = DateTime.Now;
        // The months the three branches leave out (Jun–Aug) keep the starting value Summer; the
        // others are Winter (Dec–Feb), Spring (Mar–May) or Autumn (Sep–Nov).
        Season currSeason = Season.Summer;
        // The months fall into three-month seasons; which one the date is in decides which recipes
        // are eligible unless ignoreSeason is set.
        if (today.Month == 12 || today.Month == 1 || today.Month == 2)
        {
            currSeason = Season.Winter;
        }
        else if (today.Month == 3 || today.Month == 4 || today.Month == 5)
        {
            currSeason = Season.Spring;
        }
        else if (today.Month == 9 || today.Month == 10 || today.Month == 11)
        {
            currSeason = Season.Autumn;
        }

        //get random recipies that fit the season and such
        int i;
        for (i = 0; newRecipies.Count < count && i < 250 && Recipies.Count > 0; i++)
        {
            // With an empty Recipies list the loop does not run, so no index is taken.
            var rRecipy = Recipies[RandomGen.Next(0, Recipies.Count)];
            if (!ignoreSeason)
            {
                if (!rRecipy.Seasons.Any(o => o == currSeason))
                    continue;
            }

            //dont allow two of the same type
            if (newRecipies.Any()
                && (
                    newRecipies.Count(o => o.Type.Equals(rRecipy.Type)) >= 2
                    || newRecipies[newRecipies.Count - 1].Type
                        .Equals(rRecipy.Type, StringComparison.CurrentCultureIgnoreCase)
                    || (newRecipies.Count() >= 2 && newRecipies[newRecipies.Count - 2].Type
                        .Equals(rRecipy.Type, StringComparison.CurrentCultureIgnoreCase))
                ))
                continue;

            //dont allow duplicates
            if (newRecipies.Any(o => o.Title.Equals(rRecipy.Title, StringComparison.CurrentCultureIgnoreCase)))
                continue;


            //dont allow recipies that have shown up in the last 3 weeks
            if (LastXWeeksRecipies.Any(o => o.Title.Equals(rRecipy.Title, StringComparison.CurrentCultureIgnoreCase)))
                continue;

            newRecipies.Add(rRecipy);
        }

        return newRecipies;
    }

    /// <summary>
    /// Writes one Recipy.ToString line per recipe, so GetRecepiesFromFile can read the week back.
    /// </summary>
    public void SaveRecipies(string fileName, List<Recipy> recipies)
    {
        var lines = new List<string>();
        foreach (var recipy in recipies)
        {
            lines.Add(recipy.ToString());
        }

        RecipyNode.GetSubNode("History").WriteAllLines(fileName, lines, true);
    }
    /// <summary>
    /// The generator is created once per page instance and shared by every draw in the request.
    /// Setting _randomGen before first use replaces it.
    /// </summary>
    public Random RandomGen { 
        get {
            if (_randomGen == null)
                _randomGen = new Random();
            return _randomGen;
        }
    }
    public Random _randomGen { get; set; }

    public HBNode RecipyNode { get; set; }

    public List<Recipy> Recipies { get; set; }
    public List<Recipy> LastXWeeksRecipies { get; set; }

    public enum Season
    {
        Spring = 1,
        Summer,
        Autumn,
        Winter,
    }

    public class Recipy
    {
        public string Type { get; set; }
        public string Title { get; set; }
        public List<Season> Seasons { get; set; }

        /// <summary>
        /// Seasons are written as their numbers. For example, Spring and Winter with type "Soup"
        /// and title "X" give "1,4;Soup;X". Cutting off the trailing comma needs at least one
        /// season; both loaders always add at least one.
        /// </summary>
        public override string ToString()
        {
            string seaonsString = "";
            foreach (var seasons in Seasons)
            {
                seaonsString += (int)seasons + ",";
            }
            seaonsString = seaonsString.Substring(0, seaonsString.Length - 1);
            return seaonsString + ";" + Type + ";" + Title;
        }
    }

    /// <summary>
    /// Page_Load runs before this handler, so the new line shows up in Recipies only from the next
    /// request on.
    /// </summary>
    protected void AddMenu_OnClick(object sender, EventArgs e)
    {
        // The numbers match the Season values, for example Spring and Autumn checked give "1,3".
        // With nothing checked the seasons field stays empty, and the loaders then treat the
        // recipe as fitting all four seasons.
        string season = "";
        if (Spring.Checked) season += "1,";
        if (Sommer.Checked) season += "2,";
        if (Autumn.Checked) season += "3,";
        if (Winter.Checked) season += "4,";

        if(!string.IsNullOrWhiteSpace(season))
            season = season.Substring(0, season.Length - 1);
        var type = TypeDropdown.SelectedValue;
        var title = TitleTextBox.Text;
        RecipyNode.AppendText("Menu", season + ";" + type + ";" + title + Environment.NewLine);
    }
}
