/*
 * Helpers for one device family's configuration text and addresses. GarmefenDeviceData,
 * ConvertToString and ConvertFromString turn device lists into and out of a ';'-separated string
 * of ':'-separated fields. The prefix converters map IO kinds to short letter codes and back.
 * ParseHbAddress uses them together with CardsHelper to split a dotted address into card type, IO
 * kind and three numbers, each with a fallback. The remaining static methods are independent bit
 * and grid-position calculations.
 */
using System;
using System.Linq;
using GarsaVex.DataStructure;

namespace GarsaVex.Helper
{


    public class GarmefenHelper
    {
        /// <summary>
        /// One device entry in the text form address:type:sensor:button, for example
        /// "5:Switchxxx04:0:1".
        /// </summary>
        public class GarmefenDeviceData
        {
            public byte Address { get; set; }
            public ETypGarmefenDevice TypDevice { get; set; }
            public byte TypSensor { get; set; }
            public byte TypButton { get; set; }

            /// <summary>
            /// Used by TryParse as the minimum number of ':'-separated fields.
            /// </summary>
            public static byte ByteArraySize => 4;

            /// <summary>
            /// Always returns a non-null deviceData, even on failure, holding whatever fields were
            /// read before the first bad one; ConvertFromString depends on that.
            /// </summary>
            public static bool TryParse(string device, out GarmefenDeviceData deviceData)
            {
                var deviceDataParts = device.Split(':');
                deviceData = new GarmefenDeviceData();
                // The address is read before the field count is checked, so an entry like "7"
                // returns false with Address already set to 7.
                if (!Byte.TryParse(deviceDataParts[0], out var address)) { return false; }
                deviceData.Address = address;
                if (deviceDataParts.Length < ByteArraySize) { return false; }
                // The match is case-insensitive, so "switchxxx04" is accepted; Enum.TryParse also
                // accepts a numeric string.
                if (!Enum.TryParse(deviceDataParts[1], true, out ETypGarmefenDevice typDeviceAbsolut ))
                {
                    return false;
                }
                deviceData.TypDevice = typDeviceAbsolut;

                if (!byte.TryParse(deviceDataParts[2], out byte typSensor)) { return false; }
                deviceData.TypSensor = typSensor;

                if (!byte.TryParse(deviceDataParts[3], out byte typButton)) { return false; }
                deviceData.TypButton = typButton;

                return true;
            }
            public override string ToString()
            {
                return Address + ":" + TypDevice.ToString() + ":" + TypSensor.ToString() + ":" + TypButton.ToString();
            }
        }


        /// <summary>
        /// Umwandeln von GarmefenDeviceData (Array) im ConfigServer File in einen String
        /// </summary>
        /// <param name="devices"></param>
        /// <returns></returns>
        public static string ConvertToString(GarmefenDeviceData[] devices)
        {
            string sDevices = string.Empty;
            foreach (var device in devices)
            {
                // A null entry contributes just a ';', which keeps positions aligned with the
                // array.
                sDevices += device?.ToString() + ";";
            }
            // TrimEnd removes every trailing ';', so trailing null entries disappear from the
            // result.
            return sDevices.TrimEnd(';');
        }
        /// <summary>
        /// Umwandeln von String im ConfigServer File in GarmefenDeviceData (Array)
        /// </summary>
        /// <param name="devices"></param>
        /// <returns></returns>
        public static GarmefenDeviceData[] ConvertFromString(string devices)
        {
            var lstDevices = new System.Collections.Generic.List<GarmefenDeviceData>();

            // Null or empty input yields an empty array rather than one Unbekannt entry.
            if (string.IsNullOrEmpty(devices)) { return lstDevices.ToArray(); }

            var deviceDatas = devices.Split(';');
            foreach (var device in deviceDatas)
            {
                // Unparseable entries are kept with TypDevice set to Unbekannt, so the result has
                // one element per ';'-separated segment, in order.
                if (!GarmefenDeviceData.TryParse(device, out var deviceData))
                {
                    deviceData.TypDevice = ETypGarmefenDevice.Unbekannt;
                }
                lstDevices.Add(deviceData);
            }
            return lstDevices.ToArray();
        }






