namespace SMS3ASuiteLib
{
    using System.Runtime.InteropServices;

    // Declarations of the SMS3A suite type library, as far as its classes and eHomeServer (192)
    // use them: the CoClass interfaces, the picture type of IGraphicalMS and the
    // managed events of the ISMSReceiveNotify connection point.

    /// <summary>
    /// CoClass interface of the SMS adapter.
    /// </summary>
    [ComImport]
    [Guid("3369A2C4-E58F-11D1-B1FC-006097838405")]
    [CoClass(typeof(SMS_SuiteAdapterClass))]
    public interface SMS_SuiteAdapter : ISMSSend, ISMSReceiveNotify_Event
    {
    }

    /// <summary>
    /// CoClass interface of a short message.
    /// </summary>
    [ComImport]
    [Guid("3369A2C5-E58F-11D1-B1FC-006097838405")]
    [CoClass(typeof(ShortMessageClass))]
    public interface ShortMessage : IShortMessage
    {
    }

    /// <summary>
    /// A graphical message (picture) of IGraphicalMS; its members are not used anywhere.
    /// </summary>
    public interface GMSPicture
    {
    }

    /// <summary>
    /// Managed events of the ISMSReceiveNotify connection point.
    /// </summary>
    [ComVisible(false)]
    [ComEventInterface(typeof(ISMSReceiveNotify), typeof(ISMSReceiveNotify_EventProvider))]
    public interface ISMSReceiveNotify_Event
    {
        event ISMSReceiveNotify_ShortMsgReceivedEventHandler ShortMsgReceived;

        event ISMSReceiveNotify_SMSMemoryFullEventHandler SMSMemoryFull;

        event ISMSReceiveNotify_ShortMsgSentEventHandler ShortMsgSent;
    }

    /// <summary>
    /// The events of the adapter; the runtime supplies them from the connection point, like its
    /// extern methods.
    /// </summary>
    public partial class SMS_SuiteAdapterClass
    {
        public virtual extern event ISMSReceiveNotify_ShortMsgReceivedEventHandler ShortMsgReceived;

        public virtual extern event ISMSReceiveNotify_SMSMemoryFullEventHandler SMSMemoryFull;

        public virtual extern event ISMSReceiveNotify_ShortMsgSentEventHandler ShortMsgSent;
    }

    /// <summary>
    /// The interface events of the provider, over its add_/remove_ methods.
    /// </summary>
    internal sealed partial class ISMSReceiveNotify_EventProvider
    {
        event ISMSReceiveNotify_ShortMsgReceivedEventHandler ISMSReceiveNotify_Event.ShortMsgReceived
        {
            add { add_ShortMsgReceived(value); }
            remove { remove_ShortMsgReceived(value); }
        }

        event ISMSReceiveNotify_SMSMemoryFullEventHandler ISMSReceiveNotify_Event.SMSMemoryFull
        {
            add { add_SMSMemoryFull(value); }
            remove { remove_SMSMemoryFull(value); }
        }

        event ISMSReceiveNotify_ShortMsgSentEventHandler ISMSReceiveNotify_Event.ShortMsgSent
        {
            add { add_ShortMsgSent(value); }
            remove { remove_ShortMsgSent(value); }
        }
    }
}
