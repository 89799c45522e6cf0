using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Net.Http;
using System.Text;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using ChallengerNET.Tests.Interfaces;
using Xunit;

namespace ChallengerNET.Tests.ImportExport
{
    /// <summary>
    /// ~/Panels/Computer/Assistants/ImportExport/ImportExport.aspx (034) sends the user on to the CSV
    /// export or import of a device folder; a CSV exported there and imported again gives the same
    /// nodes.
    /// </summary>
    [Collection("Site")]
    public class ImportExportTests
    {
        private const string Folder = AssistantClient.Assistants + "ImportExport/";
        private readonly SiteFixture _site;

        public ImportExportTests(SiteFixture site)
        {
            _site = site;
            string template = Path.Combine(Path.GetDirectoryName(site.DataRoot), "Templates", "Actors.Exported.Relay");
            Directory.CreateDirectory(template);
            File.WriteAllText(Path.Combine(template, "ActValue.txt"), "0");
            File.WriteAllText(Path.Combine(template, "Description.txt"), string.Empty);
        }

        /// <summary>
        /// Picks the function and the device on ImportExport.aspx and clicks Next; answers the page it
        /// sends the browser to.
        /// </summary>
        private async Task<string> Next(HttpClient client, string function)
        {
            string page = await client.GetStringAsync(Folder + "ImportExport.aspx");
            var form = Fields(page);
            form[Name(page, "ListBoxFunctions")] = function;
            form[Name(page, "ListBoxDevice")] = "Exported";
            form[Name(page, "ButtonNext$ImageButton") + ".x"] = "5";
            form[Name(page, "ButtonNext$ImageButton") + ".y"] = "5";
            HttpResponseMessage response = await client.PostAsync(Folder + "ImportExport.aspx", new FormUrlEncodedContent(form));
            Assert.Equal(HttpStatusCode.Found, response.StatusCode);
            return new System.Uri(new System.Uri(client.BaseAddress, Folder + "ImportExport.aspx"), response.Headers.Location).ToString();
        }

        private static Dictionary<string, string> Fields(string page)
        {
            var form = new Dictionary<string, string>();
            foreach (Match input in Regex.Matches(page, "<input[^>]*type=\"(hidden|text)\"[^>]*>"))
            {
                form[Regex.Match(input.Value, "name=\"([^\"]*)\"").Groups[1].Value] = WebUtility.HtmlDecode(Regex.Match(input.Value, "value=\"([^\"]*)\"").Groups[1].Value);
            }
            foreach (Match box in Regex.Matches(page, "<input[^>]*type=\"(checkbox|radio)\"[^>]*checked=\"checked\"[^>]*>"))
            {
                Match value = Regex.Match(box.Value, "value=\"([^\"]*)\"");
                form[Regex.Match(box.Value, "name=\"([^\"]*)\"").Groups[1].Value] = value.Success ? value.Groups[1].Value : "on";
            }
            foreach (Match select in Regex.Matches(page, "<select[^>]*name=\"([^\"]*)\"[^>]*>(.*?)</select>", RegexOptions.Singleline))
            {
                Match selected = Regex.Match(select.Groups[2].Value, "<option selected=\"selected\" value=\"([^\"]*)\"");
                if (selected.Success)
                {
                    form[select.Groups[1].Value] = WebUtility.HtmlDecode(selected.Groups[1].Value);
                }
            }
            return form;
        }

        private static string Name(string page, string id)
        {
            return Regex.Match(page, "name=\"([^\"]*" + Regex.Escape(id) + ")\"").Groups[1].Value;
        }

        private static async Task<HttpResponseMessage> Click(HttpClient client, string url, string page, string button, Dictionary<string, string> values)
        {
            var form = Fields(page);
            form[Name(page, button + "$ImageButton") + ".x"] = "5";
            form[Name(page, button + "$ImageButton") + ".y"] = "5";
            foreach (KeyValuePair<string, string> value in values)
            {
                form[value.Key.StartsWith("__") ? value.Key : Name(page, value.Key)] = value.Value;
            }
            return await client.PostAsync(url, new FormUrlEncodedContent(form));
        }

        [Fact]
        public async Task ACsvExportedAndImportedAgainGivesTheSameNodes()
        {
            _site.WriteProperty("Actors/Exported/Cellar_pump", "Description", "Pump in the cellar");
            _site.WriteProperty("Actors/Exported/Porch_light", "Description", "Light by the door");
            HttpClient client = _site.NewClient();

            // export: [Node-Name] (preset) and Description
            string export = await Next(client, "CSVEXport");
            Assert.EndsWith("CSVExport.aspx?function=CSVEXport&category=Actors&device=Exported", export);
            string step1 = await client.GetStringAsync(export);
            string step2 = await (await Click(client, export, step1, "Button2", new Dictionary<string, string> { { "ListBoxAttr2", "Description" } })).Content.ReadAsStringAsync();
            string csv = await (await Click(client, export, step2, "ButtonDownloadCSV", new Dictionary<string, string>())).Content.ReadAsStringAsync();
            Assert.True(csv.StartsWith("[Node-Name];Description"), csv);
            Directory.Delete(Path.Combine(_site.DataRoot, "Actors", "Exported", "Cellar_pump"), true);
            Directory.Delete(Path.Combine(_site.DataRoot, "Actors", "Exported", "Porch_light"), true);

            // import the same file: template, node-name column, Description to Description
            string import = await Next(client, "CSVImport");
            step1 = await client.GetStringAsync(import);
            var upload = new MultipartFormDataContent();
            var form = Fields(step1);
            form[Name(step1, "ButtonStep1Next$ImageButton") + ".x"] = "5";
            form[Name(step1, "ButtonStep1Next$ImageButton") + ".y"] = "5";
            foreach (KeyValuePair<string, string> field in form)
            {
                Assert.False(string.IsNullOrEmpty(field.Key), step1);
                upload.Add(new StringContent(field.Value), field.Key);
            }
            upload.Add(new ByteArrayContent(Encoding.UTF8.GetBytes(csv)), Name(step1, "FileUpload"), "export.csv");
            step2 = await (await client.PostAsync(import, upload)).Content.ReadAsStringAsync();

            form = Fields(step2);
            form[Name(step2, "ListBoxStandardTemplate")] = "Actors.Exported.Relay";
            form["__EVENTTARGET"] = Name(step2, "ListBoxStandardTemplate");
            string withTemplate = await (await client.PostAsync(import, new FormUrlEncodedContent(form))).Content.ReadAsStringAsync();
            HttpResponseMessage done = await Click(client, import, withTemplate, "Button2", new Dictionary<string, string>
            {
                { "__EVENTTARGET", string.Empty },
                { "ListBoxNodeName", "[Node-Name]" },
                { "ListBoxAssignmentRow1", "Description" },
                { "ListBoxAssignmentAttr1", "Description" },
            });
            Assert.Equal(HttpStatusCode.OK, done.StatusCode);

            var assistantClient = new AssistantClient(_site);
            Assert.Equal("Pump in the cellar", assistantClient.Read("Actors/Exported/Cellar_pump", "Description"));
            Assert.Equal("Light by the door", assistantClient.Read("Actors/Exported/Porch_light", "Description"));
            Assert.Equal(2, Directory.GetDirectories(Path.Combine(_site.DataRoot, "Actors", "Exported")).Length);
        }
    }
}
