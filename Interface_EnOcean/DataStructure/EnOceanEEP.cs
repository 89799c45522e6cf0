/*
 * Turns loosely typed settings into ready-to-send EnOcean radio telegrams for switching, dimming
 * and teaching in switches, dimmers and shutters. The settings are text naming a telegram family
 * or teach-in kind, plus optional hex function and type codes. Each public string overload first
 * normalises its text through ConvertEEPRorgStringToEnum or ConvertTeachInTypeStringToEnum, each
 * call with its own fallback default. It then hands off to an enum overload whose switch picks a
 * builder in EnOceanSTM4ByteSensor, EnOceanVLDSwitchDimmerTelegram, EnOceanSwitchModule or
 * EnOceanUTETelegram. Every method is static and no state is kept between calls.
 */
using System;
using System.Collections.Generic;
using System.Globalization;
using Interface_EnOcean.DataStructure.STM4Byte;
using Interface_EnOcean.DataStructure.VLD;
using Interface_EnOcean.DataStructure.Ptm;
using Interface_EnOcean.DataStructure.UTE;

namespace Interface_EnOcean.DataStructure
{
    public class EnOceanEEP
    {
        /// <summary>
        /// Selects which family of switching or dimming telegram the Create methods below build.
        /// </summary>
        public enum EEPRorg
        {
            EEPRorg_RPS = 0x00,
            EEPRorg_4BS = 0x01,
            EEPRorg_VLD = 0x02
        }
        /// <summary>
        /// Selects the teach-in telegram builder; 1BS, 4BS_38_08_01, Variation2 and Variation3 have
        /// no case of their own in any teach-in switch here, so they take each builder's default
        /// branch.
        /// </summary>
        public enum EEPTeachIn
        {
            EEPTeachIn_RPS = 0x00,
            EEPTeachIn_1BS = 0x01,
            EEPTeachIn_4BS_38_08_01 = 0x02,
            EEPTeachIn_4BS_38_08_02 = 0x03,
            EEPTeachIn_4BSVariation1 = 0x04,
            EEPTeachIn_4BSVariation2 = 0x05,
            EEPTeachIn_4BSVariation3 = 0x06,
            EEPTeachIn_UTE =0x07,
        }

        /// <summary>
        /// CreateTelegramSwitchingEEPs
        /// </summary>
        public static EnOceanRadioTelegram CreateTelegramSwitching(string eepRorg, string address, bool isOn, int channel = 0)
        {
            // Text that is null, empty or unrecognised falls back to RPS. The channel is cast to a
            // byte before being widened back to int, so 257 arrives as 1.
            return CreateTelegramSwitching(ConvertEEPRorgStringToEnum(eepRorg), address, isOn, (byte)channel);
        }
        public static EnOceanRadioTelegram CreateTelegramSwitching(EEPRorg eepRorg, string address, bool isOn, int channel = 0 )
        {
            switch (eepRorg)
            {
                case EEPRorg.EEPRorg_4BS:
                    // On maps to full level 0xFF and off to 0, with ramp 0, which per the dimming
                    // code below disables ramping.
                    return EnOceanSTM4ByteSensor.CreateTransmitDimmingTelegram(address, isOn ? 0xFF : 0, 0x00);
                case EEPRorg.EEPRorg_VLD:
                    return EnOceanVLDSwitchDimmerTelegram.CreateSwitchingTelegram(address, isOn, channel);
                case EEPRorg.EEPRorg_RPS:
                // RPS and any value not listed send a rocker press, with isOn choosing the rocker
                // side.
                default:
                    return EnOceanSwitchModule.CreateTransmitPTMSwitchTelegramPress(address, isOn);
            }
        }

