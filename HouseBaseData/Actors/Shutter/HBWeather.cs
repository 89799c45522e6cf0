using System;

namespace HouseBaseData.Actors.Shutter
{
    /// <summary>
    /// Weather Handling for HBShutter (Window, Shutter, Awning, ...)
    /// </summary>
    public class HBWeather : HBNode
    {
        /// <summary>
        /// Position a shutter takes when the wind alarm forces it. Names are stored as text via
        /// ToString.
        /// </summary>
        public enum SafetyPositionEnum
        {
            Up,
            Down,
            NonMoving,
            None,
            Open,
            Break,
            MOVE_UP,
            MOVE_DOWN,
            NO_MOVE
        }

        #region Constructor

        /// <summary>
        /// Initializes a new instance of the <see cref="HBWeather"/> class.
        /// </summary>
        /// <param name="houseBasePath">The house base path.</param>
        public HBWeather(string houseBasePath) : base(System.IO.Path.Combine(houseBasePath, "Weather"))
        {
        }

        /// <summary>
        /// Initializes a new instance of the <see cref="HBWeather"/> class.
        /// </summary>
        /// <param name="node">The node.</param>
        public HBWeather(HBNode node) : base(node.GetSubNode("Weather"))
        {
        }

        #endregion

        #region Anemometer

        /// <summary>
        /// Gets or sets the http link of a meteo server the wind speed values are loaded from
        /// Example: http://meteo.example/rsrc/HouseBase/Meteo/weather
        /// </summary>
        public string WindSpeedMeteoLink
        {
            get { return ReadText("WindSpeedMeteoLink"); }
            set { WriteText("WindSpeedMeteoLink", value); }
        }

        /// <summary>
        /// Gets or sets if wind protection activated
        /// </summary>
        public bool WindSpeedActivated
        {
            get { return ReadBooleanText("WindSpeedActivated"); }
            set { WriteText("WindSpeedActivated", value.ToString()); }
        }

        /// <summary>
        /// Gets or sets AlarmTriggered to indicate if a hard alarm wind speed exceed occured and the system has to go to a safety position
        /// </summary>
        public bool WindSpeedAlarmTriggered
        {
            get { return ReadBooleanText("WindSpeedAlarmTriggered"); }
            set { WriteText("WindSpeedAlarmTriggered", value.ToString()); }
        }

        /// <summary>
        /// Gets or sets unlock for unlocking after wind speed exceeded limits:
        /// If set to false the system only will be unlocked after a given timeout
        /// If set to true the system will be unlocked after wind speed is back to normal for a given time
        /// </summary>
        public bool WindSpeedUnlock
        {
            get { return ReadBooleanText("WindSpeedUnlock"); }
            set { WriteText("WindSpeedUnlock", value.ToString()); }
        }

        /// <summary>
        /// Gets or sets the WindSpeedLimit in m/s
        /// </summary>
        public float WindSpeedLimit
        {
            get { return ReadFloatText("WindSpeedLimit", 25); }
            set { WriteText("WindSpeedLimit", value.ToString()); }
        }

        /// <summary>
        /// Gets or sets the WindSpeedDelayTime in seconds (wind speed has to be continously over WindSpeedLimit)
        /// </summary>
        public uint WindSpeedDelayTimeInS
        {
            // The entry name lacks the "InS" suffix; the stored name must stay
            // "WindSpeedDelayTime" for existing data.
            get { return ReadUIntegerText("WindSpeedDelayTime", 30); }
            set { WriteText("WindSpeedDelayTime", value.ToString()); }
        }

        /// <summary>
        /// Gets or sets the WindSpeedLockingTime Locking Time (DateTime now + LockingTime > process value)
        /// </summary>
        public uint WindSpeedLockingTimeInS
        {
            // 0 is the default locking time when no entry exists.
            get { return ReadUIntegerText("WindSpeedLockingTime", 0); }
            set { WriteText("WindSpeedLockingTime", value.ToString()); }
        }

        /// <summary>
        /// Gets or sets the WindSpeedGustLimit in m/s
        /// </summary>
        public float WindSpeedGustLimit
        {
            get { return ReadFloatText("WindSpeedGustLimit", 30); }
            set { WriteText("WindSpeedGustLimit", value.ToString()); }
        }

        #endregion

        /// <summary>
        /// true if wind protection is activated and a wind alarm has been triggered
        /// </summary>
        public bool IsForcedFromLocal => WindSpeedActivated && WindSpeedAlarmTriggered;

