using System.Collections.Generic;
using System.IO;
using System.Net.Http;
using System.Threading.Tasks;
using ChallengerNET.Tests.W4e;
using Xunit;

namespace ChallengerNET.Tests.S59
{
    /// <summary>
    /// EditMap's area on the overview map (issue 59): a Save with the area field as the page's script fills it (the
    /// box's place and size on the 200% view) keeps the map's area, which EditMap shows again and ShowMap's overview
    /// leads from to the map; with "ignore area" ticked the Save drops it.
    /// </summary>
    [Collection("Site")]
    public class MapAreaTests
    {
        private const string EditMap = "Panels/Computer/Map/EditMap.aspx?map=S59Area";
        private readonly SiteFixture _site;

        public MapAreaTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task TheAreaSavedFromTheBoxIsShownAgainAndLeadsFromTheOverviewToTheMap()
        {
            _site.WriteProperty("Maps/S59Area", "Description", "S59 area");
            HttpClient client = _site.NewClient();
            string page = await Form.Open(client, EditMap);
            (await Form.Upload(client, EditMap, page, "ButtonUploadOverviewMap", "OverviewMapUpload", "overview.png", Form.Png(400, 240))).EnsureSuccessStatusCode();

            await Save(client, false);

            Assert.Matches("id=\"DivArea\"[^>]*left:278px;top:158px;width:170px;height:100px;\"", await Form.Open(client, EditMap));
            Assert.DoesNotMatch("id=\"CheckBoxIgnoreArea\"[^>]*checked", await Form.Open(client, EditMap));
            string show = await Form.Open(client, "Panels/Computer/Map/ShowMap.aspx?map=S59Area");
            Assert.Contains("CoordX=139&CoordY=79&CoordWidth=85&CoordHeight=50", show);
            Assert.Contains("coords=\"139,79,224,129\" href=\"/Visi2/Panels/Computer/Map/ShowMap.aspx?Map=S59Area\"", show);

            await Save(client, true);
            Assert.DoesNotContain("S59Area", File.ReadAllText(Path.Combine(_site.DataRoot, "Maps", "_Overview", "Areas.txt")));
        }

        private static async Task Save(HttpClient client, bool ignoreArea)
        {
            Dictionary<string, string> form = Form.Fields(await Form.Open(client, EditMap));
            form["Area"] = "278,158,170,100";
            if (ignoreArea)
            {
                form["CheckBoxIgnoreArea"] = "on";
            }
            Form.Click(form, "ButtonSave$ImageButton");
            (await Form.Post(client, EditMap, form)).EnsureSuccessStatusCode();
        }
    }
}
