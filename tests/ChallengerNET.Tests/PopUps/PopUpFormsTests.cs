using System;
using System.Threading.Tasks;
using ChallengerNET.Tests.Panels;
using Xunit;

namespace ChallengerNET.Tests.PopUps
{
    /// <summary>
    /// More pop-ups on the PopUpMain master, as their openers send them (the new-devices
    /// assistant and its bulk insert, the security level's password, the change of a password, the calendar's
    /// rename, the icon chooser, a device's address, the relation between two map symbols, the shutter's type):
    /// each answers with its form after the head, where a browser finds it and its save button posts it.
    /// </summary>
    [Collection("Site")]
    public class PopUpFormsTests
    {
        private readonly SiteFixture _site;

        public PopUpFormsTests(SiteFixture site)
        {
            _site = site;
        }

        [Theory]
        [InlineData("ZeroConfig/PopUpNewDevices.aspx")]
        [InlineData("ZeroConfig/PopUpBulkInsert.aspx")]
        [InlineData("Assistants/Security/PopUpPassword.aspx?seclevel=7")]
        [InlineData("Assistants/Security/PopUpChangePassword.aspx?path={root}%2fSystem%2fSecurity%2fUserLevels%2f7&controlid=x")]
        [InlineData("Assistants/Calendar/PopUpRenameCalendar.aspx?name=Holidays")]
        [InlineData("Assistants/Common/PopUpChooseIcon.aspx?housebase=.")]
        [InlineData("Assistants/Common/PopUpAddress.aspx?filename={root}%2fActors%2fRelais%2fKNX+Light%2fAddress_Set.txt&controlid=x&interface=KNX")]
        [InlineData("Map/PopUpCreateRelation.aspx?elem1=%5cSensors%5cSwitch%5cSampleSwitch&elem2=%5cActors%5cRelais%5cKNX+Light")]
        [InlineData("Assistants/Common/PopUpChangeShutterType.aspx?path={root}%2fActors%2fShutter%2fFS20+Awning")]
        public async Task ThePopUpAnswersWithItsFormAfterTheHead(string popUp)
        {
            string url = "Panels/Computer/" + popUp.Replace("{root}", Uri.EscapeDataString(_site.DataRoot));

            WebForm form = await WebForm.OpenAsync(_site.NewClient(), url);

            Assert.Matches("</head>\\s*<body>\\s*<form method=\"post\" [^>]*id=\"ctl00_MainForm\">", form.Body);
            Assert.Contains("id=\"ctl00_content_", form.Body);
        }

        [Fact]
        public async Task TheIconPopUpListsTheIconChosenSoFarWhereItsOkReadsIt()
        {
            string page = await _site.NewClient().GetStringAsync("Panels/Computer/Assistants/Common/PopUpChooseIcon.aspx?housebase=.&picture=Chosen.png");

            Assert.Matches("<select class=\"image-picker\" id=\"imagepicker\">\\s*<option [^>]*value='Chosen.png'>Chosen.png</option>", page);
            Assert.Contains("saveAndHideIconChooser($('#imagepicker').find(':selected').text())", page.Replace("&#39;", "'"));
        }
    }
}
