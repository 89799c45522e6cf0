using System.Collections.Generic;
using System.Drawing;
using System.IO;

/// <summary>
/// The colours the icon handler ~/_Library/MapElement.aspx (078) paints the smart icons in
/// (the state colours green, yellow, orange, red and one colour per kind of device), and the icons
/// the image chooser (029's ImageChooser, 022's PopUp_ChooseIcon) offers.
/// </summary>
public static partial class SmartIconHelper
{
    public static readonly Color SmartIconGreen = Color.FromArgb(0x4C, 0xAF, 0x50);
    public static readonly Color SmartIconYellow = Color.FromArgb(0xFF, 0xC1, 0x07);
    public static readonly Color SmartIconOrange = Color.FromArgb(0xFF, 0x98, 0x00);
    public static readonly Color SmartIconRed = Color.FromArgb(0xF4, 0x43, 0x36);

    public static readonly Color SmartIconTypeLightColor = Color.FromArgb(0xFF, 0xC1, 0x07);
    public static readonly Color SmartIconTypeOutletColor = Color.FromArgb(0x8B, 0xC3, 0x4A);
    public static readonly Color SmartIconTypeDoorWindowFanLockColor = Color.FromArgb(0x03, 0xA9, 0xF4);
    public static readonly Color SmartIconTypeWhitewareColor = Color.FromArgb(0x9E, 0x9E, 0x9E);
    public static readonly Color SmartIconTypeDeviceColor = Color.FromArgb(0x00, 0x96, 0x88);
    public static readonly Color SmartIconTypeCameraColor = Color.FromArgb(0x60, 0x7D, 0x8B);
    public static readonly Color SmartIconTypeAudioColor = Color.FromArgb(0x9C, 0x27, 0xB0);
    public static readonly Color SmartIconTypeVideoColor = Color.FromArgb(0x67, 0x3A, 0xB7);
    public static readonly Color SmartIconTypeDisplayColor = Color.FromArgb(0x3F, 0x51, 0xB5);
    public static readonly Color SmartIconTypeReaderColor = Color.FromArgb(0x79, 0x55, 0x48);

    /// <summary>
    /// The file names of the pictures in the data root's Ressources/Icons folder, where the image
    /// chooser shows their thumbnails and stores an upload; the given picture (the one chosen so far)
    /// comes first when set. The caller drops doubles.
    /// </summary>
    public static List<string> GetIconListFromHouseBase(string picture)
    {
        var icons = new List<string>();
        if (!string.IsNullOrEmpty(picture))
        {
            icons.Add(picture);
        }
        string folder = Path.Combine(Visi2Helper.HouseBasePath, "Ressources", "Icons");
        if (Directory.Exists(folder))
        {
            foreach (string file in Directory.GetFiles(folder))
            {
                icons.Add(Path.GetFileName(file));
            }
        }
        return icons;
    }
}
