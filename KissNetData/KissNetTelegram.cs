using System;
using System.Linq;

namespace KissNetData
{
    /// <summary>
    /// One KissNet telegram, as text: <c>sender;target;type;parameters…</c>, one line ending in CR.
    /// The type is the class name without "KissNet" (e.g. CommandRelaisSet). A telegram of a type
    /// this library does not know stays a plain KissNetTelegram and keeps its parameters as they
    /// came, so it can be passed on.
    /// </summary>
    public class KissNetTelegram
    {
        private readonly string _type;
        private readonly string[] _params;
        private string _originalRawDataWithoutCr;

        /// <summary>
        /// For the typed telegrams, whose parameters come from their properties.
        /// </summary>
        protected KissNetTelegram(string addressFrom, string addressTo)
        {
            AddressFrom = addressFrom;
            AddressTo = addressTo;
        }

        /// <summary>
        /// Reads a telegram from its text as a plain telegram, whatever its type.
        /// </summary>
        /// <exception cref="FormatException">The text is no telegram.</exception>
        public KissNetTelegram(string data)
        {
            string[] fields = Split(data);
            AddressFrom = fields[0];
            AddressTo = fields[1];
            _type = fields[2];
            _params = fields.Skip(3).ToArray();
            _originalRawDataWithoutCr = WithoutCr(data);
        }

        public string AddressFrom { get; set; }

        public string AddressTo { get; set; }

        /// <summary>
        /// Set by the receiver: true keeps the telegram in the incoming queue for whoever else
        /// handles it.
        /// </summary>
        public bool WriteToQueueIn { get; set; }

        /// <summary>
        /// The telegram as text, without the closing CR, built from the current values.
        /// </summary>
        public string DataWithoutCr
        {
            get { return TelegramText.Join(new[] { AddressFrom, AddressTo, TelegramType }.Concat(Params)); }
        }

        /// <summary>
        /// The text the telegram was read from, without the closing CR; for a telegram built here,
        /// its text.
        /// </summary>
        public string OriginalRawDataWithoutCr
        {
            get { return _originalRawDataWithoutCr ?? DataWithoutCr; }
            internal set { _originalRawDataWithoutCr = value; }
        }

        /// <summary>
        /// The parameters after the type, as text.
        /// </summary>
        public string ParamsAsString
        {
            get { return TelegramText.Join(Params); }
        }

        protected virtual string TelegramType
        {
            get { return _type ?? GetType().Name.Substring("KissNet".Length); }
        }

        protected virtual string[] Params
        {
            get { return _params; }
        }

        public override string ToString()
        {
            return DataWithoutCr;
        }

        /// <summary>
        /// Splits a telegram's text into its fields: at least sender, target and type, none of
        /// them empty.
        /// </summary>
        internal static string[] Split(string data)
        {
            if (data == null)
            {
                throw new ArgumentNullException(nameof(data));
            }
            string[] fields = TelegramText.Split(data);
            if (fields.Length < 3 || fields.Take(3).Any(string.IsNullOrEmpty))
            {
                throw new FormatException("A telegram needs sender, target and type: " + data);
            }
            return fields;
        }

        internal static string WithoutCr(string data)
        {
            return data.EndsWith("\r") ? data.Substring(0, data.Length - 1) : data;
        }
    }
}
