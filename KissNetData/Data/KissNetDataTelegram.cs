namespace KissNetData.Data
{
    /// <summary>
    /// A telegram that belongs to the transfer of a file to a device: <c>filename</c>. The
    /// telegrams of one file form a sub-queue, dropped as a whole when the device answers that the
    /// update failed.
    /// </summary>
    public class KissNetDataTelegram : KissNetTelegram
    {
        internal KissNetDataTelegram(string addressFrom, string addressTo, string[] p)
            : base(addressFrom, addressTo)
        {
            TelegramText.Expect(p, 1);
            Filename = p[0];
        }

        public string Filename { get; }

        protected override string[] Params
        {
            get { return new[] { Filename }; }
        }
    }
}
