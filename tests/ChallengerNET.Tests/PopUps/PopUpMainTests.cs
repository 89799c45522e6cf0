using System.Collections.Generic;
using System.Net.Http;
using System.IO;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using ChallengerNET.Tests.Panels;
using Xunit;

namespace ChallengerNET.Tests.PopUps
{
    /// <summary>
    /// The pop-ups on the PopUpMain master, served from its markup: a browser finds their form.
    /// </summary>
    [Collection("Site")]
    public class PopUpMainTests
    {
        private readonly SiteFixture _site;

        public PopUpMainTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task TheLanguagePopUpCarriesItsFormAndSaves()
        {
            WebForm form = await WebForm.OpenAsync(_site.NewClient(), "Panels/Computer/Main/PopUpLanguage.aspx");

            // The head closes every tag it opens, so the form follows it as a form.
            Assert.Matches("</head>\\s*<body>\\s*<form method=\"post\" action=\"PopUpLanguage.aspx\" id=\"ctl00_MainForm\">", form.Body);
            Assert.DoesNotMatch("href=\"[^\"]*<", form.Body);

            string english = Regex.Match(form.Body, "name=\"([^\"]*ImageButton)\"[^>]*src=\"[^\"]*Text=English").Groups[1].Value;
            await form.PostAsync(new Dictionary<string, string>(), english);

            Assert.Contains("top.location.href", form.Body);
            Assert.Equal("EN", File.ReadAllText(Path.Combine(_site.DataRoot, "Sensors/MMIs/_default/ViewParameter/ActualLanguage.txt")).Trim('\uFEFF'));
        }

        [Fact]
        public async Task ThePopUpLoadsTheScriptThatSendsItsSaveOnce()
        {
            HttpClient client = _site.NewClient();
            string page = await client.GetStringAsync("Panels/Computer/Map/PopUpNewMap.aspx");
            string src = Regex.Match(page, "src=\"(~/scripts/altavio-ignore-multiple-postbacks\\.js[^\"]*)\"").Groups[1].Value;
            Assert.NotEmpty(src);

            // Mono's image button posts back from its click and submits the form too: the second request is dropped.
            string script = await client.GetStringAsync("Panels/Computer/Map/" + src);
            Assert.Contains("add_initializeRequest", script);
            Assert.Contains("args.set_cancel(true)", script);
        }

        [Fact]
        public async Task TheAssistedEditorSavesAndClosesThroughAFunctionTheSiteDefines()
        {
            _site.WriteProperty("Panels/PC_Web/Default_Panel/Objects/AssistedButton", "Type", "\"Button\"");
            _site.WriteProperty("Panels/PC_Web/Default_Panel/Objects/AssistedButton", "EasyMode", "True");
            HttpClient client = _site.NewClient();
            WebForm form = await WebForm.OpenAsync(client, "Panels/Computer/Panel/PopUpAssistedPanelEdit.aspx?Panel=Default_Panel&guid=AssistedButton");

            // A browser sends nothing for the empty who/what lists.
            var values = new Dictionary<string, string> { [form.Field("TextBoxText")] = "Desk Lamp", [form.Field("DropDownWho")] = null, [form.Field("DropDownWhat")] = null };
            await form.PostAsync(values, form.Field("ButtonSave$ImageButton"));

            Assert.Equal("\"Desk Lamp\"", File.ReadAllText(Path.Combine(_site.DataRoot, "Panels/PC_Web/Default_Panel/Objects/AssistedButton/Text.txt")).Trim('\uFEFF'));
            Assert.Contains("parent.hideContentBlocked();parent.hideMainPopUp();", form.Body);
            Assert.Contains("function hideContentBlocked(", await client.GetStringAsync("scripts/altavio.js"));
        }
    }
}
