using System.Security.Cryptography;
using System.Text;

namespace HouseBaseData.Helper
{
    /// <summary>
    /// Hashes used to tell whether stored content changed.
    /// </summary>
    public static class Encryption
    {
        /// <summary>
        /// SHA-256 of the UTF-8 bytes of the text, as lower-case hex.
        /// </summary>
        public static string Sha256(string text)
        {
            return Sha256(Encoding.UTF8.GetBytes(text ?? string.Empty));
        }

        /// <summary>
        /// SHA-256 of the bytes, as lower-case hex.
        /// </summary>
        public static string Sha256(byte[] data)
        {
            using (var sha = SHA256.Create())
            {
                var hash = sha.ComputeHash(data);
                var result = new StringBuilder(hash.Length * 2);
                foreach (var b in hash)
                    result.Append(b.ToString("x2"));
                return result.ToString();
            }
        }
    }
}
