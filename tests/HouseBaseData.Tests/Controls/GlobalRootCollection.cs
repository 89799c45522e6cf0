using Xunit;

namespace HouseBaseData.Tests.Controls
{
    /// <summary>
    /// Tests that set the process-wide GlobalParameters.HouseBaseRoot run one after another.
    /// </summary>
    [CollectionDefinition(Name)]
    public class GlobalRootCollection
    {
        public const string Name = "GlobalParameters.HouseBaseRoot";
    }
}
