using System.Collections.Generic;
using System.IO;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using ChallengerNET.Tests.Panels;
using Xunit;

namespace ChallengerNET.Tests.Map
{
    /// <summary>
    /// A device's place on the floor plan ~/Panels/Computer/Map/ShowMap.aspx: where move mode lets it go
    /// (SavePositionButton with its path and place in Param1-Param3) and where its visualisation tab puts
    /// it ("260px", as the tab writes it) is where the map shows it.
    /// </summary>
    [Collection("Site")]
    public class MapPositionTests
    {
        private const string Map = "Panels/Computer/Map/ShowMap.aspx?Map=SampleMap";
        private readonly SiteFixture _site;

        public MapPositionTests(SiteFixture site)
        {
            _site = site;
        }

        /// <summary>The style of the map's symbol of the node named.</summary>
        private async Task<string> SymbolStyle(string entryName)
        {
            string page = await _site.NewClient().GetStringAsync(Map);
            Match symbol = Regex.Match(page, "<div[^>]*data-hbpath=\"%5cActors%5cRelais%5c" + Regex.Escape(entryName.Replace(" ", "+")) + "\"[^>]*>");
            Assert.True(symbol.Success, page);
            return Regex.Match(symbol.Value, "style=\"([^\"]*)\"").Groups[1].Value;
        }

        [Fact]
        public async Task ASymbolLetGoInMoveModeIsSavedAndShownAtItsNewPlace()
        {
            string node = Path.Combine("Actors", "Relais", "Moved relay");
            _site.WriteProperty(node, "PosP", "SampleMap");
            _site.WriteProperty(node, "PosX", "100");
            _site.WriteProperty(node, "PosY", "100");

            WebForm map = await WebForm.OpenAsync(_site.NewClient(), Map);
            string path = Regex.Match(map.Body, "data-hbpath=\"([^\"]*Moved\\+relay)\"").Groups[1].Value;
            Assert.False(string.IsNullOrEmpty(path), map.Body);
            await map.PostAsync(new Dictionary<string, string> { ["Param1"] = path, ["Param2"] = "320", ["Param3"] = "260", ["SavePositionButton"] = "" });

            Assert.Equal("320", _site.ReadProperty(node, "PosX"));
            Assert.Equal("260", _site.ReadProperty(node, "PosY"));
            Assert.Contains("top:260px;left:320px;", await SymbolStyle("Moved relay"));
        }

        [Fact]
        public async Task APlaceTypedOnTheVisualisationTabIsWhereTheMapAndTheTabShowIt()
        {
            const string Config = "Panels/Computer/Assistants/SetRelais/ConfigRelais.aspx?entryname=Typed+relay";
            string node = Path.Combine("Actors", "Relais", "Typed relay");
            _site.WriteProperty(node, "PosP", "SampleMap");

            WebForm config = await WebForm.OpenAsync(_site.NewClient(), Config);
            await config.PostAsync(new Dictionary<string, string> { [config.Field("ConfigTabVisu$ConfigTabVisualisation$ctl01$ConfigRowPosition$ctl00$ConfigSubRowPosX$ctl00$TextBoxPosX")] = "260", [config.Field("ConfigTabVisu$ConfigTabVisualisation$ctl01$ConfigRowPosition$ctl00$ConfigSubRowPosY$ctl00$TextBoxPosY")] = "140" },
                config.Field("ConfigTabVisu$ConfigTabVisualisation$ButtonSave1$ImageButton"));

            Assert.Equal("260px", _site.ReadProperty(node, "PosX"));
            Assert.Contains("top:140px;left:260px;", await SymbolStyle("Typed relay"));
            string reopened = await _site.NewClient().GetStringAsync(Config);
            Assert.Matches("value=\"260\"[^>]*TextBoxPosX\"", reopened);
        }
    }
}
