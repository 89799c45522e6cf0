using System;
using System.Runtime.InteropServices;

/// <summary>
/// Plays a serial device for a panel: a pseudo-terminal whose device end (PortName) the panel
/// opens as its serial port, while the test reads and writes the other end. Mono's SerialPort.Open
/// sets DTR/RTS through modem-line calls that a pseudo-terminal lacks; here Mono's set_signal is
/// answered by a function that returns no error (abs of the descriptor), as a real port's lines do.
/// </summary>
public sealed class PlayedSerialDevice : IDisposable
{
    [StructLayout(LayoutKind.Sequential)]
    private struct PollFd
    {
        public int Fd;
        public short Events;
        public short REvents;
    }

    [DllImport("__Internal")]
    private static extern void mono_dllmap_insert(IntPtr image, string dll, string func, string tdll, string tfunc);

    [DllImport("libc")]
    private static extern int posix_openpt(int flags);

    [DllImport("libc")]
    private static extern int grantpt(int fd);

    [DllImport("libc")]
    private static extern int unlockpt(int fd);

    [DllImport("libc")]
    private static extern IntPtr ptsname(int fd);

    [DllImport("libc")]
    private static extern IntPtr read(int fd, byte[] buffer, IntPtr count);

    [DllImport("libc")]
    private static extern IntPtr write(int fd, byte[] buffer, IntPtr count);

    [DllImport("libc")]
    private static extern int poll(PollFd[] fds, uint count, int timeout);

    [DllImport("libc")]
    private static extern int close(int fd);

    private const int O_RDWR = 2;
    private const int O_NOCTTY = 0x100;
    private const short POLLIN = 1;

    private readonly int _Master;

    static PlayedSerialDevice()
    {
        // Mono takes the library of the first entry naming the DLL and the function of the entry
        // naming the function; entries inserted later come first.
        mono_dllmap_insert(IntPtr.Zero, "MonoPosixHelper", "set_signal", "libMonoPosixHelper.so", "abs");
        mono_dllmap_insert(IntPtr.Zero, "MonoPosixHelper", null, "libMonoPosixHelper.so", null);
    }

    public PlayedSerialDevice()
    {
        _Master = posix_openpt(O_RDWR | O_NOCTTY);
        grantpt(_Master);
        unlockpt(_Master);
        PortName = Marshal.PtrToStringAnsi(ptsname(_Master));
    }

    public string PortName { get; private set; }

    /// <summary>
    /// The bytes the panel has sent since the last call; none while nothing waits.
    /// </summary>
    public byte[] Read()
    {
        byte[] buffer = new byte[256];
        PollFd[] fds = { new PollFd { Fd = _Master, Events = POLLIN } };
        int length = poll(fds, 1, 0) > 0 ? (int)read(_Master, buffer, (IntPtr)buffer.Length) : 0;
        Array.Resize(ref buffer, Math.Max(length, 0));
        return buffer;
    }

    public void Write(byte[] bytes)
    {
        write(_Master, bytes, (IntPtr)bytes.Length);
    }

    public void Dispose()
    {
        close(_Master);
    }
}
