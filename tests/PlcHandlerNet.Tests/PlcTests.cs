using PlcHandlerNet;
using Xunit;

namespace PlcHandlerNet.Tests
{
    public class PlcTests
    {
        [Fact]
        public void CheckResult_LetsNotConnectedPassAndThrowsOnOtherCodes()
        {
            using (var plc = new Plc())
            {
                plc.CheckResult(plc.ExecuteLogout());
                plc.CheckResult((int)Error.PlcFailed);
                Assert.Throws<PlcHandlerException>(() => plc.CheckResult(99));
            }
        }

        [Fact]
        public void ExecuteLogin_FailedCommandGivesError()
        {
            using (var plc = new Plc())
            {
                Assert.Equal(LoginState.Error, plc.ExecuteLogin("admin", "secret"));
                Assert.Null(plc.ExecuteBrowserCommand("login admin secret"));
            }
        }

        [Fact]
        public void GetLoginState_SuccessfulAnywhereInTrimmedReplyMeansLoggedIn()
        {
            Assert.Equal(LoginState.LoggedIn, new Plc().GetLoginState("  User admin: login successful.\r\n"));
        }

        [Theory]
        [InlineData("Keyword not found.", LoginState.NoLoginRequired)]
        [InlineData("Unknown user.\n", LoginState.WrongUsername)]
        [InlineData("Wrong password.", LoginState.WrongPassword)]
        [InlineData("Wrong password. Try again.", LoginState.Error)]
        public void GetLoginState_OtherRepliesMustMatchExactly(string reply, LoginState expected)
        {
            Assert.Equal(expected, new Plc().GetLoginState(reply));
        }
    }
}
