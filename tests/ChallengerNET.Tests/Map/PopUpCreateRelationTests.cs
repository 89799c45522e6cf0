using System.Collections.Generic;
using System.IO;
using System.Net.Http;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Map
{
    /// <summary>
    /// The relation pop-up ~/Panels/Computer/Map/PopUpCreateRelation.aspx in the served site: a switch dropped
    /// on a relay on the map; the switch's chosen program gets the relay's command, marked with the relay's
    /// path. While the program holds code the save is refused until the user says what to do with it.
    /// </summary>
    [Collection("Site")]
    public class PopUpCreateRelationTests
    {
        private const string Switch = "Sensors/Switch/Relation switch";
        private const string Page = "Panels/Computer/Map/PopUpCreateRelation.aspx?elem1=%5cSensors%5cSwitch%5cRelation+switch&elem2=%5cActors%5cRelais%5cKNX+Light";

        private readonly SiteFixture _site;

        public PopUpCreateRelationTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task TheSwitchsProgramGetsTheRelaysCommand()
        {
            _site.WriteProperty(Switch, "Prg_Short", "");
            HttpClient client = _site.NewClient();
            string form = await client.GetStringAsync(Page);

            await Save(client, form, "");

            Assert.Equal("RelaisOn \"KNX Light\" '#HBPath=Actors/Relais/KNX Light#", ReadProgram());
        }

        [Fact]
        public async Task AProgramWithCodeIsNotOverwrittenUntilTheUserChoosesWhatToDoWithIt()
        {
            _site.WriteProperty(Switch, "Prg_Short", "RelaisOff \"Garden pump\"");
            HttpClient client = _site.NewClient();
            string form = await client.GetStringAsync(Page);

            string answer = await Save(client, form, "");
            Assert.Equal("RelaisOff \"Garden pump\"", ReadProgram());

            await Save(client, answer, "add");
            Assert.Equal("RelaisOff \"Garden pump\"\r\nRelaisOn \"KNX Light\" '#HBPath=Actors/Relais/KNX Light#", ReadProgram().Replace("\r\n", "\n").Replace("\n", "\r\n"));
        }

        [Fact]
        public async Task NoActionLeavesTheProgramsCodeAsItWas()
        {
            _site.WriteProperty(Switch, "Prg_Short", "RelaisOff \"Garden pump\"");
            HttpClient client = _site.NewClient();
            string form = await client.GetStringAsync(Page);

            string answer = await Save(client, form, "");
            await Save(client, answer, "noaction");

            Assert.Equal("RelaisOff \"Garden pump\"", ReadProgram());
        }

        [Fact]
        public async Task TheOnOffMacroFillsTheRockersOnAndOffPrograms()
        {
            const string rocker = "Sensors/Switch/Rocker";
            _site.WriteProperty(rocker, "Prg_On", "");
            _site.WriteProperty(rocker, "Prg_Off", "");
            HttpClient client = _site.NewClient();
            string page = Page.Replace("Relation+switch", "Rocker");
            string form = await client.GetStringAsync(page);
            Assert.Equal("#MacroOnOff", Option(form, "ListBoxWhat"));

            await Save(client, form, "overwrite", page, null);

            string node = Path.Combine(_site.DataRoot, rocker);
            Assert.Equal("RelaisOn \"KNX Light\" '#HBPath=Actors/Relais/KNX Light#", File.ReadAllText(Path.Combine(node, "Prg_On.txt")).Trim('\uFEFF'));
            Assert.Equal("RelaisOff \"KNX Light\" '#HBPath=Actors/Relais/KNX Light#", File.ReadAllText(Path.Combine(node, "Prg_Off.txt")).Trim('\uFEFF'));
        }

        [Fact]
        public async Task APlusInTheChosenCommandIsKept()
        {
            _site.WriteProperty("Controls/MediaServices/RadioChannels/_Favorites", "Rock+Pop", "");
            _site.WriteProperty(Switch, "Prg_Short", "");
            HttpClient client = _site.NewClient();
            string page = Page.Replace("Relais%5cKNX+Light", "MediaTubes%5cLiving");
            string form = await client.GetStringAsync(page);

            await Save(client, form, "", page, "Prg_Short", System.Net.WebUtility.HtmlDecode(Regex.Match(form, "value=\"([^\"]*Rock[^\"]*)\"").Groups[1].Value));
            _site.DeleteProperty("Controls/MediaServices/RadioChannels/_Favorites", "Rock+Pop");

            Assert.Equal("AudioPlayFavRadio \"Living\" , \"Rock+Pop\",\"A\",\"\" '#HBPath=Actors/MediaTubes/Living#", ReadProgram());
        }

        private async Task<string> Save(HttpClient client, string form, string action, string page = Page, string when = "Prg_Short", string what = null)
        {
            var fields = new Dictionary<string, string>
            {
                ["ctl00$content$ListBoxWhat"] = what ?? Option(form, "ListBoxWhat"),
                ["ctl00$content$ListBoxAction"] = action,
                ["ctl00$content$ButtonSave$ImageButton.x"] = "5",
                ["ctl00$content$ButtonSave$ImageButton.y"] = "5",
                ["__VIEWSTATE"] = Regex.Match(form, "id=\"__VIEWSTATE\" value=\"([^\"]*)\"").Groups[1].Value,
                ["__EVENTVALIDATION"] = Regex.Match(form, "id=\"__EVENTVALIDATION\" value=\"([^\"]*)\"").Groups[1].Value,
            };
            if (when != null)
            {
                fields["ctl00$content$ListBoxWhen"] = when;
            }
            HttpResponseMessage response = await client.PostAsync(page, new FormUrlEncodedContent(fields));
            response.EnsureSuccessStatusCode();
            return await response.Content.ReadAsStringAsync();
        }

        /// <summary>
        /// The first command the list offers (the relay's "on").
        /// </summary>
        private static string Option(string form, string list)
        {
            string select = Regex.Match(form, "<select[^>]*" + list + "[^>]*>(.*?)</select>", RegexOptions.Singleline).Groups[1].Value;
            return System.Net.WebUtility.HtmlDecode(Regex.Match(select, "value=\"([^\"]*)\"").Groups[1].Value);
        }

        private string ReadProgram()
        {
            return File.ReadAllText(Path.Combine(_site.DataRoot, Switch, "Prg_Short.txt")).Trim('\uFEFF');
        }
    }
}
