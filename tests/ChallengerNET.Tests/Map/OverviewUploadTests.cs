using System.Collections.Generic;
using System.IO;
using System.Net.Http;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using ChallengerNET.Tests.Devices;
using Xunit;

namespace ChallengerNET.Tests.Map
{
    /// <summary>
    /// EditMap's overview upload while an overview map is in place: the answer shows the new overview and
    /// the map's area on it as the first render writes them. EditMap's area on the overview map: a Save with
    /// the area field as the page's script fills it (the box's place and size on the 200% view) keeps the map's area,
    /// which EditMap shows again and ShowMap's overview leads from to the map; with "ignore area" ticked the Save drops it.
    /// </summary>
    [Collection("Site")]
    public class OverviewUploadTests
    {
        private const string EditMap = "Panels/Computer/Map/EditMap.aspx?map=Plan";
        private const string AreaEditMap = "Panels/Computer/Map/EditMap.aspx?map=Area";
        private readonly SiteFixture _site;

        public OverviewUploadTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task AnOverviewUploadedOverAnotherIsShownAtOnceWithTheMapsArea()
        {
            _site.WriteProperty("Maps/Plan", "Description", "Plan map");
            HttpClient client = _site.NewClient();
            await Upload(client, EditMap, "Overview.png", 40, 25);
            File.AppendAllText(Path.Combine(_site.DataRoot, "Maps", "_Overview", "Areas.txt"), "\r\nPlan;5;6;7;8\r\n");

            string answer = await (await Upload(client, EditMap, "overview2.png", 30, 20)).Content.ReadAsStringAsync();

            Assert.Contains("map.png (200%", answer);
            Assert.Contains("30 x 20)", answer);
            string area = Regex.Match(answer, "id=\"DivArea\"[^>]*style=\"([^\"]*)\"").Groups[1].Value;
            Assert.EndsWith("left:10px;top:12px;width:14px;height:16px;", area);
            Assert.Single(Regex.Matches(area, "left:"));
        }

        [Fact]
        public async Task TheAreaSavedFromTheBoxIsShownAgainAndLeadsFromTheOverviewToTheMap()
        {
            _site.WriteProperty("Maps/Area", "Description", "Area map");
            HttpClient client = _site.NewClient();
            await Upload(client, AreaEditMap, "overview.png", 400, 240);

            await SaveArea(client, false);

            Assert.Matches("id=\"DivArea\"[^>]*left:278px;top:158px;width:170px;height:100px;\"", await Form.Open(client, AreaEditMap));
            Assert.DoesNotMatch("id=\"CheckBoxIgnoreArea\"[^>]*checked", await Form.Open(client, AreaEditMap));
            string show = await Form.Open(client, "Panels/Computer/Map/ShowMap.aspx?map=Area");
            Assert.Contains("CoordX=139&CoordY=79&CoordWidth=85&CoordHeight=50", show);
            Assert.Contains("coords=\"139,79,224,129\" href=\"/Visi2/Panels/Computer/Map/ShowMap.aspx?Map=Area\"", show);

            await SaveArea(client, true);
            Assert.DoesNotContain("Area", File.ReadAllText(Path.Combine(_site.DataRoot, "Maps", "_Overview", "Areas.txt")));
        }

        private static async Task SaveArea(HttpClient client, bool ignoreArea)
        {
            Dictionary<string, string> form = Form.Fields(await Form.Open(client, AreaEditMap));
            form["Area"] = "278,158,170,100";
            if (ignoreArea)
            {
                form["CheckBoxIgnoreArea"] = "on";
            }
            Form.Click(form, "ButtonSave$ImageButton");
            (await Form.Post(client, AreaEditMap, form)).EnsureSuccessStatusCode();
        }

        private static async Task<HttpResponseMessage> Upload(HttpClient client, string editMap, string fileName, int width, int height)
        {
            string page = await Form.Open(client, editMap);
            HttpResponseMessage response = await Form.Upload(client, editMap, page, "ButtonUploadOverviewMap", "OverviewMapUpload", fileName, Form.Png(width, height));
            response.EnsureSuccessStatusCode();
            return response;
        }
    }
}
