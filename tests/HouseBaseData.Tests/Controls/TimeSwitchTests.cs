using System;
using HouseBaseData.Controls;
using Xunit;

namespace HouseBaseData.Tests.Controls
{
    [Collection(GlobalRootCollection.Name)]
    public class TimeSwitchTests
    {
        [Fact]
        public void Active_on_listed_weekdays_within_a_range_over_new_year()
        {
            using (var root = new TempRoot())
            {
                GlobalParameters.HouseBaseRoot = root.Path;
                try
                {
                    var timeSwitch = new HBTimeSwitch(root.Sub("Controls", "TimeSwitch", "Winter"));
                    timeSwitch.Days = "2,3,4,5,6"; // Monday to Friday

                    // Day 335 (1 December) to day 31 (31 January), given as stored.
                    Assert.True(timeSwitch.IsDateActive(new DateTime(2025, 12, 1), 335, 31, null));  // Monday
                    Assert.True(timeSwitch.IsDateActive(new DateTime(2026, 1, 5), 335, 31, null));   // Monday
                    Assert.False(timeSwitch.IsDateActive(new DateTime(2026, 1, 3), 335, 31, null));  // Saturday
                    Assert.False(timeSwitch.IsDateActive(new DateTime(2025, 6, 2), 335, 31, null));  // Monday in June
                }
                finally
                {
                    GlobalParameters.HouseBaseRoot = null;
                }
            }
        }

        [Fact]
        public void Next_active_day_in_december_of_a_range_over_new_year_is_the_next_day()
        {
            using (var root = new TempRoot())
            {
                GlobalParameters.HouseBaseRoot = root.Path;
                try
                {
                    var timeSwitch = new HBTimeSwitch(root.Sub("Controls", "TimeSwitch", "Winter"));
                    timeSwitch.FromDayOfYear = 335; // 1 December
                    timeSwitch.ToDayOfYear = 31;    // 31 January

                    Assert.Equal(new DateTime(2025, 12, 11), timeSwitch.GetNextActiveTodayAfterToday(new DateTime(2025, 12, 10)));
                }
                finally
                {
                    GlobalParameters.HouseBaseRoot = null;
                }
            }
        }
    }
}
