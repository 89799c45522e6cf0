using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Mobile
{
    /// <summary>
    /// The mobile menu chooser ~/mobile/Assistants/MenuChooser.aspx: the week's menus drawn from
    /// Controls/Menu/Menu (lines "seasons;type;title"), kept in Controls/Menu/History, and a menu added.
    /// </summary>
    [Collection("Site")]
    public class MenuChooserTests
    {
        private const string Page = "mobile/Assistants/MenuChooser.aspx";
        private readonly SiteFixture _site;

        public MenuChooserTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task TheWeeksMenusAreDrawnAndANewMenuIsAdded()
        {
            string menu = Path.Combine(_site.DataRoot, "Controls", "Menu", "Menu.txt");
            Directory.CreateDirectory(Path.GetDirectoryName(menu));
            // No season given: the menu fits all four (kept as Winter, Spring, Summer, Autumn).
            File.WriteAllText(menu, ";Soup;Onion soup\n");
            Security.WebForm form = await Security.WebForm.OpenAsync(_site.NewClient(), Page);

            Assert.Contains("Onion soup", form.Body);
            string[] history = Directory.GetFiles(Path.Combine(_site.DataRoot, "Controls", "Menu", "History"));
            Assert.Contains("4,1,2,3;Soup;Onion soup", File.ReadAllText(Assert.Single(history)));

            await form.ClickAsync("AddMenu", new Dictionary<string, string>
            {
                ["Spring"] = "on",
                ["TypeDropdown"] = "Soup",
                ["TitleTextBox"] = "Mushroom risotto",
            });
            Assert.EndsWith("\n1;Soup;Mushroom risotto", File.ReadAllText(menu).TrimEnd());
        }

        [Fact]
        public async Task APlanKeptUnderThisWeeksNumberInAnEarlierYearIsNotShownAgain()
        {
            string history = Path.Combine(_site.DataRoot, "Controls", "Menu", "History");
            Directory.CreateDirectory(history);
            File.WriteAllText(Path.Combine(_site.DataRoot, "Controls", "Menu", "Menu.txt"), ";Soup;Onion soup\n");
            // A year ago the page kept its plan under the week's number alone ("W-<week>"), as the
            // page counts weeks (de-CH's rule, from Friday).
            var swiss = new CultureInfo("de-CH");
            int week = swiss.Calendar.GetWeekOfYear(DateTime.Now, swiss.DateTimeFormat.CalendarWeekRule, DayOfWeek.Friday);
            File.WriteAllText(Path.Combine(history, "W-" + week + ".txt"), "4,1,2,3;Stew;Old stew\n");
            try
            {
                Security.WebForm form = await Security.WebForm.OpenAsync(_site.NewClient(), Page);

                Assert.DoesNotContain("Old stew", form.Body);
                Assert.Contains("Onion soup", form.Body);
            }
            finally
            {
                Directory.Delete(history, true);
            }
        }
    }
}
