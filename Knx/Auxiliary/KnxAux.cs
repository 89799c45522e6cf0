/*
 * Maps the operating system reported by Environment.OSVersion onto a fixed list of legacy Windows
 * releases. Two small helpers sit beside it: a check for the oldest releases and a formatter for
 * network endpoints. Anything the mapping does not recognise comes back as WindowsUnk.
 */
using System;

namespace Knx.Auxiliary
{
	public class KnxAux
	{
		public enum WindowsVersion
		{
			WindowsUnk = -1,
			Windows95,
			Windows98,
			Windows98SE,
			WindowsME,
			WindowsNT3,
			WindowsNT4,
			Windows2000,
			WindowsXP
		}

		public KnxAux()
		{
		}
		public static WindowsVersion GetWindowsVersion()
		{
			// Stays WindowsUnk unless a case below matches, so other platforms and unlisted
			// version numbers fall through to it.
			WindowsVersion ExitCode = WindowsVersion.WindowsUnk;
			OperatingSystem osInfo = System.Environment.OSVersion;

			switch(osInfo.Platform) 
			{
				// win9x
				case System.PlatformID.Win32Windows:
					// The 9x family is told apart by minor version 0, 10 or 90; any other minor
					// value leaves WindowsUnk.
					switch(osInfo.Version.Minor) 
					{
						case 0:
							ExitCode = WindowsVersion.Windows95; 
							break;
						case 10:
							int nOsRevision = osInfo.Version.Revision;
							if (nOsRevision.ToString() == "2222A")
							{
								ExitCode = WindowsVersion.Windows98SE;
								break;
							}

							ExitCode = WindowsVersion.Windows98; 
							break;
						case 90:
							ExitCode = WindowsVersion.WindowsME;
							break;
					}
					break;        
				// nt
				case System.PlatformID.Win32NT:
					switch(osInfo.Version.Major) 
					{
						case 3:                        
							ExitCode = WindowsVersion.WindowsNT3; 
							break;
						case 4:
							ExitCode = WindowsVersion.WindowsNT4;
							break;
						// Version 5.0 gives Windows2000, and every other 5.x, such as 5.1 or 5.2,
						// gives WindowsXP; majors other than 3, 4 and 5 stay WindowsUnk.
						case 5:
							if(osInfo.Version.Minor == 0)
							{
								ExitCode = WindowsVersion.Windows2000;
							}
							else
							{
								ExitCode = WindowsVersion.WindowsXP;
							}
							break;              
					}
					break;    
			}    

			return ExitCode;
		}
		
		/// <summary>
		/// True only for Windows95, WindowsNT3 and WindowsNT4; every other result, WindowsUnk
		/// included, gives false.
		/// </summary>
		public static bool Is95NT()
		{
			bool ExitCode = false;
			WindowsVersion osinfo = KnxAux.GetWindowsVersion();

			switch(osinfo)
			{
				case WindowsVersion.Windows95:
				case WindowsVersion.WindowsNT3:
				case WindowsVersion.WindowsNT4:
					ExitCode = true;					
					break;                    
			}

			return ExitCode;
		}
		public static string GetEndpointString(System.Net.IPEndPoint endpoint)
		{
			return endpoint.Address.ToString() + ":" + endpoint.Port.ToString();
		}
	}
}
