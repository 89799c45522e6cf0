using System;
using System.Collections.Generic;
using GarsaVex.DataStructure;
using GarsaVex.DataStructure.Tcp;

namespace GarsaVex.GalraTorActorsAndSensorsElements
{
    /// <summary>
    /// Rule checks return their telegrams as OblerioData lists, like CheckForChanges on actors.
    /// </summary>
    public interface IGarsaVexWithRules
    {
        DateTime LastCheckedDateTime { get; set; }
        TimeSpan TimeToCheck { get; set; }

        List<OblerioData> CheckRules();

        void CheckForSpecificRules(List<OblerioData> dataList);
    }
}
