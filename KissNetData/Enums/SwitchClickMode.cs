namespace KissNetData.Enums
{
    /// <summary>
    /// How long a click on a touch switch was held. Short, Long and Xlong are the same values as
    /// ShortClick, LongClick and XLongClick, under the names scripts get.
    /// </summary>
    public enum SwitchClickMode
    {
        Unknown = 0,
        ShortClick = 1,
        LongClick = 2,
        XLongClick = 3,
        Short = ShortClick,
        Long = LongClick,
        Xlong = XLongClick
    }
}
