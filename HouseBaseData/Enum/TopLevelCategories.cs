/*
 * Names top-level categories with integer codes, mixing implicit and explicit values.
 */
namespace HouseBaseData.Enum
{
    public enum TopLevelCategories
    {
        Dashboard,
        Building,
        Assistent,
        /// <summary>
        /// Energy is 9, and Panel restarts the count at 3, so Unknown ends at 8.
        /// </summary>
        Energy = 9,
        Panel = 3,
        Audio,
        Video,
        Information,
        Configuration,
        Unknown
    }
}
