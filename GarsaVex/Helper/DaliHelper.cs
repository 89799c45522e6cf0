/*
 * Maps DALI IO types to their text prefixes and back, using switches that must stay in step. Also
 * converts a speed value into a fade-time byte through a fixed range table.
 */
namespace GarsaVex.Helper
{
    using System;
    using GarsaVex.DataStructure;

    internal class DaliHelper
    {
        #region Methods

        /// <summary>
        /// Unlisted types give "U", and the reverse method maps "U" to Unbekannt.
        /// </summary>
        public static string ConvertETypDaliIoToPrefixLetter(ETypDaliIO typDaliIo)
        {
            switch (typDaliIo)
            {
                case ETypDaliIO.LightShortAddress:
                    return "LS";
                case ETypDaliIO.LightGroupAddress:
                    return "LG";
                case ETypDaliIO.LightRgbAddress:
                    return "LRGB";
                case ETypDaliIO.MSensorMovementAddress:
                    return "MSP";
                case ETypDaliIO.MSensorBrightnessAddress:
                    return "MSL";
                case ETypDaliIO.StandardSensorMovementAddress:
                    return "SSP";
                case ETypDaliIO.StandardSensorBrightnessAddress:
                    return "SSL";
                default:
                    return "U";
            }
        }


        public static ETypDaliIO ConvertPrefixLetterToETypDaliIo(string prefixLetter)
        {
            if (string.IsNullOrWhiteSpace(prefixLetter))
                return ETypDaliIO.Unbekannt;
            // Trimming and upper-casing make the lookup ignore case, so "lrgb" matches
            // LightRgbAddress.
            prefixLetter = prefixLetter.Trim().ToUpper();
            switch (prefixLetter)
            {
                case "LS":
                    return ETypDaliIO.LightShortAddress;
                case "LG":
                    return ETypDaliIO.LightGroupAddress;
                case "LRGB":
                    return ETypDaliIO.LightRgbAddress;
                case "MSP":
                    return ETypDaliIO.MSensorMovementAddress;
                case "MSL":
                    return ETypDaliIO.MSensorBrightnessAddress;
                case "SSP":
                    return ETypDaliIO.StandardSensorMovementAddress;
                case "SSL":
                    return ETypDaliIO.StandardSensorBrightnessAddress;
                default:
                    return ETypDaliIO.Unbekannt;
            }
        }

        /// <summary>
        /// This is an instance method, unlike the static converters in this class, so it needs a
        /// DaliHelper object. Speeds 0 to 8 give 0x0F, 9 to 15 give 0x0E, and 16 to 100 give 0x0D.
        /// Negative speeds and speeds above 100 give 0. For example, a speed of 20 gives 0x0D.
        /// </summary>
        public byte SpeedToFadeTime(int speed)
        {
            byte fade_time;

            if (speed >= 0x0 && speed <= 0x8)
                fade_time = 0xf;
            else if (speed >= 0x9 && speed <= 0xf)
                fade_time = 0xe;
            else if (speed >= 0x10 && speed <= 0x64)
                fade_time = 0xd;
            else
                fade_time = 0x0;

            return fade_time;
        }

        #endregion Methods
    }
}
