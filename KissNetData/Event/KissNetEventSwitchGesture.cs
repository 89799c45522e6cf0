using KissNetData.Enums;

namespace KissNetData.Event
{
    /// <summary>
    /// A touch switch reports a gesture: <c>channel;gesture;clickMode;angle</c>. Clicks carry how
    /// long they were held, swipes the angle they were drawn at.
    /// </summary>
    public class KissNetEventSwitchGesture : KissNetEventTelegram
    {
        internal KissNetEventSwitchGesture(string addressFrom, string addressTo, string[] p)
            : base(addressFrom, addressTo)
        {
            TelegramText.Expect(p, 4);
            Channel = TelegramText.ParseInt(p[0]);
            SwitchGesture = TelegramText.ParseEnum<SwitchGesture>(p[1]);
            SwitchClickMode = TelegramText.ParseEnum<SwitchClickMode>(p[2]);
            SwitchAngle = TelegramText.ParseInt(p[3]);
        }

        public SwitchGesture SwitchGesture { get; }

        public SwitchClickMode SwitchClickMode { get; }

        public int SwitchAngle { get; }

        /// <summary>
        /// True for the click gestures (a corner or side click, three clicks, a full touch).
        /// </summary>
        public bool IsClickGesture
        {
            get
            {
                switch (SwitchGesture)
                {
                    case SwitchGesture.FullTouch:
                    case SwitchGesture.ThreeClicks:
                    case SwitchGesture.LeftClick:
                    case SwitchGesture.RightClick:
                    case SwitchGesture.TopLeftClick:
                    case SwitchGesture.TopRightClick:
                    case SwitchGesture.BottomLeftClick:
                    case SwitchGesture.BottomRightClick:
                        return true;
                    default:
                        return false;
                }
            }
        }

        protected override string[] Params
        {
            get { return new[] { TelegramText.Int(Channel), SwitchGesture.ToString(), SwitchClickMode.ToString(), TelegramText.Int(SwitchAngle) }; }
        }
    }
}
