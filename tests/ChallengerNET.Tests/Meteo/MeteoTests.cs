using System;
using System.Collections.Generic;
using System.Globalization;
using System.Net;
using System.Net.Http;
using System.Text;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Meteo
{
    /// <summary>
    /// The weather pages in the served site, opened with the query their callers send.
    /// </summary>
    [Collection("Site")]
    public class MeteoTests
    {
        private const string SetMeteo = "Panels/Computer/Assistants/SetMeteo/";
        private readonly SiteFixture _site;

        public MeteoTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task TheMeteoDataPageShowsTheSensorsMinAvgMaxValues()
        {
            WriteMeteo("Garden", "Temp24hMin", "12.345");
            _site.WriteProperty("Sensors/Meteo/Garden/Values", "Temp24hAvg", "15.5");
            _site.WriteProperty("Sensors/Meteo/Garden/Values", "Temp24hMax", "19");

            string page = await Get(SetMeteo + "ShowMeteoData.aspx?EntryName=Garden");

            Assert.Contains(">Temp24h<", page);
            Assert.Contains(">12.3 °C<", page);
            Assert.Contains("title=\"12.345 °C\"", page);
            Assert.Contains(">19 °C<", page);
            Assert.Contains("InitAnimatedList(", page);
        }

        [Fact]
        public async Task TheMeteoDataPageOfASensorWithoutValuesSaysSo()
        {
            _site.WriteProperty("Sensors/Meteo/Empty", "ValueType", "Temp");
            _site.WriteProperty("Sensors/Meteo/Empty/Values", "Other", "1");

            string page = await Get(SetMeteo + "ShowMeteoData.aspx?EntryName=Empty");

            Assert.DoesNotContain(">Avg<", page);
            Assert.DoesNotContain("valueLabelContainer", page);
        }

        [Fact]
        public async Task TheMeteoWebServiceSendsTheHistoryOfTheChosenSpan()
        {
            WriteMeteo("Terrace", "TempNow", "1");
            string now = DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture);
            string before = DateTime.Now.AddMinutes(-30).ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture);
            _site.WriteProperty("Sensors/Meteo/Terrace/History", "Temp1h", before + ";20.5" + Environment.NewLine + now + ";21.5");

            HttpResponseMessage response = await _site.NewClient().PostAsync(SetMeteo + "MeteoWebService.aspx/GetDataForDuration",
                new StringContent("{\"meteoData\":\"{\\\"meteoEntryName\\\":\\\"Terrace\\\",\\\"SelectedTimeSpan\\\":\\\"1h\\\"}\"}", Encoding.UTF8, "application/json"));
            string answer = await response.Content.ReadAsStringAsync();

            Assert.True(response.StatusCode == HttpStatusCode.OK, response.StatusCode + answer);
            Assert.Contains("Terrace", answer);
            Assert.Contains("21", answer);
        }

        [Fact]
        public async Task TheDataPagesSpanListSitsBelowTheChartAndAsksThePageMethod()
        {
            WriteMeteo("Lawn", "TempNow", "1");

            string page = await Get(SetMeteo + "ShowMeteoData.aspx?EntryName=Lawn");

            Assert.Matches("HiddenMeteo\"[^<>]*value=\"Lawn\"", page);
            Assert.Contains("InitGraph(\"/Visi2/Panels/Computer/Assistants/SetMeteo/MeteoWebService.aspx/GetDataForDuration\")", page);
            Assert.Matches("InitAnimatedList\\('[^']*AnimatedSelectTimeSpan_MainPanel',true,false\\)", page);
            Assert.InRange(page.IndexOf("clear: both; height: 30px;"), page.IndexOf("id=\"chartArea\""), page.IndexOf("AnimatedSelectTimeSpan_MainPanel"));
        }

        [Fact]
        public async Task TheBackButtonReturnsOnlyToAnAddressOfTheSite()
        {
            WriteMeteo("Pond", "Temp1hAvg", "8");
            string page = SetMeteo + "ShowMeteoData.aspx?EntryName=Pond&BackAds=";

            HttpResponseMessage back = await Click("buttonBack", page + Uri.EscapeDataString("/Visi2/Panels/Computer/Main/Default.aspx"));
            HttpResponseMessage foreign = await Click("buttonBack", page + Uri.EscapeDataString("//example.org/"));

            Assert.Equal(HttpStatusCode.Found, back.StatusCode);
            Assert.Equal("/Visi2/Panels/Computer/Main/Default.aspx", back.Headers.Location.OriginalString);
            Assert.Equal(HttpStatusCode.OK, foreign.StatusCode);
        }

        [Fact]
        public async Task TheBackButtonReturnsToTheAddressItsOwnVisitorCameFrom()
        {
            WriteMeteo("Shed", "Temp1hAvg", "6");
            string page = SetMeteo + "ShowMeteoData.aspx?EntryName=Shed&BackAds=";

            // A second visitor opens the page from another address before the first one clicks back.
            HttpResponseMessage back = await Click("buttonBack", page + Uri.EscapeDataString("/Visi2/Panels/Computer/Main/Default.aspx"),
                () => Get(page + Uri.EscapeDataString("/Visi2/Panels/Computer/Main/Main.aspx")));

            Assert.Equal(HttpStatusCode.Found, back.StatusCode);
            Assert.Equal("/Visi2/Panels/Computer/Main/Default.aspx", back.Headers.Location.OriginalString);
        }

        [Fact]
        public async Task TheMeteoPopUpShowsTheSensorsGraph()
        {
            WriteMeteo("Balcony", "Temp1hAvg", "18");
            string popUp = SetMeteo + "PopUp/PopUpMeteo.aspx?path=" + Uri.EscapeDataString("\\Sensors\\Meteo\\Balcony");

            string page = await Get(popUp);

            Assert.Contains("data-entryname=\"Balcony\"", page);
            Assert.Contains("drawLine('chartArea'", page);
            Assert.Contains("ButtonData$ImageButton", page);
        }

        [Fact]
        public async Task TheMeteoPopUpRefusesAPathLeavingTheDataRoot()
        {
            HttpResponseMessage response = await _site.NewClient().GetAsync(SetMeteo + "PopUp/PopUpMeteo.aspx?path=" + Uri.EscapeDataString("\\Sensors\\..\\..\\etc"));

            // Refused with an HttpException, which the site answers with its error page.
            Assert.Equal(HttpStatusCode.Found, response.StatusCode);
            Assert.EndsWith("Errors/GeneralError.aspx", response.Headers.Location.OriginalString);
        }

        /// <summary>
        /// Opens the page and posts it back as the browser does on a click on the image button named.
        /// </summary>
        private async Task<HttpResponseMessage> Click(string name, string url, Func<Task> beforeClick = null)
        {
            HttpClient client = _site.NewClient();
            string page = await (await client.GetAsync(url)).Content.ReadAsStringAsync();
            if (beforeClick != null)
            {
                await beforeClick();
            }
            var form = new Dictionary<string, string>();
            foreach (Match input in Regex.Matches(page, "<input[^<>]*type=\"hidden\"[^<>]*>"))
            {
                form[Regex.Match(input.Value, "name=\"([^\"]*)\"").Groups[1].Value] = WebUtility.HtmlDecode(Regex.Match(input.Value, "value=\"([^\"]*)\"").Groups[1].Value);
            }
            string button = Regex.Match(page, "name=\"([^\"]*" + name + "\\$ImageButton)\"").Groups[1].Value;
            Assert.False(string.IsNullOrEmpty(button), page);
            form[button + ".x"] = "5";
            form[button + ".y"] = "5";
            return await client.PostAsync(url, new FormUrlEncodedContent(form));
        }

        private void WriteMeteo(string name, string value, string text)
        {
            _site.WriteProperty("Sensors/Meteo/" + name, "ValueType", "Temp");
            _site.WriteProperty("Sensors/Meteo/" + name, "Unit", "°C");
            _site.WriteProperty("Sensors/Meteo/" + name + "/Values", value, text);
        }

        private async Task<string> Get(string url)
        {
            HttpResponseMessage response = await _site.NewClient().GetAsync(url);
            string page = await response.Content.ReadAsStringAsync();
            Assert.True(response.StatusCode == HttpStatusCode.OK, response.StatusCode + " " + response.Headers.Location + page);
            return page;
        }
    }
}