        /// <summary>
        /// SafetyPosition
        /// </summary>
        public SafetyPositionEnum SafetyPosition
        {
            get
            {
                // A missing or unrecognised entry reads as Up. TryParse is case-sensitive, so "up"
                // also falls back to Up, which happens to match.
                if (!System.Enum.TryParse(ReadText("SafetyPosition"), out SafetyPositionEnum safetyPosition))
                    safetyPosition = SafetyPositionEnum.Up;

                return safetyPosition;
            }
            set { WriteText("SafetyPosition", value.ToString()); }
        }

        /// <summary>
        /// Set all common and wind (if exists) default values for shutter type
        /// </summary>
        /// <param name="shutterType">shutter type</param>
        public void SetAllExistingDefaultValues(HBShutter.ShutterTypeEnum shutterType)
        {
            // common
            SetCommonDefaultValues(shutterType);

            // wind (only if exists)
            if (ExistsText("WindSpeedActivated")) SetWindDefaultValues(shutterType);
        }

        /// <summary>
        /// Set common default weather values for shutter type (that's every values except wind values)
        /// </summary>
        /// <param name="shutterType">shutter type</param>
        public void SetCommonDefaultValues(HBShutter.ShutterTypeEnum shutterType)
        {
            // Only SkyLight goes Down and only ProjectorScreen stays put; every other type,
            // including None and unknown values, goes Up.
            switch (shutterType)
            {
                case HBShutter.ShutterTypeEnum.Shutter:
                    SafetyPosition = SafetyPositionEnum.Up;
                    break;

                case HBShutter.ShutterTypeEnum.Awning:
                    SafetyPosition = SafetyPositionEnum.Up;
                    break;

                case HBShutter.ShutterTypeEnum.Windows:
                    SafetyPosition = SafetyPositionEnum.Up;
                    break;

                case HBShutter.ShutterTypeEnum.RollerBlind:
                    SafetyPosition = SafetyPositionEnum.Up;
                    break;

                case HBShutter.ShutterTypeEnum.SkyLight:
                    SafetyPosition = SafetyPositionEnum.Down;
                    break;

                case HBShutter.ShutterTypeEnum.ProjectorScreen:
                    SafetyPosition = SafetyPositionEnum.NonMoving;
                    break;

                case HBShutter.ShutterTypeEnum.None:
                default:
                    SafetyPosition = SafetyPositionEnum.Up;
                    break;
            }
        }

        /// <summary>
        /// Set wind default values for shutter type
        /// </summary>
        /// <param name="shutterType">shutter type</param>
        public void SetWindDefaultValues(HBShutter.ShutterTypeEnum shutterType)
        {
            // ProjectorScreen only switches protection off and leaves the limits untouched. The
            // other types overwrite all four wind values, and the gust limit always sits 10 m/s
            // above the limit.
            switch (shutterType)
            {
                case HBShutter.ShutterTypeEnum.Shutter:
                    WindSpeedLimit = 40;
                    WindSpeedDelayTimeInS = 20;
                    WindSpeedLockingTimeInS = 1800; // 30 minutes
                    WindSpeedGustLimit = 50;
                    break;

                case HBShutter.ShutterTypeEnum.Awning:
                    WindSpeedLimit = 20;
                    WindSpeedDelayTimeInS = 20;
                    WindSpeedLockingTimeInS = 3600; // 1 hour
                    WindSpeedGustLimit = 30;
                    break;

                case HBShutter.ShutterTypeEnum.Windows:
                case HBShutter.ShutterTypeEnum.RollerBlind:
                    WindSpeedLimit = 40;
                    WindSpeedDelayTimeInS = 20;
                    WindSpeedLockingTimeInS = 1800; // 30 minutes
                    WindSpeedGustLimit = 50;
                    break;

                case HBShutter.ShutterTypeEnum.SkyLight:
                    WindSpeedLimit = 10;
                    WindSpeedDelayTimeInS = 20;
                    WindSpeedLockingTimeInS = 3600; // 1 hour
                    WindSpeedGustLimit = 20;
                    break;

                case HBShutter.ShutterTypeEnum.ProjectorScreen:
                    WindSpeedActivated = false;
                    break;

                case HBShutter.ShutterTypeEnum.None:
                default:
                    WindSpeedLimit = 20;
                    WindSpeedDelayTimeInS = 20;
                    WindSpeedLockingTimeInS = 3600; // 1 hour
                    WindSpeedGustLimit = 30;
                    break;
            }
        }
    }
}
