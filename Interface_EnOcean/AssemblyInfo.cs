[assembly: System.Reflection.AssemblyVersion("6.8.6586.6017")]
