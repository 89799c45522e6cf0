/*
 * Builds the settings page for the top area of a dashboard. On the first load it fills the panel
 * name, the sun and meteo switches and five meteo dropdowns from the stored settings. On every
 * request it adds one icon editor per dashboard symbol. The master page's save event writes the
 * controls back to the root owner and the dashboard, and each icon editor saves itself. Creating a
 * symbol stores it and redirects with its name in the query, and Page_Load then redirects again to
 * open that symbol's tab.
 */
using System;
using System.Web.UI.WebControls;
using HouseBaseData;
using HouseBaseData.Controls;
using HouseBaseData.Sensors;
using Resources;

public partial class Panels_Computer_Dashboard_DashboardTopConfig : Visi2PageBase
{
    #region Properties

    public HBDashboard Dashboard { get; set; }

    #endregion

    protected void Page_Load(object sender, EventArgs e)
    {
        // A new dashboard object is made on every request, postbacks included, and the save
        // handler writes through this instance.
        Dashboard = new HBDashboard(false);

        // The handler is attached on every request because event wiring is not kept across
        // postbacks; without it, Save would never reach MasterOnSaveClicked.
        Master.SaveClicked += MasterOnSaveClicked;

        if (!IsPostBack)
        {
            var root = new HBRoot();
            var tmp = root.Owner;
            // A fixed default name is used when the stored owner is null, empty or whitespace.
            TextBoxName.Text = !string.IsNullOrWhiteSpace(tmp) ? tmp : "altaVio Automation Server";
            showSun.BoolValue = Dashboard.ShowSunInfo;
            showSunAngle.BoolValue = Dashboard.ShowSunAngle;
            showMeteo.BoolValue = Dashboard.ShowMeteo;

            // Add None
            Meteo1.Items.Add(new ListItem(Resource.CHOICE_NONE,""));
            Meteo2.Items.Add(new ListItem(Resource.CHOICE_NONE, ""));
            Meteo3.Items.Add(new ListItem(Resource.CHOICE_NONE, ""));
            Meteo4.Items.Add(new ListItem(Resource.CHOICE_NONE, ""));
            Meteo5.Items.Add(new ListItem(Resource.CHOICE_NONE, ""));


            // Every meteo entry is offered in all five dropdowns, keyed by entry name, so the same
            // entry can be picked in more than one.
            foreach (var hbMeteo in HBMeteo.FindAll())
            {
                Meteo1.Items.Add(new ListItem(hbMeteo.LocalizedDisplayName, hbMeteo.EntryName));
                Meteo2.Items.Add(new ListItem(hbMeteo.LocalizedDisplayName, hbMeteo.EntryName));
                Meteo3.Items.Add(new ListItem(hbMeteo.LocalizedDisplayName, hbMeteo.EntryName));
                Meteo4.Items.Add(new ListItem(hbMeteo.LocalizedDisplayName, hbMeteo.EntryName));
                Meteo5.Items.Add(new ListItem(hbMeteo.LocalizedDisplayName, hbMeteo.EntryName));

            }

            // colCount points at the next dropdown to fill. Unknown or missing entries are skipped
            // without using up a slot, and entries past the fifth are ignored because no case
            // matches. For example, "A;;B;C" with B missing sets Meteo1 to A and Meteo2 to C.
            var colCount = 1;
            foreach (var entryName in Dashboard.OverviewMeteo.Split(new[] { ";" }, StringSplitOptions.RemoveEmptyEntries))
            {
                var meteo = HBMeteo.FindByEntryName(entryName);
                if (meteo == null || !meteo.Exists()) continue;
                switch (colCount)
                {
                    case 1:
                        Meteo1.SelectedValue = entryName;
                        colCount++;
                        break;
                    case 2:
                        Meteo2.SelectedValue = entryName;
                        colCount++;
                        break;
                    case 3:
                        Meteo3.SelectedValue = entryName;
                        colCount++;
                        break;
                    case 4:
                        Meteo4.SelectedValue = entryName;
                        colCount++;
                        break;
                    case 5:
                        Meteo5.SelectedValue = entryName;
                        colCount++;
                        break;
                }
            }

            MeteoShowName.BoolValue = Dashboard.OverviewMeteoShowNames;
            WeatherPrg.Program = Dashboard.OverviewWeather;

        }

        // This runs on postbacks too, because dynamically loaded controls must be recreated on
        // each request for the save loop to find them.
        foreach (var symbol in Dashboard.GetDashboardSymbols())
        {
            var dashIcon = (Panels_Computer_Dashboard_DashboardConfigTopIcon) LoadControl("DashboardConfigTopIcon.ascx");
            dashIcon.Symbol = symbol;
            SymbolsPLaceHolder.Controls.Add(dashIcon);
        }
        {
            // Check for query selected Tab
            if (!string.IsNullOrWhiteSpace(Request.QueryString["Symbol"]))
            {
                var tmp = Visi2Helper.UrlDecode(Request.QueryString["Symbol"]);
                // The first symbol maps to selectedTab 2, the second to 3, and so on.
                int index = 2;
                // The cast holds because only icon controls are added to this placeholder above.
                foreach (Panels_Computer_Dashboard_DashboardConfigTopIcon var in SymbolsPLaceHolder.Controls)
                {
                    if (tmp.Equals(var.Symbol.EntryName, StringComparison.CurrentCultureIgnoreCase))
                    {
                        SwitchToTab(index);
                        break;
                    }
                    index++;
                }

            }
        }

    }

