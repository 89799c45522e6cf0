using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Net.Http;
using System.Threading.Tasks;
using ChallengerNET.Tests.Interfaces;
using Xunit;

namespace ChallengerNET.Tests.Cloud
{
    /// <summary>
    /// The subscription page ~/Panels/Computer/Assistants/Subscription/Subscription.aspx (153): the
    /// address is guessed from the house's location, a subscription is sent to support through the
    /// mail queue and the user is sent back to the assistant; no subscription is recorded here.
    /// </summary>
    [Collection("Site")]
    public class SubscriptionTests
    {
        private const string Page = AssistantClient.Assistants + "Subscription/Subscription.aspx?Assistant=Scene";
        private readonly SiteFixture _site;

        public SubscriptionTests(SiteFixture site)
        {
            _site = site;
        }

        private string Queued(string name)
        {
            return Path.Combine(_site.DataRoot, "Controls", "Messageing", "Chanels", "Mail", "Out", name + ".txt");
        }

        [Fact]
        public async Task TheBuyFormTakesTheAddressFromTheHousesLocation()
        {
            _site.WriteProperty(string.Empty, "Location", "Main Street 5 8000 Zurich");

            string page = await new AssistantClient(_site).Get(Page);

            Assert.Contains("value=\"8000\"", page);
            Assert.Contains("value=\"Zurich\"", page);
            Assert.Contains("value=\"Main Street 5 \"", page);
        }

        [Fact]
        public async Task ASubscriptionGoesToSupportAndBackToTheAssistant()
        {
            File.Delete(Queued("mailToSupportAbo"));

            HttpResponseMessage response = await new AssistantClient(_site).Post(Page, "ConfirmSubscription", new Dictionary<string, string>
            {
                { "TextboxName", "Anna" }, { "TextboxLastName", "Muster" }, { "TextboxAddress", "Main Street 5" },
                { "TextboxPostalCode", "8000" }, { "TextboxLocation", "Zurich" }, { "DropDownCountry", "CH" }, { "AcceptTerms", "on" },
            });

            Assert.Equal(HttpStatusCode.Found, response.StatusCode);
            Assert.EndsWith("Panels/Computer/Assistants/Scenes/Scenes.aspx?Standalone=false", response.Headers.Location.ToString());
            Assert.Contains("Anna Muster", File.ReadAllText(Queued("mailToSupportAbo")));
        }

        [Fact]
        public async Task WithoutAcceptingTheTermsNothingIsSent()
        {
            File.Delete(Queued("mailToSupportAbo"));

            string answer = await new AssistantClient(_site).Click(Page, "ConfirmSubscription", new Dictionary<string, string>
            {
                { "TextboxName", "Anna" }, { "TextboxLastName", "Muster" }, { "TextboxAddress", "Main Street 5" },
                { "TextboxPostalCode", "8000" }, { "TextboxLocation", "Zurich" }, { "DropDownCountry", "CH" },
            });

            Assert.Contains("page valid: False", answer);
            Assert.False(File.Exists(Queued("mailToSupportAbo")));
        }
    }
}
