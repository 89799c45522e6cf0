using System;
using System.Text;

namespace HouseBaseData.Helper
{
    /// <summary>
    /// Random codes, e.g. the shopping code of a product placed on a map. Written from its caller
    /// (ShowMap's plan-and-buy mode); it stands nowhere else.
    /// </summary>
    public static class RandomGenerator
    {
        // 28 signs without the ones easily taken for others (0/O, 1/I/L, 5/S, Q).
        private const string Base28 = "2346789ABCDEFGHJKMNPRTUVWXYZ";

        private static readonly Random Random = new Random();

        /// <summary>
        /// A code of the given length in the 28 signs.
        /// </summary>
        public static string GenerateBase28(int length)
        {
            var code = new StringBuilder(length);
            lock (Random)
            {
                for (var i = 0; i < length; i++)
                {
                    code.Append(Base28[Random.Next(Base28.Length)]);
                }
            }
            return code.ToString();
        }
    }
}
