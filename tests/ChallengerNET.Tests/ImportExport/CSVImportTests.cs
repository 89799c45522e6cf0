using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Net.Http;
using System.Text;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.ImportExport
{
    /// <summary>
    /// The CSV import ~/Panels/Computer/Assistants/ImportExport/CSVImport.aspx (034): nodes made from
    /// a template (SampleData/Templates) with the CSV's columns written to their attributes.
    /// </summary>
    [Collection("Site")]
    public class CSVImportTests
    {
        private const string Page = "Panels/Computer/Assistants/ImportExport/CSVImport.aspx?category=Actors&device=Relais";
        private readonly SiteFixture _site;

        public CSVImportTests(SiteFixture site)
        {
            _site = site;
            string templates = Path.Combine(Path.GetDirectoryName(site.DataRoot), "Templates", "Actors.Relais.Relay");
            if (!Directory.Exists(templates))
            {
                Directory.CreateDirectory(templates);
                foreach (string file in Directory.GetFiles(Path.Combine(SampleData(), "Templates", "Actors.Relais.Relay")))
                {
                    File.Copy(file, Path.Combine(templates, Path.GetFileName(file)));
                }
            }
        }

        /// <summary>
        /// The fields a browser posts: hidden and text inputs, checked boxes, selected entries.
        /// </summary>
        private static Dictionary<string, string> Form(string page)
        {
            var form = new Dictionary<string, string>();
            foreach (Match input in Regex.Matches(page, "<input[^>]*>"))
            {
                string name = Attribute(input.Value, "name");
                string type = Attribute(input.Value, "type");
                if (name == null || type == "image" || type == "file" || type == "submit")
                {
                    continue;
                }
                if ((type == "checkbox" || type == "radio") && !input.Value.Contains("checked=\"checked\""))
                {
                    continue;
                }
                form[name] = WebUtility.HtmlDecode(Attribute(input.Value, "value") ?? (type == "text" ? string.Empty : "on"));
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

        private static string Attribute(string tag, string name)
        {
            Match match = Regex.Match(tag, "\\s" + name + "=\"([^\"]*)\"");
            return match.Success ? match.Groups[1].Value : null;
        }

        private static string Name(string page, string id)
        {
            return Regex.Match(page, "name=\"([^\"]*" + Regex.Escape(id) + ")\"").Groups[1].Value;
        }

        private static void Click(Dictionary<string, string> form, string page, string button)
        {
            form[Name(page, button + "$ImageButton") + ".x"] = "5";
            form[Name(page, button + "$ImageButton") + ".y"] = "5";
        }

        private async Task<string> Post(HttpClient client, Dictionary<string, string> form)
        {
            HttpResponseMessage response = await client.PostAsync(Page, new FormUrlEncodedContent(form));
            Assert.Equal(HttpStatusCode.OK, response.StatusCode);
            return await response.Content.ReadAsStringAsync();
        }

        /// <summary>
        /// Uploads the CSV (step 1), picks the relay template, the node-name column and the column
        /// written to Description (step 2), and starts the import; answers step 3.
        /// </summary>
        private async Task<string> Import(string fileName, string csv, string nodeNameColumn)
        {
            HttpClient client = _site.NewClient();
            string step1 = await client.GetStringAsync(Page);

            var upload = new MultipartFormDataContent();
            Dictionary<string, string> form = Form(step1);
            Click(form, step1, "ButtonStep1Next");
            foreach (KeyValuePair<string, string> field in form)
            {
                upload.Add(new StringContent(field.Value), field.Key);
            }
            upload.Add(new ByteArrayContent(Encoding.UTF8.GetBytes(csv)), Name(step1, "FileUpload"), fileName);
            HttpResponseMessage uploaded = await client.PostAsync(Page, upload);
            Assert.Equal(HttpStatusCode.OK, uploaded.StatusCode);
            string step2 = await uploaded.Content.ReadAsStringAsync();

            form = Form(step2);
            form[Name(step2, "ListBoxStandardTemplate")] = "Actors.Relais.Relay";
            form["__EVENTTARGET"] = Name(step2, "ListBoxStandardTemplate");
            string withTemplate = await Post(client, form);

            form = Form(withTemplate);
            form["__EVENTTARGET"] = string.Empty;
            form[Name(withTemplate, "ListBoxNodeName")] = nodeNameColumn;
            form[Name(withTemplate, "ListBoxAssignmentRow1")] = "Description";
            form[Name(withTemplate, "ListBoxAssignmentAttr1")] = "Description";
            Click(form, withTemplate, "Button2");
            return await Post(client, form);
        }

        [Fact]
        public async Task ACsvOfRelaysBecomesTheirNodes()
        {
            string step3 = await Import("relays.csv", "[Node-Name];Description\r\nCellar lamp;Lamp in the cellar\r\nHall lamp;Hall ceiling\r\n", "[Node-Name]");

            Assert.Contains("Hall lamp | Hall ceiling", step3);
            // the node names are made file-name compatible (HBNode.CreateSubNode)
            string node = Path.Combine(_site.DataRoot, "Actors", "Relais", "Cellar_lamp");
            Assert.Equal("Lamp in the cellar", File.ReadAllText(Path.Combine(node, "Description.txt")));
            Assert.True(File.Exists(Path.Combine(node, "ActValue.txt")));
            Assert.True(Directory.Exists(Path.Combine(_site.DataRoot, "Actors", "Relais", "Hall_lamp")));
        }

        [Fact]
        public async Task ALineLackingTheAssignedColumnIsReported()
        {
            string step3 = await Import("broken.csv", "[Node-Name];Description\r\nAttic lamp\r\n", "[Node-Name]");

            // the error names the last line read (the header: the reader refuses the short record)
            // in place of the success summary
            Assert.Contains("<b>[Node-Name] | Description</b>", step3);
            Assert.DoesNotContain("-csvimport'", step3);
            Assert.False(Directory.Exists(Path.Combine(_site.DataRoot, "Actors", "Relais", "Attic_lamp")));
        }

        [Fact]
        public async Task WithoutANodeNameColumnNothingIsImported()
        {
            string step3 = await Import("unnamed.csv", "[Node-Name];Description\r\nStair lamp;Stairs\r\n", string.Empty);

            Assert.Contains("<tr id=\"tr_validation\" style=\"\">", step3);
            Assert.Contains("id=\"div_step3\" style=\"display:none;\"", step3);
            Assert.False(Directory.Exists(Path.Combine(_site.DataRoot, "Actors", "Relais", "Stair_lamp")));
        }

        [Fact]
        public async Task NextWithoutAFileStaysOnTheFirstStep()
        {
            HttpClient client = _site.NewClient();
            string step1 = await client.GetStringAsync(Page);
            Dictionary<string, string> form = Form(step1);
            Click(form, step1, "ButtonStep1Next");

            string answer = await Post(client, form);

            Assert.Contains("ButtonStep1Next", answer);
            Assert.Contains("id=\"div_step2\" style=\"display:none;\"", answer);
        }

        private static string SampleData()
        {
            string dir = System.AppDomain.CurrentDomain.BaseDirectory;
            while (!Directory.Exists(Path.Combine(dir, "SampleData", "Templates")))
            {
                dir = Path.GetDirectoryName(dir);
            }
            return Path.Combine(dir, "SampleData");
        }
    }
}