        /// <summary>
        /// CreateTelegramDimmingEEPs
        /// </summary>
        public static IList<EnOceanRadioTelegram> CreateTelegramDimming(string eepRorg, string address, int dimValue, int speed)
        {
            // Unlike switching, unrecognised or empty text here falls back to 4BS rather than RPS.
            return CreateTelegramDimming(ConvertEEPRorgStringToEnum(eepRorg, EEPRorg.EEPRorg_4BS), address, dimValue, speed);
        }
        public static IList<EnOceanRadioTelegram> CreateTelegramDimming(EEPRorg eepRorg, string address, int dimValue, int speed)
        {
            // A list is returned because the VLD path can need two telegrams sent in order.
            List<EnOceanRadioTelegram> tels = new List<EnOceanRadioTelegram>();
            int rampTime = 0;
            switch (eepRorg)
            {
                case EEPRorg.EEPRorg_VLD:
                    // Below 250 the speed is sent first as a timer telegram, then a dimming
                    // telegram with the flag set; at 250 or more a single dimming telegram goes
                    // out with the flag cleared.
                    if (speed < 250)
                    {
                        tels.Add(EnOceanVLDSwitchDimmerTelegram.CreateSetTimer1(address, speed));
                        tels.Add(EnOceanVLDSwitchDimmerTelegram.CreateDimmingTelegram(address, dimValue, true));
                    }
                    else
                        tels.Add(EnOceanVLDSwitchDimmerTelegram.CreateDimmingTelegram(address, dimValue, false));
                    break;

                case EEPRorg.EEPRorg_4BS:
                default:
                    // Speed above 250 gives ramp 0; otherwise the ramp grows as speed falls and is
                    // truncated toward zero. Speed 250 gives 1, speed 125 gives (125/250)*127+1 =
                    // 64.5, hence 64, and speed 0 gives 128.
                    if (speed > 250)
                        rampTime = 0;
                    else
                        rampTime = (int)((((250.0 - speed)) / 250.0) * 127.0 + 1.0);
                    tels.Add(EnOceanSTM4ByteSensor.CreateTransmitDimmingTelegram(address, dimValue, rampTime)); // valid ranges 1-127 but it turned out that 0 can be used too and disables ramping
                    break;
            }            
            return tels;
        }

