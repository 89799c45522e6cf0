using System.Collections.Generic;
using System.Net;
using System.Net.Http;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Panels
{
    /// <summary>
    /// A panel's keypad (~/UserControls/Keypad.ascx on ShowPanel): its OK, posted back as the keypad's script sends it
    /// (the box's text, the keypad's OK control as the event's target, the panel's update panel), runs the keypad's
    /// program with the typed code.
    /// </summary>
    [Collection("Site")]
    public class PanelKeypadTests
    {
        private readonly SiteFixture _site;

        public PanelKeypadTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task TheKeypadsOkRunsItsProgramWithTheTypedCode()
        {
            // The keypad as the new-element pop-up and the element editor write it.
            string node = "Panels/PC_Web/P64_Keypad/Objects/CodePad";
            _site.WriteProperty(node, "Type", "\"Keypad\"");
            _site.WriteProperty(node, "EasyMode", "True");
            _site.WriteProperty(node, "PosX", "40px");
            _site.WriteProperty(node, "PosY", "60px");
            _site.WriteProperty(node, "Active", "true");
            _site.WriteProperty(node, "Password", "false");
            _site.WriteProperty(node, "Keys", "123\r\n456\r\n789\r\n[C]0[OK]");
            _site.WriteProperty(node, "Prg", "If Text = \"1234\" Then RelaisOn \"KNX Light\"");
            _site.WriteProperty("Actors/Relais/KNX Light", "ProcValue", "0");
            HttpClient client = _site.NewClient();
            Scenes.WebForm panel = await Scenes.WebForm.OpenAsync(client, "Panels/Computer/Panel/ShowPanel.aspx?Panel=P64_Keypad&HideButtons=false&Standalone=false");
            string ok = panel.Field("$ButtonOk");
            client.DefaultRequestHeaders.Add("X-MicrosoftAjax", "Delta=true");

            HttpResponseMessage answer = await panel.PostAsync(new Dictionary<string, string>
            {
                ["MainScriptManager"] = "UpdatePanel|" + ok,
                ["__EVENTTARGET"] = ok,
                ["__EVENTARGUMENT"] = "",
                [panel.Field("$KeyPadTextBox")] = "1234",
                ["__ASYNCPOST"] = "true",
            });

            Assert.Equal(HttpStatusCode.OK, answer.StatusCode);
            Assert.Equal("1", _site.ReadProperty("Actors/Relais/KNX Light", "ProcValue"));
        }
    }
}
