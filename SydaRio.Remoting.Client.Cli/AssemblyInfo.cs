using System.Runtime.CompilerServices;

[assembly: InternalsVisibleTo("SydaRio.Remoting.Client.Cli.Tests")]