        /// <summary>
        /// Display text for the device type; any type other than the two switch variants gets the
        /// generic label.
        /// </summary>
        public static string ConvertETypGarmefenDeviceToString(ETypGarmefenDevice typGarmefenDevice)
        {
            switch (typGarmefenDevice)
            {
                case ETypGarmefenDevice.Switchxxx04:
                    return "MODB xxx04 Taster";
                case ETypGarmefenDevice.Switchxxx08:
                    return "MODB xxx08 Taster";
                default:
                    return "MODB unbekannte Taster";
            }
        }

        /// <summary>
        /// Zählt die gesetzen Bits und gibt sie zurück
        /// </summary>
        /// <param name="lValue"></param>
        /// <returns></returns>
        public static int GetSetBitCount(long lValue)
        {
            int iCount = 0;
            while (lValue != 0)
            {
                // Clears the lowest set bit, so the loop runs once per set bit. Example: 0b1011
                // goes to 1010, then 1000, then 0, and the method returns 3; -1 needs 64 rounds
                // and returns 64.
                lValue = lValue & (lValue - 1);
                iCount++;
            }
            return iCount;
        }
        /// <summary>
        /// Gibt die absolute Bitposition (ab 1) in bitMask des Bits zurück, welches in value relativ (ab 0) markiert ist. Bei Fehler 0
        /// 
        /// Beispiel:
        /// bitMask = 0b111011;
        /// value = 1; // zweite relative Bit
        /// GetSetAbsBitPos(value, bitMask)
        /// Ergebnis: 2 // zweite absolute Bit
        /// 
        /// Beispiel 2:
        /// bitMask = 0b111011;
        /// value = 0; // erste relative Bit
        /// GetSetAbsBitPos(value, bitMask)
        /// Ergebnis: 1 // erste absolute Bit
        /// 
        /// Besipiel 3:
        /// bitMask = 0b111011;
        /// value = 5; // gibt es gar nicht...
        /// GetSetAbsBitPos(value, bitMask)
        /// Ergebnis: 0
        /// </summary>
        /// <param name="value"></param>
        /// <param name="bitMask"></param>
        /// <returns></returns>
        public static int GetSetAbsBitPos(long value, long bitMask)
        {
            var x = 0;
            // Only bits 0 to 31 of bitMask are looked at. Trace with bitMask 0b111011 and value 2:
            // bits 0, 1 and 3 are the first three set bits, x reaches 3 at i = 3, and the result
            // is 4.
            for (var i = 0; i < 32; i++)
            {
                if ((bitMask & (1 << i)) != 0) x++;
                // The count is compared after every bit, set or not; value is counted from 0 while
                // the returned position is counted from 1.
                if (x == (value + 1)) { return i + 1; }
            }
            return 0;
        }

        /// <summary>
        /// For 1 to 8, odd numbers give column 0 and even numbers give column 1; any other value
        /// gives 0, the same as 1.
        /// </summary>
        public static int GetXPos(int value)
        {
            switch (value)
            {
                case 1: return 0;
                case 2: return 1;
                case 3: return 0;
                case 4: return 1;
                case 5: return 0;
                case 6: return 1;
                case 7: return 0;
                case 8: return 1;
                default: return 0;
            }
        }
        /// <summary>
        /// Together with GetXPos this lays out 1 to 8 row by row in two columns and four rows,
        /// giving (value - 1) / 2. So 1 and 2 are in row 0 and 7 and 8 are in row 3; other values
        /// land in row 0.
        /// </summary>
        public static int GetYPos(int value)
        {
            switch (value)
            {
                case 1: return 0;
                case 2: return 0;
                case 3: return 1;
                case 4: return 1;
                case 5: return 2;
                case 6: return 2;
                case 7: return 3;
                case 8: return 3;
                default: return 0;
            }
        }

        /// <summary>
        /// Alle Markenspezifischen Kürzel, für Ein-Ausgänge und Sensoren, zu EigenschaftsTyp-Kürzeln, umwandeln
        /// </summary>
        /// <param name="typGarmefenIo"></param>
        /// <returns></returns>
        public static string ConvertETypGarmefenIoToPrefixLetter(ETypGarmefenIO typGarmefenIo)
        {
            // The letters here must match ConvertPrefixLetterToETypGarmefenIo, or addresses no longer
            // round-trip.
            switch (typGarmefenIo)
            {
                case ETypGarmefenIO.SwitchInput:
                    return "T";
                case ETypGarmefenIO.SwitchOutput:
                    return "I";
                case ETypGarmefenIO.SensorTemp:
                    return "TEMP"; // Temperatur
                case ETypGarmefenIO.SensorHum:
                    return "HUM"; // Luftfeuchtigkeit
                case ETypGarmefenIO.SensorVolt:
                    return "VOLT"; // Betriebsspannung
                case ETypGarmefenIO.SwitchSetpoint:
                    return "SETPOINT";
                case ETypGarmefenIO.SensorVOC:
                    return "VOC"; // Luftqualität
                // Anything else becomes "U", which ConvertPrefixLetterToETypGarmefenIo does not
                // list and so reads back as Unbekannt.
                default:
                    return "U";
            }
        }

