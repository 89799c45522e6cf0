namespace KissNetData.Enums
{
    /// <summary>
    /// The gesture a touch switch reports; sent by name. Swipes are named by where they start and
    /// the way they go (TopRightSwipe: along the top edge to the right).
    /// </summary>
    public enum SwitchGesture
    {
        Unsupported,
        FalsePress,
        Touched,
        Untouched,
        FullTouch,
        ThreeClicks,
        LeftClick,
        RightClick,
        TopLeftClick,
        TopRightClick,
        BottomLeftClick,
        BottomRightClick,
        TopLeftSwipe,
        TopRightSwipe,
        BottomLeftSwipe,
        BottomRightSwipe,
        LeftTopSwipe,
        LeftBottomSwipe,
        RightTopSwipe,
        RightBottomSwipe,
        DoubleTopSwipe,
        DoubleBottomSwipe,
        DoubleTopLeftSwipe,
        DoubleTopRightSwipe,
        DoubleBottomLeftSwipe,
        DoubleBottomRightSwipe,
        DoubleLeftTopSwipe,
        DoubleLeftBottomSwipe,
        DoubleRightTopSwipe,
        DoubleRightBottomSwipe
    }
}