        /// <summary>
        /// ConvertEEPRorgStringToEnum
        /// </summary>
        public static EEPRorg ConvertEEPRorgStringToEnum( string s, EEPRorg defaulType = EEPRorg.EEPRorg_RPS)
        {
            // Null, empty or unrecognised text returns the caller's default. Matching is
            // case-insensitive through ToUpper, so "vld" selects VLD.
            EEPRorg eepRorg = defaulType;
            if (string.IsNullOrEmpty(s))
                return eepRorg;
            
            switch (s.ToUpper())
            {
                case "RPS":
                {
                    return EEPRorg.EEPRorg_RPS;
                }
                case "4BS":
                {
                    return EEPRorg.EEPRorg_4BS;
                }
                case "VLD":
                {
                    return EEPRorg.EEPRorg_VLD;
                }
            }

            return eepRorg;
        }
        /// <summary>
        /// CreateTeachInTelegramSwitching
        /// </summary>
        public static EnOceanRadioTelegram CreateTeachInTelegramSwitching(string address, string eepTeachIn, string eepFunc = null, string eepType = null)
        {
            // Only when both codes are empty do the private overload's defaults apply, here func
            // 0x01 and type 0x01. If just one is given, the other fails TryParse and becomes 0;
            // func "A5" with type null yields 0xA5 and 0. Text with a "0x" prefix does not parse
            // as HexNumber, so it also yields 0.
            if (string.IsNullOrEmpty(eepFunc) && string.IsNullOrEmpty(eepType))
            {
                return CreateTeachInTelegramSwitching(address, ConvertTeachInTypeStringToEnum(eepTeachIn));
            }
            byte eepFuncByte, eepTypeByte;
            byte.TryParse(eepFunc, NumberStyles.HexNumber, CultureInfo.InvariantCulture.NumberFormat, out eepFuncByte);
            byte.TryParse(eepType, NumberStyles.HexNumber, CultureInfo.InvariantCulture.NumberFormat, out eepTypeByte);
            return CreateTeachInTelegramSwitching(address, ConvertTeachInTypeStringToEnum(eepTeachIn), eepFuncByte, eepTypeByte);
        }
        /// <summary>
        /// Func and type matter only on the UTE branch. Every other kind, RPS included, sends the
        /// same rocker press as switching off.
        /// </summary>
        private static EnOceanRadioTelegram CreateTeachInTelegramSwitching(String address, EEPTeachIn eepTeachIn, byte eepFunc = 0x01, byte eepType = 0x01)
        {
            switch (eepTeachIn)
            {
                case EEPTeachIn.EEPTeachIn_4BSVariation1:
                {
                    return (EnOceanRadioTelegram)EnOceanSTM4ByteSensor.CreateTeachinTelegramVariation1(address);
                }
                case EEPTeachIn.EEPTeachIn_UTE:
                 {
                    return (EnOceanRadioTelegram)EnOceanUTETelegram.CreateTeachIn(address, eepFunc, eepType); 
                }
                default:
                    return EnOceanSwitchModule.CreateTransmitPTMSwitchTelegramPress(address, false);
            }
        }
        /// <summary>
        /// CreateTeachInTelegramDimming
        /// </summary>
        public static EnOceanRadioTelegram CreateTeachInTelegramDimming(string address, string teachInType, string eepFunc = null, string eepType = null)
        {
            // The teach-in kind defaults to 4BS_38_08_02 here. The private overload's defaults,
            // func 0x01 and type 0x03, apply only when both codes are empty.
            if (string.IsNullOrEmpty(eepFunc) && string.IsNullOrEmpty(eepType))
            {
                return CreateTeachInTelegramDimming(address, ConvertTeachInTypeStringToEnum(teachInType, EEPTeachIn.EEPTeachIn_4BS_38_08_02));
            }
            byte eepFuncByte, eepTypeByte;
            byte.TryParse(eepFunc,	NumberStyles.HexNumber, CultureInfo.InvariantCulture.NumberFormat, out eepFuncByte);
            byte.TryParse(eepType, NumberStyles.HexNumber, CultureInfo.InvariantCulture.NumberFormat, out eepTypeByte);
            return CreateTeachInTelegramDimming(address, ConvertTeachInTypeStringToEnum(teachInType, EEPTeachIn.EEPTeachIn_4BS_38_08_02), eepFuncByte, eepTypeByte);
        }
        /// <summary>
        /// RPS sends a rocker press, UTE a UTE teach-in with the given func and type, and
        /// Variation1 an all-zero 4BS telegram. 4BS_38_08_02 and every unlisted kind send the
        /// dimmer learn telegram.
        /// </summary>
        private static EnOceanRadioTelegram CreateTeachInTelegramDimming(String address, EEPTeachIn eepTeachIn, byte eepFunc = 0x01, byte eepType = 0x03)
        {
            switch (eepTeachIn)
            {
                case EEPTeachIn.EEPTeachIn_RPS:
                    return EnOceanSwitchModule.CreateTransmitPTMSwitchTelegramPress(address, false);

                case EEPTeachIn.EEPTeachIn_4BS_38_08_02:
                    return EnOceanSTM4ByteSensor.CreateTransmitDimmerLearnTelegram(address);

                case EEPTeachIn.EEPTeachIn_UTE:
                    return EnOceanUTETelegram.CreateTeachIn(address, eepFunc, eepType);
                   
                case EEPTeachIn.EEPTeachIn_4BSVariation1:
                    return EnOceanSTM4ByteSensor.CreateTeachinTelegramVariation1(address);
                   
                default:
                    return EnOceanSTM4ByteSensor.CreateTransmitDimmerLearnTelegram(address);
            }
        }