        /// <summary>
        /// EigenschaftsTyp-Kürzeln, für Ein-Ausgänge und Sensoren, zu den Markenspezifischen EigenschaftsTypene umwandeln
        /// </summary>
        /// <param name="prefixLetter"></param>
        /// <returns></returns>
        public static ETypGarmefenIO ConvertPrefixLetterToETypGarmefenIo(string prefixLetter)
        {
            if (string.IsNullOrWhiteSpace(prefixLetter)) { return ETypGarmefenIO.Unbekannt; }
            // Trimming and upper-casing let " temp " match the same case as "TEMP".
            prefixLetter = prefixLetter.Trim().ToUpper();

            switch (prefixLetter)
            {
                case "T": return ETypGarmefenIO.SwitchInput;
                case "I": return ETypGarmefenIO.SwitchOutput;
                case "TEMP": return ETypGarmefenIO.SensorTemp; // Temperatur
                case "HUM": return ETypGarmefenIO.SensorHum; // Luftfeuchtigkeit
                case "VOLT": return ETypGarmefenIO.SensorVolt; // Betriebsspannung
                case "SETPOINT": return ETypGarmefenIO.SwitchSetpoint;
                case "VOC": return ETypGarmefenIO.SensorVOC; // Luftqualität

                default:
                    return ETypGarmefenIO.Unbekannt;
            }
        }






        /// <summary>
        /// Hilfsklasse zum aufsplitten des altaVio-DBD Adresse
        /// </summary>
        public class ParseHbAddress
        {
            /// <summary>
            /// Filled from the dotted address parts in order: ETypKarte, ETypGarmefenIO,
            /// KopplerNetNumber, DeviceId and SubAddress.
            /// </summary>
            public ETypKarte ETypKarte { get; set; }
            public ETypGarmefenIO ETypGarmefenIO { get; set; }
            public byte KopplerNetNumber { get; set; }
            public byte DeviceId { get; set; }
            public byte SubAddress { get; set; }


            public ParseHbAddress(string altaVioAddress)
            {
                var altaVioAddressParts = altaVioAddress.Split('.');
                if (altaVioAddressParts.Length < 1) { ETypKarte = ETypKarte.Unbekannt; }
                else { ETypKarte = CardsHelper.ConvertPrefixLetterToETypKarte(altaVioAddressParts[0]); }

                if (altaVioAddressParts.Length < 2) { ETypGarmefenIO = ETypGarmefenIO.Unbekannt; }
                else { ETypGarmefenIO = ConvertPrefixLetterToETypGarmefenIo(altaVioAddressParts[1]); }

                // A missing, non-numeric or out-of-range part falls back to 15, the highest
                // accepted value. Example: "x.T.3.42" gives SwitchInput, KopplerNetNumber 3,
                // DeviceId 42 and SubAddress 15, since the fifth part is missing; a third part of
                // "20" would also give 15.
                if (altaVioAddressParts.Length < 3 || !byte.TryParse(altaVioAddressParts[2], out var kopplerNetNumber) || kopplerNetNumber > 15) { KopplerNetNumber = 15; }
                else { KopplerNetNumber = kopplerNetNumber; }

                // DeviceId falls back to 255 when the part is missing or is not a byte; values
                // above 255 already fail byte.TryParse.
                if (altaVioAddressParts.Length < 4 || !byte.TryParse(altaVioAddressParts[3], out var deviceId) || deviceId > 255) { DeviceId = 255; }
                else { DeviceId = deviceId; }

                if (altaVioAddressParts.Length < 5 || !byte.TryParse(altaVioAddressParts[4], out var subAddress) || subAddress > 15) { SubAddress = 15; }
                else { SubAddress = subAddress; }
            }
        }


    }
}
