using System;

namespace HouseBaseData.Helper.SunHelper
{
    /// <summary>
    /// Position of the sun for a place and time.
    /// </summary>
    public static class SunPosition
    {
        /// <summary>
        /// Elevation of the sun above the horizon in degrees (negative below it) at the given local
        /// time, latitude and longitude (degrees, north and east positive). Uses the NOAA solar
        /// position equations, without refraction.
        /// </summary>
        public static double CalculateSunAngle(DateTime dateTime, double latitude, double longitude)
        {
            DateTime utc = dateTime.Kind == DateTimeKind.Utc ? dateTime : dateTime.ToUniversalTime();

            // Julian century since J2000.0
            double julianDay = utc.ToOADate() + 2415018.5;
            double t = (julianDay - 2451545.0) / 36525.0;

            double meanLongitude = Normalize(280.46646 + t * (36000.76983 + t * 0.0003032));
            double meanAnomaly = 357.52911 + t * (35999.05029 - 0.0001537 * t);
            double eccentricity = 0.016708634 - t * (0.000042037 + 0.0000001267 * t);
            double m = ToRadians(meanAnomaly);
            double center = Math.Sin(m) * (1.914602 - t * (0.004817 + 0.000014 * t))
                            + Math.Sin(2 * m) * (0.019993 - 0.000101 * t)
                            + Math.Sin(3 * m) * 0.000289;
            double trueLongitude = meanLongitude + center;
            double omega = 125.04 - 1934.136 * t;
            double apparentLongitude = trueLongitude - 0.00569 - 0.00478 * Math.Sin(ToRadians(omega));
            double meanObliquity = 23.0 + (26.0 + (21.448 - t * (46.815 + t * (0.00059 - t * 0.001813))) / 60.0) / 60.0;
            double obliquity = meanObliquity + 0.00256 * Math.Cos(ToRadians(omega));
            double declination = Math.Asin(Math.Sin(ToRadians(obliquity)) * Math.Sin(ToRadians(apparentLongitude)));

            double y = Math.Pow(Math.Tan(ToRadians(obliquity / 2)), 2);
            double l0 = ToRadians(meanLongitude);
            double equationOfTime = 4 * ToDegrees(y * Math.Sin(2 * l0) - 2 * eccentricity * Math.Sin(m)
                                                  + 4 * eccentricity * y * Math.Sin(m) * Math.Cos(2 * l0)
                                                  - 0.5 * y * y * Math.Sin(4 * l0) - 1.25 * eccentricity * eccentricity * Math.Sin(2 * m));

            double minutesUtc = utc.TimeOfDay.TotalMinutes;
            double trueSolarTime = (minutesUtc + equationOfTime + 4 * longitude) % 1440;
            if (trueSolarTime < 0) trueSolarTime += 1440;
            double hourAngle = trueSolarTime / 4 - 180;

            double lat = ToRadians(latitude);
            double cosZenith = Math.Sin(lat) * Math.Sin(declination)
                               + Math.Cos(lat) * Math.Cos(declination) * Math.Cos(ToRadians(hourAngle));
            cosZenith = Math.Max(-1.0, Math.Min(1.0, cosZenith));
            return 90.0 - ToDegrees(Math.Acos(cosZenith));
        }

        private static double Normalize(double degrees)
        {
            degrees %= 360;
            return degrees < 0 ? degrees + 360 : degrees;
        }

        private static double ToRadians(double degrees)
        {
            return degrees * Math.PI / 180.0;
        }

        private static double ToDegrees(double radians)
        {
            return radians * 180.0 / Math.PI;
        }
    }
}
