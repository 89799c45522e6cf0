/*
 * Chooses which IKnxConnection implementation to use from three inputs: the operating system
 * version, whether an older runtime installer file exists on disk, and flags stored under a
 * HouseBaseNode at the given path. CreateConnection may also write a connection-type value into
 * that store on first use, so calling it can have a side effect.
 */
using System;
using HouseBaseData;
using System.IO;


namespace Interface_EIB_Connection
{
    public class KnxConnectionFactory
    {
        public static IKnxConnection CreateConnection(String houseBasePath)
        {
            HouseBaseData.HouseBaseNode folder = new HouseBaseData.HouseBaseNode(houseBasePath);
            // Writes the type only when none is stored yet, "2" if the old runtime file exists and
            // "1" otherwise; an existing value is never overwritten.
            if (SupportsFalconEts5 && !folder.ExistsText("KNXConnectionType"))
            {
                folder.WriteText("KNXConnectionType", IsOldFalconRuntimeInstalled ? "2" : "1");
            }

            //use Ets5 connection only when Ets5 is installed and activated, or when Ets5 is installed and old runtime (Falcon5 installation) is missing
            if (folder.ExistsText("Ets5Installation") && folder.ReadBooleanText("Ets5Installation", false)
                || SupportsFalconEts5 && !IsOldFalconRuntimeInstalled)
            {
                // && binds tighter than ||, so either a true Ets5Installation flag, or OS support
                // without the old runtime, selects this class; every other case gets
                // KnxInteropConnection.
                return new KnxEts5Connection();
            }
            else
            {
                return new KnxInteropConnection();
            }
        }

        public static Boolean SupportsFalconEts5
        {
            get
            {
                // Returns false only for OS versions 5.2, 6.0 and 6.1 build 7600; any other
                // version, including later 6.1 builds, counts as supported.
                if (Environment.OSVersion.Version.Major == 5 && Environment.OSVersion.Version.Minor == 2) return false;
                if (Environment.OSVersion.Version.Major == 6 && Environment.OSVersion.Version.Minor == 0) return false;
                if (Environment.OSVersion.Version.Major == 6 && Environment.OSVersion.Version.Minor == 1 && Environment.OSVersion.Version.Build == 7600) return false;

                return true;
            }
        }
        
        public static String OldFalconRuntimeFilePath
        {
            get
            {
                return Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonProgramFilesX86), "KNX", "InstallURS", "Runtime.msi");
            }
        }
        
        public static Boolean IsOldFalconRuntimeInstalled
        {
            get
            {
                // Detection rests only on whether this one installer file exists under the 32-bit
                // common program files folder.
                return File.Exists(OldFalconRuntimeFilePath);
            }
        }

    }
}
