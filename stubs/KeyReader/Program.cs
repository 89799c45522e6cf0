// Stand-in for the key readers' interface: `mono KeyReader.exe <HouseBase root> [token data]` gives each token a
// reader of that data root is asked to enroll the token data (default 04A1B2C3) until it is stopped. See
// KeyReaderStandIn.cs.
using System;
using System.Threading;

namespace KeyReader
{
    internal static class Program
    {
        private static void Main(string[] args)
        {
            using (new KeyReaderStandIn(args[0], args.Length > 1 ? args[1] : "04A1B2C3"))
            {
                Console.WriteLine("Key reader stand-in on " + args[0]);
                Thread.Sleep(Timeout.Infinite);
            }
        }
    }
}
