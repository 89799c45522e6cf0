/// <summary>
/// The names of the site's query values that 022's PopUp_ChooseIcon reads through it.
/// </summary>
public static class Visi2Definitions
{
    public static class QueryString
    {
        /// <summary>
        /// The house base (a folder under the data root) whose icons the icon pop-up lists.
        /// </summary>
        public const string HouseservicesHouseBase = "housebase";
    }
}
