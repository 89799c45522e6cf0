using System;
using System.IO;

/// <summary>
/// The kind of an inbox message: the local inbox it lies in (Alert, Warning, Info, Message) or
/// the archive.
/// </summary>
public enum MessageType
{
    Alert,
    Warning,
    Info,
    Message,
    Deleted,
    Archived
}

/// <summary>
/// One message of a local inbox (Controls/Messageing/Chanels/Local/In/InBox/&lt;type&gt;): the
/// text file holds the message; a file "&lt;name&gt;.att.txt" beside it names an attachment (first
/// line: its path, second line: its description).
/// </summary>
public class MessageEntry
{
    public MessageEntry(string fullpath, string type)
    {
        Fullpath = fullpath;
        Box = type;
        File = Path.GetFileNameWithoutExtension(fullpath);
        MessageType messageType;
        MessageType = type == "Archive" ? MessageType.Archived : (Enum.TryParse(type, true, out messageType) ? messageType : MessageType.Message);
        Message = System.IO.File.ReadAllText(fullpath);
        Time = System.IO.File.GetLastWriteTime(fullpath).ToString(HouseBaseData.GlobalParameters.DefaultDateTimeFormat);
        string attachment = Path.Combine(Path.GetDirectoryName(fullpath), File + ".att.txt");
        if (System.IO.File.Exists(attachment))
        {
            string[] lines = System.IO.File.ReadAllLines(attachment);
            AttachmentFullpath = lines.Length > 0 ? lines[0].Trim() : string.Empty;
            AttachmentDesc = lines.Length > 1 ? lines[1] : Path.GetFileName(AttachmentFullpath);
        }
    }

    public string Fullpath { get; private set; }
    public string Box { get; private set; }
    public string File { get; private set; }
    public string Time { get; private set; }
    public string Message { get; private set; }
    public MessageType MessageType { get; private set; }
    public string AttachmentFullpath { get; private set; }
    public string AttachmentDesc { get; private set; }
}