        /// <summary>
        /// CreateTeachInTelegramShutter
        /// </summary>
        public static EnOceanRadioTelegram CreateTeachInTelegramShutter(string address, string teachInType, string eepFunc = null, string eepType = null)
        {
            // Shutters default to the UTE teach-in. When both codes are empty, the private
            // overload's func 0x05 and type 0x00 are used.
            if (string.IsNullOrEmpty(eepFunc) && string.IsNullOrEmpty(eepType))
            {
                return CreateTeachInTelegramShutter(address, ConvertTeachInTypeStringToEnum(teachInType, EEPTeachIn.EEPTeachIn_UTE));
            }
            byte eepFuncByte, eepTypeByte;
            byte.TryParse(eepFunc, NumberStyles.HexNumber, CultureInfo.InvariantCulture.NumberFormat, out eepFuncByte);
            byte.TryParse(eepType, NumberStyles.HexNumber, CultureInfo.InvariantCulture.NumberFormat, out eepTypeByte);
            return CreateTeachInTelegramShutter(address, ConvertTeachInTypeStringToEnum(teachInType, EEPTeachIn.EEPTeachIn_UTE), eepFuncByte, eepTypeByte);
        }
        /// <summary>
        /// Variation1 and the default branch build the same all-zero 4BS telegram, so only UTE
        /// produces something different.
        /// </summary>
        private static EnOceanRadioTelegram CreateTeachInTelegramShutter(String address, EEPTeachIn eepTeachIn, byte eepFunc = 0x05, byte eepType = 0x00)
        {
            switch (eepTeachIn)
            {
                case EEPTeachIn.EEPTeachIn_4BSVariation1:
                    return (EnOceanRadioTelegram)EnOceanSTM4ByteSensor.CreateTeachinTelegramVariation1(address);

                case EEPTeachIn.EEPTeachIn_UTE:
                    return (EnOceanRadioTelegram)EnOceanUTETelegram.CreateTeachIn(address, eepFunc, eepType);
                    
                default:
                    return (EnOceanRadioTelegram)EnOceanSTM4ByteSensor.CreateTeachinTelegramVariation1(address);
            }
        }

        /// <summary>
        /// ConvertTeachInTypeStringToEnum
        /// </summary>
        public static EEPTeachIn ConvertTeachInTypeStringToEnum( string s, EEPTeachIn defaultType = EEPTeachIn.EEPTeachIn_RPS)
        {
            // Same fallback pattern as ConvertEEPRorgStringToEnum: null, empty or unknown text
            // returns defaultType, and matching is case-insensitive.
            EEPTeachIn eepTeachIn = defaultType;
            
            if (string.IsNullOrEmpty(s))
                return eepTeachIn;


            switch (s.ToUpper())
            {
                case "RPS":
                {
                        return EEPTeachIn.EEPTeachIn_RPS;
                    }
                case "1BS":
                {
                    return EEPTeachIn.EEPTeachIn_1BS;
                }
                case "4BS_38_08_01":
                {
                    return EEPTeachIn.EEPTeachIn_4BS_38_08_01;
                }
                case "4BS_38_08_02":
                {
                    return EEPTeachIn.EEPTeachIn_4BS_38_08_02;
                }
                // Four spellings map to each variation, so "var1" and "4BSVariation1" give the
                // same result.
                case "4BSVARIATION1":
                case "4BSVAR1":
                case "VARIATION1":
                case "VAR1":
                {
                    return EEPTeachIn.EEPTeachIn_4BSVariation1;
                }
                case "4BSVARIATION2":
                case "4BSVAR2":
                case "VARIATION2":
                case "VAR2":
                {
                    return EEPTeachIn.EEPTeachIn_4BSVariation2;
                }
                case "4BSVARIATION3":
                case "4BSVAR3":
                case "VARIATION3":
                case "VAR3":
                {
                    return EEPTeachIn.EEPTeachIn_4BSVariation3;
                }
                case "UTE":				
				{
					return EEPTeachIn.EEPTeachIn_UTE;
				}
            }

            return eepTeachIn;
        }
    }
}
