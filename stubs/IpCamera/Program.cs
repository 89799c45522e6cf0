// Stand-in for a camera's video service: `mono IpCamera.exe <port> [picture.jpg]` serves the picture (or a plain
// grey one) on 127.0.0.1:<port> until Enter is pressed. See CameraStandIn.cs.
using System;
using System.Drawing;
using System.IO;

namespace IpCamera
{
    internal static class Program
    {
        private static void Main(string[] args)
        {
            byte[] picture = args.Length > 1 ? File.ReadAllBytes(args[1]) : CameraStandIn.Picture(640, 480, Color.Gray);
            using (var camera = new CameraStandIn(int.Parse(args[0]), picture))
            {
                Console.WriteLine("Camera stand-in on 127.0.0.1:" + camera.Port);
                Console.ReadLine();
            }
        }
    }
}
