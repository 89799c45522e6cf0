using System.Collections.Generic;
using System.IO;
using System.Net.Http;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Map
{
    /// <summary>
    /// The map settings ~/Panels/Computer/Map/EditMap.aspx in the served site: saved settings land in the
    /// map's node; a background opacity below 10 % is raised to 10 %; the map's area on the overview
    /// map is kept at the overview image's size.
    /// </summary>
    [Collection("Site")]
    public class EditMapTests
    {
        private const string Page = "Panels/Computer/Map/EditMap.aspx?map=Edited";

        private readonly SiteFixture _site;

        public EditMapTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task SavedSettingsLandInTheMapNode()
        {
            _site.WriteProperty(Path.Combine("Maps", "Edited"), "Description", "Edited map");
            HttpClient client = _site.NewClient();
            string form = await client.GetStringAsync(Page);
            var fields = new Dictionary<string, string>
            {
                ["TextBoxDescription"] = "Ground floor",
                ["TextBoxBackgroundOpacity"] = "5",
                ["TextBoxRefreshInMs"] = "5000",
                ["Area"] = "20,40,60,80",
                ["ListBoxZoomMode"] = Selected(form, "ListBoxZoomMode"),
                ["ListBoxGoogleZoom"] = Selected(form, "ListBoxGoogleZoom"),
                ["ListBoxGoogleImageSize"] = Selected(form, "ListBoxGoogleImageSize"),
                ["ButtonSave$ImageButton.x"] = "5",
                ["ButtonSave$ImageButton.y"] = "5",
                ["__VIEWSTATE"] = Regex.Match(form, "id=\"__VIEWSTATE\" value=\"([^\"]*)\"").Groups[1].Value,
                ["__EVENTVALIDATION"] = Regex.Match(form, "id=\"__EVENTVALIDATION\" value=\"([^\"]*)\"").Groups[1].Value,
            };
            HttpResponseMessage response = await client.PostAsync(Page, new FormUrlEncodedContent(fields));
            response.EnsureSuccessStatusCode();

            string map = Path.Combine(_site.DataRoot, "Maps", "Edited");
            Assert.Equal("Ground floor", File.ReadAllText(Path.Combine(map, "Description.txt")).Trim('\uFEFF'));
            Assert.Equal("5000", File.ReadAllText(Path.Combine(map, "RefreshInMs.txt")).Trim('\uFEFF'));
            Assert.Equal("10", File.ReadAllText(Path.Combine(map, "BackgroundOpacity.txt")).Trim('\uFEFF'));
            // The area on the overview map, drawn on its 200% view, is kept at the image's size.
            Assert.Contains("Edited;10;20;30;40", File.ReadAllText(Path.Combine(_site.DataRoot, "Maps", "_Overview", "Areas.txt")));
        }

        private static string Selected(string page, string name)
        {
            string options = Regex.Match(page, "<select[^>]*name=\"" + name + "\"[^>]*>(.*?)</select>", RegexOptions.Singleline).Groups[1].Value;
            Match selected = Regex.Match(options, "<option selected=\"selected\" value=\"([^\"]*)\"");
            return selected.Success ? selected.Groups[1].Value : Regex.Match(options, "<option value=\"([^\"]*)\"").Groups[1].Value;
        }
    }
}
