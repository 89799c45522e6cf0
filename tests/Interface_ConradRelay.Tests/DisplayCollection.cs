using Xunit;

/// <summary>
/// The panel tests share one X display (tests/Shared/DisplayFixture.cs).
/// </summary>
[CollectionDefinition("Display")]
public class DisplayCollection : ICollectionFixture<DisplayFixture>
{
}
