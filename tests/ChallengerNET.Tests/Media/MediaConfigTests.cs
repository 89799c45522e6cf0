using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Net.Http;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Media
{
    /// <summary>
    /// The media hardware configuration: new media tubes made from their templates.
    /// </summary>
    [Collection("Site")]
    public class MediaConfigTests
    {
        private const string NewTube = "Panels/Computer/Media/Config/PopUpNewMediaTube.aspx";

        private readonly SiteFixture _site;

        public MediaConfigTests(SiteFixture site)
        {
            _site = site;
            string template = Path.Combine(Path.GetDirectoryName(site.DataRoot), "Templates", "Actors.MediaTubes.Zone");
            Directory.CreateDirectory(template);
            File.WriteAllText(Path.Combine(template, "Volume.txt"), "20");
        }

        [Fact]
        public async Task PopUpNewMediaTubeCreatesTheZoneFromItsTemplate()
        {
            string page = await SaveTube("Kitchen", "Kitchen radio");

            string tube = Path.Combine(_site.DataRoot, "Actors", "MediaTubes", "Kitchen");
            Assert.Equal("20", File.ReadAllText(Path.Combine(tube, "Volume.txt")));
            Assert.Contains("top.location.href", page);
        }

        [Fact]
        public async Task PopUpNewMediaTubeRefusesATakenName()
        {
            string living = Path.Combine(_site.DataRoot, "Actors", "MediaTubes", "Living");
            int files = Directory.GetFiles(living).Length;

            string page = await SaveTube("Living", "Another living room");

            Assert.DoesNotContain("top.location.href", page);
            Assert.Matches("<span id=\"[^\"]*cusCustom\"(?![^>]*visibility:hidden)", page);
            Assert.False(File.Exists(Path.Combine(living, "Volume.txt")));
            Assert.Equal(files, Directory.GetFiles(living).Length);
        }

        private async Task<string> SaveTube(string name, string description)
        {
            HttpClient client = _site.NewClient();
            string page = await client.GetStringAsync(NewTube);
            var form = new Dictionary<string, string>
            {
                ["__VIEWSTATE"] = Hidden(page, "__VIEWSTATE"),
                ["__EVENTVALIDATION"] = Hidden(page, "__EVENTVALIDATION"),
                ["__EVENTTARGET"] = Name(page, "ButtonSave$ImageButton"),
                ["__EVENTARGUMENT"] = string.Empty,
                [Name(page, "TextBoxName")] = name,
                [Name(page, "TextBoxDescription")] = description,
                [Name(page, "ListBoxType")] = Regex.Match(page, "<option value=\"([^\"]*Actors.MediaTubes.Zone)\"").Groups[1].Value,
            };
            HttpResponseMessage response = await client.PostAsync(NewTube, new FormUrlEncodedContent(form));
            string answer = await response.Content.ReadAsStringAsync();
            Assert.True(response.StatusCode == HttpStatusCode.OK, answer);
            return answer;
        }

        private static string Name(string page, string control)
        {
            string name = Regex.Match(page, "name=\"([^\"]*" + Regex.Escape(control) + ")\"").Groups[1].Value;
            Assert.False(string.IsNullOrEmpty(name), control + " not in " + page);
            return name;
        }

        private static string Hidden(string page, string name)
        {
            return WebUtility.HtmlDecode(Regex.Match(page, "id=\"" + name + "\" value=\"([^\"]*)\"").Groups[1].Value);
        }
    }
}
