// Stand-in for the SydaRio program; the remoting client accepts an executable whose product name
// contains "SydaRio" and whose product version is at least 1.10.0.8.
using System.Reflection;

[assembly: AssemblyTitle("SydaRio (stand-in)")]
[assembly: AssemblyProduct("SydaRio")]
[assembly: AssemblyVersion("1.10.0.8")]
[assembly: AssemblyFileVersion("1.10.0.8")]
