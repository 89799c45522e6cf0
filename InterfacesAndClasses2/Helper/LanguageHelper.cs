using System.Globalization;
using System.Text.RegularExpressions;

namespace InterfacesAndClasses2.Helper
{
    public static class LanguageHelper
    {
        /// <summary>
        /// Picks the part of a text tagged per language, e.g. "[!DE]Licht[!EN]Light", that belongs
        /// to the current UI language. A text with no part for that language has no mapping and
        /// gives null, so the caller keeps the text as it is.
        /// </summary>
        public static object MapLanguageText(string text)
        {
            if (text == null)
            {
                return null;
            }
            string language = CultureInfo.CurrentUICulture.TwoLetterISOLanguageName;
            foreach (Match match in Regex.Matches(text, @"\[!(\w\w)\]((?:(?!\[!).)*)", RegexOptions.Singleline))
            {
                if (string.Equals(match.Groups[1].Value, language, System.StringComparison.OrdinalIgnoreCase))
                {
                    return match.Groups[2].Value.Trim();
                }
            }
            return null;
        }
    }
}
