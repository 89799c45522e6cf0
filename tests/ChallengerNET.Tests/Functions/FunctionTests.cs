using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Net.Http;
using System.Threading.Tasks;
using ChallengerNET.Tests.Scenes;
using Xunit;

namespace ChallengerNET.Tests.Functions
{
    /// <summary>
    /// The functions assistant (~/Panels/Computer/Assistants/Functions/): the function editor and
    /// the list, which the free version does not have.
    /// </summary>
    [Collection("Site")]
    public class FunctionTests
    {
        private const string EditPage = "Panels/Computer/Assistants/Functions/EditFunction.aspx";

        private readonly SiteFixture _site;

        public FunctionTests(SiteFixture site)
        {
            _site = site;
        }

        private string FunctionFolder(string name)
        {
            return Path.Combine(_site.DataRoot, "Controls", "Functions", "Functions", name);
        }

        [Fact]
        public async Task TheEditorSavesANewFunction()
        {
            WebForm page = await WebForm.OpenAsync(_site.NewClient(), EditPage + "?function=new");

            HttpResponseMessage response = await page.ClickAsync("ButtonSave$ImageButton", new Dictionary<string, string>
            {
                ["TextBoxFunctionName"] = "LightOn",
                ["TextBoxDescription"] = "Turns the light on",
                ["Prg"] = "SetRelaisValue \"SampleRelais\", 1",
            });

            Assert.Equal(HttpStatusCode.Redirect, response.StatusCode);
            Assert.EndsWith("/Functions.aspx", response.Headers.Location.ToString());
            Assert.Equal("SetRelaisValue \"SampleRelais\", 1", File.ReadAllText(Path.Combine(FunctionFolder("LightOn"), "Prg.txt")).Trim('\uFEFF'));

            WebForm edit = await WebForm.OpenAsync(_site.NewClient(), EditPage + "?function=edit&name=LightOn");
            Assert.Contains("Turns the light on", edit.Html);
        }

        [Fact]
        public async Task AFunctionWithoutANameIsNotSaved()
        {
            int before = Directory.Exists(FunctionFolder("")) ? Directory.GetDirectories(FunctionFolder("")).Length : 0;
            WebForm page = await WebForm.OpenAsync(_site.NewClient(), EditPage + "?function=new");

            HttpResponseMessage response = await page.ClickAsync("ButtonSave$ImageButton", new Dictionary<string, string> { ["TextBoxFunctionName"] = "" });

            Assert.Equal(HttpStatusCode.OK, response.StatusCode);
            // The validation row is shown.
            Assert.Contains("<tr id=\"tr_validation\" class=\"\" style=\"\">", page.Html);
            Assert.Equal(before, Directory.Exists(FunctionFolder("")) ? Directory.GetDirectories(FunctionFolder("")).Length : 0);
        }

        [Fact]
        public async Task TheFunctionListIsClosedInTheFreeVersion()
        {
            HttpResponseMessage response = await _site.NewClient().GetAsync("Panels/Computer/Assistants/Functions/Functions.aspx");

            Assert.Equal(HttpStatusCode.Redirect, response.StatusCode);
            Assert.EndsWith("/Visi2/Errors/GeneralError.aspx", response.Headers.Location.ToString());
        }
    }
}
