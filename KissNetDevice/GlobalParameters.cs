/*
 * Holds one public, writable static string that any code in the program can read or replace.
 */
namespace KissNetDevice
{
    public static class GlobalParameters
    {
        public static string CloudAddress = "ALTAVIOCLOUD";
    }
}
