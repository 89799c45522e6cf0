using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Http;
using System.Text;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Security
{
    /// <summary>
    /// User levels, their passwords and the screen lock (~/Panels/Computer/Assistants/Security/):
    /// each test runs on a terminal of its own (MMIName).
    /// </summary>
    [Collection("Site")]
    public class SecurityTests
    {
        private const string Security = "Panels/Computer/Assistants/Security/";
        private readonly SiteFixture _site;

        public SecurityTests(SiteFixture site)
        {
            _site = site;
        }

        private string Read(string node, string name)
        {
            string file = Path.Combine(_site.DataRoot, node, name + ".txt");
            return File.Exists(file) ? File.ReadAllText(file) : null;
        }

        private async Task<WebForm> ChangePasswordAsync(string node, string oldPassword, string newPassword)
        {
            WebForm form = await WebForm.OpenAsync(_site.NewClient(), Security + "PopUpChangePassword.aspx?allownumbersonly=true&path="
                + Uri.EscapeDataString(Path.Combine(_site.DataRoot, node)));
            await form.ClickAsync("ButtonOk", new Dictionary<string, string>
            {
                ["TextBoxOldPassword"] = oldPassword,
                ["TextBoxNewPassword"] = newPassword,
                ["TextBoxNewPasswordRepeated"] = newPassword,
            });
            return form;
        }

        [Fact]
        public async Task ALevelButtonSetsTheTerminalsLevel()
        {
            WebForm form = await WebForm.OpenAsync(_site.NewClient(), Security + "SetSecurity.aspx?MMIName=Level");
            await form.ClickAsync("ButtonSecLevel2");

            Assert.Equal("2", Read("Sensors/MMIs/Level/Security", "ActUserLevel"));
        }

        [Fact]
        public async Task ALevelOutsideTheTerminalsRangeIsRefused()
        {
            _site.WriteProperty("Sensors/MMIs/Range/Security", "UserLevel_To", "3");
            WebForm form = await WebForm.OpenAsync(_site.NewClient(), Security + "SetSecurity.aspx?MMIName=Range");
            await form.ClickAsync("ButtonSecLevel5");

            Assert.Null(Read("Sensors/MMIs/Range/Security", "ActUserLevel"));
            Assert.Contains("altavioAlert(", form.Body);
        }

        [Fact]
        public async Task ALevelWithPasswordIsSetOnlyWithItsPassword()
        {
            await ChangePasswordAsync("System/Security/UserLevels/7", "", "4711");
            try
            {
                WebForm levels = await WebForm.OpenAsync(_site.NewClient(), Security + "SetSecurity.aspx?MMIName=Password");
                await levels.ClickAsync("ButtonSecLevel7");
                Assert.Contains("PopUpPassword.aspx?seclevel=7", levels.Body);
                Assert.Null(Read("Sensors/MMIs/Password/Security", "ActUserLevel"));

                WebForm popUp = await WebForm.OpenAsync(_site.NewClient(), Security + "PopUpPassword.aspx?seclevel=7&MMIName=Password");
                await popUp.ClickAsync("content$ButtonOk", new Dictionary<string, string> { ["TextBoxPassword"] = "1111" });
                Assert.Null(Read("Sensors/MMIs/Password/Security", "ActUserLevel"));
                await popUp.ClickAsync("content$ButtonOk", new Dictionary<string, string> { ["TextBoxPassword"] = "4711" });
                Assert.Equal("7", Read("Sensors/MMIs/Password/Security", "ActUserLevel"));
            }
            finally
            {
                _site.DeleteProperty("System/Security/UserLevels/7", "Password");
            }
        }

        [Fact]
        public async Task AKeypadLevelIsSetByTheKeypadsOkAloneNotByClose()
        {
            _site.WriteProperty("System/Security/UserLevels/6", "IsPasswordNumeric", "true");
            _site.WriteProperty("System/Security/UserLevels/6", "Password", "4711");
            try
            {
                WebForm popUp = await WebForm.OpenAsync(_site.NewClient(), Security + "PopUpPassword.aspx?seclevel=6&MMIName=Keypad");
                await popUp.ClickAsync("content$ButtonClose", new Dictionary<string, string> { ["KeyPadTextBox"] = "4711" });
                Assert.Null(Read("Sensors/MMIs/Keypad/Security", "ActUserLevel"));
                await popUp.ClickAsync("KeyPadPassword$ButtonOk", new Dictionary<string, string> { ["KeyPadTextBox"] = "4711" });
                Assert.Equal("6", Read("Sensors/MMIs/Keypad/Security", "ActUserLevel"));
            }
            finally
            {
                _site.DeleteProperty("System/Security/UserLevels/6", "IsPasswordNumeric");
                _site.DeleteProperty("System/Security/UserLevels/6", "Password");
            }
        }

        [Fact]
        public async Task AWrongOldPasswordKeepsThePassword()
        {
            await ChangePasswordAsync("System/Security/UserLevels/8", "", "1234");
            try
            {
                await ChangePasswordAsync("System/Security/UserLevels/8", "9999", "5555");

                Assert.Equal("1234", Read("System/Security/UserLevels/8", "Password"));
            }
            finally
            {
                _site.DeleteProperty("System/Security/UserLevels/8", "Password");
            }
        }

        [Fact]
        public async Task ThePasswordsPageOpensTheChangePopUpForTheLockPassword()
        {
            WebForm form = await WebForm.OpenAsync(_site.NewClient(), Security + "ConfigPasswords.aspx");
            await form.ClickAsync("ConfigRowVisiLockPassword$ctl00$PasswordVisiLock$ButtonChange");

            Assert.Matches("showPopUp\\('[^']*PopUpChangePassword\\.aspx\\?path=[^']*VisiLock[^']*allownumbersonly=true", form.Body);
        }

        [Fact]
        public async Task WithoutALockPasswordTheScreenDoesNotLock()
        {
            WebForm form = await WebForm.OpenAsync(_site.NewClient(), Security + "SetSecurity.aspx");
            await form.ClickAsync("ButtonLockScreen");

            Assert.NotEqual("true", Read("System/Security/VisiLock", "Locked"));
            Assert.Contains("altavioAlert(", form.Body);
        }

        [Fact]
        public async Task TheLevelPasswordsRightAloneShowsThePasswordsButton()
        {
            // The terminal has level 0: user rights and the lock password are raised above it.
            _site.WriteProperty("System/Security/UserRights", "Security_Edit_UserRights", "3");
            _site.WriteProperty("System/Security/UserRights", "Security_Edit_VisiLockPassword", "3");
            try
            {
                WebForm form = await WebForm.OpenAsync(_site.NewClient(), Security + "SetSecurity.aspx?MMIName=LevelPasswords");

                Assert.DoesNotContain("ButtonConfigUserLevels", form.Body);
                Assert.Contains("ButtonPasswords", form.Body);
            }
            finally
            {
                _site.DeleteProperty("System/Security/UserRights", "Security_Edit_UserRights");
                _site.DeleteProperty("System/Security/UserRights", "Security_Edit_VisiLockPassword");
            }
        }

        [Fact]
        public async Task TheKeypadsScriptIsWhole()
        {
            WebForm lockPage = await WebForm.OpenAsync(_site.NewClient(), Security + "Locking.aspx");
            string script = Regex.Match(lockPage.Body, @"<script type=""text/javascript"">\s*function enterKey\(key\).*?</script>", RegexOptions.Singleline).Value;

            Assert.Equal(script.Count(c => c == '{'), script.Count(c => c == '}'));
            Assert.Matches(@"\}\s*setTimeout\('document\.getElementById\(\\'\w+\\'\)\.focus\(\);', 500\);\s*</script>$", script);
        }

        [Fact]
        public async Task TheScreenLocksAndOnlyTheLockCodeUnlocksIt()
        {
            await ChangePasswordAsync("System/Security/VisiLock", "", "1234");
            try
            {
                HttpClient client = _site.NewClient();
                WebForm levels = await WebForm.OpenAsync(client, Security + "SetSecurity.aspx");
                await levels.ClickAsync("ButtonLockScreen");
                HttpResponseMessage polled = await client.PostAsync("Panels/Computer/Main/AjaxUpdate.aspx/IsVisiLocked",
                    new StringContent("{}", Encoding.UTF8, "application/json"));
                Assert.Equal("{\"d\":true}", await polled.Content.ReadAsStringAsync());

                WebForm lockPage = await WebForm.OpenAsync(client, Security + "Locking.aspx");
                await lockPage.ClickAsync("Keypad$ButtonOk", new Dictionary<string, string> { ["KeyPadTextBox"] = "9999" });
                Assert.Equal("true", Read("System/Security/VisiLock", "Locked"));
                await lockPage.ClickAsync("Keypad$ButtonOk", new Dictionary<string, string> { ["KeyPadTextBox"] = "1234" });
                Assert.Equal(HttpStatusCode.Redirect, lockPage.Response.StatusCode);
                Assert.Equal("false", Read("System/Security/VisiLock", "Locked"));
            }
            finally
            {
                _site.DeleteProperty("System/Security/VisiLock", "Password");
                _site.DeleteProperty("System/Security/VisiLock", "Locked");
            }
        }
    }
}
