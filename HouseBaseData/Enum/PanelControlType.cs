/*
 * Names panel control kinds with contiguous codes 0 to 9.
 */
namespace HouseBaseData.Enum
{
    public enum PanelControlType
    {
        /// <summary>
        /// Button is 0, the enum's default value.
        /// </summary>
        Button = 0,
        Label = 1,
        Slider = 2,
        Keypad = 3,
        VideoPic = 4,
        Camera = 5,
        Image = 6,
        Picture = 7,
        Frame = 8,
        Unknown = 9
    }
}