    /// <summary>
    /// Sets selectedTab and clears Symbol in the current URL, then redirects; clearing Symbol stops
    /// the next request from matching the symbol again and redirecting once more.
    /// </summary>
    private void SwitchToTab(int tabIndex)
    {
        var url = Visi2Helper.ReplaceQueryStringValue(Request.RawUrl, "selectedTab", tabIndex.ToString());
        url = Visi2Helper.ReplaceQueryStringValue(url, "Symbol", "");
        Response.Redirect(url);
    }

    #region Events




    /// <summary>
    /// The icon editors save through their own Save method. The meteo slots are rebuilt from the
    /// five dropdowns.
    /// </summary>
    private void MasterOnSaveClicked(object sender, EventArgs eventArgs)
    {
        // Panel Name
        var root = new HBRoot();
        root.Owner = TextBoxName.Text;

        Dashboard.ShowSunInfo = showSun.BoolValue;
        Dashboard.ShowSunAngle = showSunAngle.BoolValue;

        // Symbols
        foreach (Panels_Computer_Dashboard_DashboardConfigTopIcon var in SymbolsPLaceHolder.Controls)
        {
            var.Save();
        }

       


        // Meteo
        Dashboard.ShowMeteo = showMeteo.BoolValue;

        // Builds the semicolon-terminated list that Page_Load parses. Empty "none" choices are
        // dropped, so picks in slots 1 and 3 with slot 2 empty reload into slots 1 and 2.
        var lTmp = "";
        if (Meteo1.SelectedValue != "") lTmp = lTmp + Meteo1.SelectedValue + ";";
        if (Meteo2.SelectedValue != "") lTmp = lTmp + Meteo2.SelectedValue + ";";
        if (Meteo3.SelectedValue != "") lTmp = lTmp + Meteo3.SelectedValue + ";";
        if (Meteo4.SelectedValue != "") lTmp = lTmp + Meteo4.SelectedValue + ";";
        if (Meteo5.SelectedValue != "") lTmp = lTmp + Meteo5.SelectedValue + ";";
        Dashboard.OverviewMeteo = lTmp;
        Dashboard.OverviewMeteoShowNames =MeteoShowName.BoolValue;
        Dashboard.OverviewWeather = WeatherPrg.Program;
    }


    #endregion

    protected void ButtonCreatSymbol_OnClick(object sender, EventArgs e)
    {

        {
            // The name "S" is used when the text box is blank.
            var name = String.IsNullOrWhiteSpace(TextBox1.Text) ? "S" : TextBox1.Text;
            Dashboard.SetDashbordSymbol(new HBDashboard.DashboardSymbol()
            {

                EntryName = name
                                ,
                Symbol = ""
                                ,
                Color = ""
                                ,
                Index = 0
                                ,
                VisibilityPrg = ""
            });


            // Putting the new name in the query lets Page_Load find its icon and switch to its
            // tab.
            var query = Visi2Helper.ReplaceQueryStringValue(Request.RawUrl, "Symbol", Visi2Helper.UrlEncode(name));
            Response.Redirect(query);
        }
      
    }
}
