using System.Collections.Generic;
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
    }
}
