using System;
using System.Collections.Generic;
using System.Linq;
using HouseBaseData.Controls;
using Xunit;

namespace ChallengerNET.Tests.Energy
{
    /// <summary>
    /// The rule the energy overview's graph rests on: which of a day's points it draws (214's HBProductionConsumption).
    /// </summary>
    public class ProductionConsumptionTests
    {
        [Fact]
        public void TheGraphKeepsTheEndsAndEveryPointThatMovedMoreThanBothTheShareAndTheAmount()
        {
            var day = new HBProductionConsumption.DayData();
            foreach (double value in new[] { 1000d, 1150d, 1300d, 1320d, 1330d })
            {
                day.DataPoints.Add(new HBProductionConsumption.DataPoint { Time = DateTime.Today.AddMinutes(day.DataPoints.Count), Values = new List<double> { value } });
            }

            day.GenerateFilteredData(0.1, 20);
            Assert.Equal(new[] { 1000d, 1150d, 1300d, 1330d }, day.DataPointsFiltered.Select(point => point.Values[0]));

            day.GenerateFilteredData(0.1, 400);
            Assert.Equal(new[] { 1000d, 1330d }, day.DataPointsFiltered.Select(point => point.Values[0]));
        }
    }
}
