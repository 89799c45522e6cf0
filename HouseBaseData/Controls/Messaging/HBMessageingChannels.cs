using System.IO;

namespace HouseBaseData.Controls.Messaging
{
    /// <summary>
    /// The local channel (the inboxes the messaging page shows) with the programs run for each
    /// kind of message.
    /// </summary>
    public class HBMessageingLocal : HBNode
    {
        public HBMessageingLocal() : base(Path.Combine(HouseBaseRoot, "Controls", "Messageing", "Chanels", "Local"))
        {
        }

        public string Description
        {
            get { return ReadText("Description"); }
            set { WriteText("Description", value); }
        }

        public string PrgAlert
        {
            get { return ReadText("PrgAlert"); }
            set { WriteText("PrgAlert", value); }
        }

        public string PrgWarning
        {
            get { return ReadText("PrgWarning"); }
            set { WriteText("PrgWarning", value); }
        }

        public string PrgInfo
        {
            get { return ReadText("PrgInfo"); }
            set { WriteText("PrgInfo", value); }
        }

        public string PrgMessage
        {
            get { return ReadText("PrgMessage"); }
            set { WriteText("PrgMessage", value); }
        }
    }

    /// <summary>
    /// The SMS channel and the program that sends its messages.
    /// </summary>
    public class HBMessageingSms : HBNode
    {
        public HBMessageingSms() : base(Path.Combine(HouseBaseRoot, "Controls", "Messageing", "Chanels", "SMS"))
        {
        }

        public string Description
        {
            get { return ReadText("Description"); }
            set { WriteText("Description", value); }
        }

        public string Prg
        {
            get { return ReadText("Prg"); }
            set { WriteText("Prg", value); }
        }
    }

    /// <summary>
    /// The mail channel; mails to send wait in its outgoing queue.
    /// </summary>
    public class HBMessageingMail : HBNode
    {
        public HBMessageingMail() : base(Path.Combine(HouseBaseRoot, "Controls", "Messageing", "Chanels", "Mail"))
        {
        }

        public HBNode OutgoingQueue
        {
            get { return GetSubNode("Out"); }
        }
    }
}
