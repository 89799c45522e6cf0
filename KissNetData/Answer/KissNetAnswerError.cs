namespace KissNetData.Answer
{
    /// <summary>
    /// A device's error answer to a telegram the cloud sent: <c>code;text</c>, with HTTP-like codes
    /// (404 not found, 410 obsolete, 501 not implemented, 508 update failed).
    /// </summary>
    public class KissNetAnswerError : KissNetTelegram
    {
        internal KissNetAnswerError(string addressFrom, string addressTo, string[] p)
            : base(addressFrom, addressTo)
        {
            TelegramText.Expect(p, 2);
            Code = TelegramText.ParseInt(p[0]);
            Text = p[1];
        }

        public int Code { get; }

        public string Text { get; }

        protected override string[] Params
        {
            get { return new[] { TelegramText.Int(Code), Text }; }
        }
    }
}
