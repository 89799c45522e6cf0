/*
 * Defines one immutable event-argument class per kind of device change: key state, proximity,
 * motion, temperature, humidity, CO2, an input state, brightness and display status. Each one
 * pairs its reading with the IP address of the device that reported it. Each constructor copies
 * its arguments into readonly fields, so a handler cannot alter an instance after it is raised.
 * The temperature, humidity, CO2 and input classes also take a byte flag, and their constructors
 * turn that flag into a bool.
 */
using System;
using System.Net;

namespace BradeTix
{
    /// <summary>
    /// Reports a key's new state together with which position it belongs to, so one device address
    /// can report several keys.
    /// </summary>
    public class KeyStateChangedEventArgs : EventArgs
    {
        /// <summary>
        /// The three fields are set only in the constructor.
        /// </summary>
        public readonly eKeyState KeyState;
        public readonly IPAddress IpAddress;
        public readonly ePositionId KeyId;

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public KeyStateChangedEventArgs(IPAddress ipAddress, eKeyState keyState, ePositionId keyId)
        {
            KeyState = keyState;
            IpAddress = ipAddress;
            KeyId = keyId;
        }
    }

    /// <summary>
    /// Proximity and motion events carry only the status enum and the source address, with no
    /// validity flag.
    /// </summary>
    public class ProximityChangedEventArgs : EventArgs
    {
        public readonly IPAddress IpAddress;
        public readonly eProximityStatus ProxStatus;

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public ProximityChangedEventArgs(IPAddress ipAddress, eProximityStatus proxStatus)
        {
            ProxStatus = proxStatus;
            IpAddress = ipAddress;
        }
    }

    public class MotionChangedEventArgs : EventArgs
    {
        public readonly IPAddress IpAddress;
        public readonly eMotionStatus MotionStatus;

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public MotionChangedEventArgs(IPAddress ipAddress, eMotionStatus motionStatus)
        {
            MotionStatus = motionStatus;
            IpAddress = ipAddress;
        }
    }

    public class TemperatureChangedEventArgs : EventArgs
    {
        public readonly float Temperature;
        public readonly bool Valid;
        public readonly IPAddress IpAddress;

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public TemperatureChangedEventArgs(IPAddress ipAddress, byte valid, float temperature)
        {
            // Only the exact byte value 1 counts as valid; for example, 0, 2 and 255 all give
            // Valid false.
            if (valid == 1)
            {
                Valid = true;
            }
            else
            {
                Valid = false;
            }
            // The reading is stored whether or not it is valid, so a consumer should test Valid
            // before trusting Temperature.
            Temperature = temperature;
            IpAddress = ipAddress;
        }
    }

    public class HumidityChangedEventArgs : EventArgs
    {
        public readonly float Humidity;
        public readonly bool Valid;
        public readonly IPAddress IpAddress;

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public HumidityChangedEventArgs(IPAddress ipAddress, byte valid, float humidity)
        {
            // Same rule as the temperature flag: only byte 1 sets Valid, and any other value
            // clears it.
            if (valid == 1)
            {
                Valid = true;
            }
            else
            {
                Valid = false;
            }
            // Humidity is kept even when Valid is false.
            Humidity = humidity;
            IpAddress = ipAddress;
        }
    }

    public class CO2ChangedEventArgs : EventArgs
    {
        /// <summary>
        /// Unlike temperature and humidity, the CO2 reading is an integer rather than a float.
        /// </summary>
        public readonly int CO2;
        public readonly bool Valid;
        public readonly IPAddress IpAddress;

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public CO2ChangedEventArgs(IPAddress ipAddress, byte valid, int co2)
        {
            // Only byte 1 marks the CO2 reading as valid; any other value gives false while CO2 is
            // still stored.
            if (valid == 1)
            {
                Valid = true;
            }
            else
            {
                Valid = false;
            }
            CO2 = co2;
            IpAddress = ipAddress;
        }
    }

    /// <summary>
    /// Pairs an input state with a validity flag, using the same byte-to-bool rule as the sensor
    /// readings.
    /// </summary>
    public class I2CIN2ChangedEventArgs : EventArgs
    {
        public readonly bool Valid;
        public readonly eInputState InputState;
        public readonly IPAddress IpAddress;

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public I2CIN2ChangedEventArgs(IPAddress ipAddress, byte valid, eInputState inputState)
        {
            // For example, valid 1 with any input state gives Valid true, while valid 0 keeps
            // InputState but marks it invalid.
            if (valid == 1)
            {
                Valid = true;
            }
            else
            {
                Valid = false;
            }
            InputState = inputState;
            IpAddress = ipAddress;
        }
    }

    /// <summary>
    /// Brightness is reported as an enum level with no validity flag, unlike the numeric sensor
    /// readings.
    /// </summary>
    public class LightSensorChangedEventArgs : EventArgs
    {
        public readonly eBrightness Brightness;
        public readonly IPAddress IpAddress;

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public LightSensorChangedEventArgs(IPAddress ipAddress, eBrightness brightness)
        {
            Brightness = brightness;
            IpAddress = ipAddress;
        }
    }

    /// <summary>
    /// Display events carry only the status and the reporting address.
    /// </summary>
    public class DisplayChangedEventArgs : EventArgs
    {
        public readonly eDisplayStatus DisplayStatus;
        public readonly IPAddress IpAddress;

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public DisplayChangedEventArgs(IPAddress ipAddress, eDisplayStatus displayStatus)
        {
            DisplayStatus = displayStatus;
            IpAddress = ipAddress;
        }
    }
}
