using System;
using Microsoft.Win32;

namespace InterfacesAndClasses2
{
    public static class RegistryHelper
    {
        /// <summary>
        /// The product's own key under HKEY_LOCAL_MACHINE, holding the application keys.
        /// </summary>
        private const string ApplicationKeyPath = @"SOFTWARE\HOMEbase";

        /// <summary>
        /// HKEY_LOCAL_MACHINE in the 64-bit view on a 64-bit system, so a 32-bit program reaches the
        /// same keys as Windows itself (e.g. the power settings).
        /// </summary>
        public static RegistryKey GetRegistryKeyHKLM()
        {
            return RegistryKey.OpenBaseKey(RegistryHive.LocalMachine,
                Environment.Is64BitOperatingSystem ? RegistryView.Registry64 : RegistryView.Default);
        }

        /// <summary>
        /// The application key's value, or an empty string when it was never set.
        /// </summary>
        public static string GetApplicationKey(string name)
        {
            using (RegistryKey key = GetRegistryKeyHKLM().OpenSubKey(ApplicationKeyPath))
            {
                return key?.GetValue(name) as string ?? string.Empty;
            }
        }

        public static void SetApplicationKey(string name, string value)
        {
            using (RegistryKey key = GetRegistryKeyHKLM().CreateSubKey(ApplicationKeyPath))
            {
                key.SetValue(name, value);
            }
        }
    }
}
