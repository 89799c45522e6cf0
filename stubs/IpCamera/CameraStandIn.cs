// Stand-in for a camera's video service (the program that serves a camera's latest picture on the port its
// node names in StreamingPort; the site's ~/_Library/Cam.ashx fetches it from http://localhost:<port>).
// It answers every request on 127.0.0.1:<port> with one still JPEG picture.
using System;
using System.Drawing;
using System.Drawing.Imaging;
using System.IO;
using System.Net;
using System.Net.Sockets;
using System.Text;
using System.Threading;

namespace IpCamera
{
    public sealed class CameraStandIn : IDisposable
    {
        private readonly TcpListener _listener;
        private readonly byte[] _picture;

        /// <summary>Serves the picture (JPEG bytes) on 127.0.0.1; port 0 takes a free port.</summary>
        public CameraStandIn(int port, byte[] picture)
        {
            _picture = picture;
            _listener = new TcpListener(IPAddress.Loopback, port);
            _listener.Start();
            new Thread(Serve) { IsBackground = true }.Start();
        }

        public int Port
        {
            get { return ((IPEndPoint)_listener.LocalEndpoint).Port; }
        }

        /// <summary>A plain picture of the given size and colour, as JPEG.</summary>
        public static byte[] Picture(int width, int height, Color color)
        {
            using (var bitmap = new Bitmap(width, height))
            using (var graphics = Graphics.FromImage(bitmap))
            using (var stream = new MemoryStream())
            {
                graphics.Clear(color);
                bitmap.Save(stream, ImageFormat.Jpeg);
                return stream.ToArray();
            }
        }

        private void Serve()
        {
            while (true)
            {
                TcpClient client;
                try
                {
                    client = _listener.AcceptTcpClient();
                }
                catch (Exception)
                {
                    return;
                }
                using (client)
                using (NetworkStream stream = client.GetStream())
                {
                    var reader = new StreamReader(stream, Encoding.ASCII);
                    string line;
                    while (!string.IsNullOrEmpty(line = reader.ReadLine()))
                    {
                    }
                    byte[] head = Encoding.ASCII.GetBytes("HTTP/1.0 200 OK\r\nContent-Type: image/jpeg\r\nContent-Length: " +
                        _picture.Length + "\r\nConnection: close\r\n\r\n");
                    stream.Write(head, 0, head.Length);
                    stream.Write(_picture, 0, _picture.Length);
                }
            }
        }

        public void Dispose()
        {
            _listener.Stop();
        }
    }
}
