using System;
using KissNetData.Answer;
using KissNetData.Enums;
using KissNetData.Event;
using Xunit;

namespace KissNetData.Tests
{
    public class ReadTests
    {
        [Fact]
        public void GestureEventIsReadFromItsText()
        {
            var gesture = Assert.IsType<KissNetEventSwitchGesture>(KissNetFactory.CreateTelegram("KISS1;CLOUD;EventSwitchGesture;1;TopLeftClick;Xlong;0\r"));

            Assert.Equal("KISS1", gesture.AddressFrom);
            Assert.Equal(1, gesture.Channel);
            Assert.Equal(SwitchGesture.TopLeftClick, gesture.SwitchGesture);
            Assert.Equal(SwitchClickMode.XLongClick, gesture.SwitchClickMode);
            Assert.True(gesture.IsClickGesture);
            Assert.Equal("KISS1;CLOUD;EventSwitchGesture;1;TopLeftClick;Xlong;0", gesture.OriginalRawDataWithoutCr);
        }

        [Fact]
        public void ErrorAnswerCarriesCodeAndText()
        {
            var answer = Assert.IsType<KissNetAnswerError>(KissNetFactory.CreateTelegram(@"KISS1;CLOUD;AnswerError;404;Not\; found"));

            Assert.Equal(404, answer.Code);
            Assert.Equal("Not; found", answer.Text);
        }

        [Fact]
        public void UnknownTypeIsPassedOnWithItsParameters()
        {
            KissNetTelegram telegram = KissNetFactory.CreateTelegram(@"KISS1;CLOUD;EventFuture;1;a\;b" + "\r");

            Assert.Equal(typeof(KissNetTelegram), telegram.GetType());
            Assert.Equal(@"1;a\;b", telegram.ParamsAsString);
            Assert.Equal(@"KISS1;KISS2;EventFuture;1;a\;b", new KissNetTelegram(telegram.DataWithoutCr) { AddressTo = "KISS2" }.DataWithoutCr);
        }

        [Theory]
        [InlineData("KISS1;CLOUD")]
        [InlineData(";CLOUD;EventRelaisChange;1;1")]
        [InlineData("KISS1;CLOUD;EventRelaisChange;1")]
        [InlineData("KISS1;CLOUD;EventRelaisChange;1;2")]
        [InlineData("KISS1;CLOUD;EventDimmerChange;1;0,5")]
        [InlineData("KISS1;CLOUD;EventMediaChange;1;3;")]
        [InlineData("KISS1;CLOUD;EventMediaChange;1;SYS_SOUND_LOUD;")]
        [InlineData(@"KISS1;CLOUD;EventSystemConfig;Led;7\7")]
        [InlineData("KISS1;CLOUD;EventSystemConfig;Led;7\n7")]
        [InlineData("KISS1;CLOUD;EventRelaisChange;1;1\r\n")]
        public void TextThatIsNoTelegramIsRefused(string text)
        {
            Assert.Throws<FormatException>(() => KissNetFactory.CreateTelegram(text));
        }
    }
}
