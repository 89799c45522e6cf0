using System.Linq;

namespace GarsaVex.DataStructure
{
    public abstract class OblerioData
    {
        public abstract byte[] ToByteArray();

        public override string ToString()
        {
            // Builds the whole telegram from ToByteArray as decimal bytes joined by "-". For
            // example, bytes 1, 2, 255 give "1-2-255".
            return string.Join("-", ToByteArray().Select(b => b.ToString()));
        }

        /// <summary>
        /// Konvertieren der Byteliste in eine lesbare Anzeige
        /// </summary>
        /// <param name="bytes">Telegramm-Bytes.</param>
        /// <returns>String mit lesbarer Bytedarstellung</returns>
        public static string BytesToString(byte[] bytes)
        {
            return string.Join("-", bytes.Select(b => b.ToString()));
        }
    }
}
