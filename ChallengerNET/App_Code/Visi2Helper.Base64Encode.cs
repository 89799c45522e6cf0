using System;
using System.Text;

public partial class Visi2Helper
{
    /// <summary>
    /// The text's UTF-8 bytes in base64 (the other way of Base64Decode), as the media tiles carry file names and search patterns.
    /// </summary>
    public static string Base64Encode(string value)
    {
        return Convert.ToBase64String(Encoding.UTF8.GetBytes(value ?? string.Empty));
    }
}
