namespace LanriBex
{
    using System.Runtime.InteropServices;

    // Declarations of the LanriBex type library, as far as its own classes use them: the CoClass
    // interface of the adapter, the managed events and the sink of the IShortMsgNotify connection
    // point, the folder interface, and the item and cell-broadcast types named in signatures. The
    // cell-broadcast enums' values are unknown: declared empty.

    /// <summary>
    /// CoClass interface of the SMS adapter.
    /// </summary>
    [ComImport]
    [Guid("9B2E91AD-4478-4F35-AC27-D075E712C935")]
    [CoClass(typeof(ShortMsgAdapterClass))]
    public interface ShortMsgAdapter : IMessage, IShortMsgNotify_Event
    {
    }

    /// <summary>
    /// Folder functions of the adapter.
    /// </summary>
    public interface IFolder
    {
        void WriteFolder([In, MarshalAs(UnmanagedType.Interface)] ShortMsgFolderItem pShortMsgFolderItem);

        void DeleteFolder([In] byte FolderID);

        void ReadFolders([In, Out, MarshalAs(UnmanagedType.Struct)] ref object FolderID, [In, Out, MarshalAs(UnmanagedType.Struct)] ref object FolderName);
    }

    /// <summary>
    /// A folder of the phone's message memory.
    /// </summary>
    public interface ShortMsgFolderItem
    {
    }

    /// <summary>
    /// A short message passed with MessageReceived.
    /// </summary>
    public interface ShortMessageItem
    {
    }

    /// <summary>
    /// A cell-broadcast message passed with CBMessageReceived.
    /// </summary>
    public interface CBMessageItem
    {
    }

    /// <summary>
    /// GSM parameters of the phone, implemented by ShortMsgParametersItemClass.
    /// </summary>
    public interface IGSMParameters
    {
    }

    /// <summary>
    /// CoClass interface of a parameter set.
    /// </summary>
    public interface ShortMsgParametersItem
    {
    }

    public enum CBRoutingCommand
    {
    }

    public enum CBRoutingMode
    {
    }

    public enum CBSubjectListType
    {
    }

    /// <summary>
    /// Managed events of the IShortMsgNotify connection point.
    /// </summary>
    [ComVisible(false)]
    [ComEventInterface(typeof(IShortMsgNotify), typeof(IShortMsgNotify_EventProvider))]
    public interface IShortMsgNotify_Event
    {
        event IShortMsgNotify_SMSMemoryFullEventHandler SMSMemoryFull;

        event IShortMsgNotify_SMSDeletedEventHandler SMSDeleted;

        event IShortMsgNotify_CBMessageReceivedEventHandler CBMessageReceived;

        event IShortMsgNotify_CellInfoDisplayChangedEventHandler CellInfoDisplayChanged;

        event IShortMsgNotify_MessageReceivedEventHandler MessageReceived;
    }

    /// <summary>
    /// One sink per attached handler; forwards the adapter's call to the delegate set on it.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class IShortMsgNotify_SinkHelper : IShortMsgNotify
    {
        public IShortMsgNotify_SMSMemoryFullEventHandler m_SMSMemoryFullDelegate;
        public IShortMsgNotify_SMSDeletedEventHandler m_SMSDeletedDelegate;
        public IShortMsgNotify_CBMessageReceivedEventHandler m_CBMessageReceivedDelegate;
        public IShortMsgNotify_CellInfoDisplayChangedEventHandler m_CellInfoDisplayChangedDelegate;
        public IShortMsgNotify_MessageReceivedEventHandler m_MessageReceivedDelegate;
        public int m_dwCookie;

        public void SMSMemoryFull()
        {
            if (m_SMSMemoryFullDelegate != null)
            {
                m_SMSMemoryFullDelegate();
            }
        }

        public void SMSDeleted(ShortMessageMemory SMSMemory, byte FolderID, short Location)
        {
            if (m_SMSDeletedDelegate != null)
            {
                m_SMSDeletedDelegate(SMSMemory, FolderID, Location);
            }
        }

        public void CBMessageReceived(ref CBMessageItem ppIGSMCellBroadcast)
        {
            if (m_CBMessageReceivedDelegate != null)
            {
                m_CBMessageReceivedDelegate(ref ppIGSMCellBroadcast);
            }
        }

        public void CellInfoDisplayChanged(bool CellInfoDisplayStatus)
        {
            if (m_CellInfoDisplayChangedDelegate != null)
            {
                m_CellInfoDisplayChangedDelegate(CellInfoDisplayStatus);
            }
        }

        public void MessageReceived(ShortMessageMemory SMSMemory, byte FolderID, short Location, ShortMessageItem pIShortMessageItem)
        {
            if (m_MessageReceivedDelegate != null)
            {
                m_MessageReceivedDelegate(SMSMemory, FolderID, Location, pIShortMessageItem);
            }
        }
    }

    /// <summary>
    /// The events of the adapter; the runtime supplies them from the connection point, like its
    /// extern methods.
    /// </summary>
    public partial class ShortMsgAdapterClass
    {
        public virtual extern event IShortMsgNotify_SMSMemoryFullEventHandler SMSMemoryFull;

        public virtual extern event IShortMsgNotify_SMSDeletedEventHandler SMSDeleted;

        public virtual extern event IShortMsgNotify_CBMessageReceivedEventHandler CBMessageReceived;

        public virtual extern event IShortMsgNotify_CellInfoDisplayChangedEventHandler CellInfoDisplayChanged;

        public virtual extern event IShortMsgNotify_MessageReceivedEventHandler MessageReceived;
    }

    /// <summary>
    /// The interface events of the provider, over its add_/remove_ methods.
    /// </summary>
    internal sealed partial class IShortMsgNotify_EventProvider
    {
        event IShortMsgNotify_SMSMemoryFullEventHandler IShortMsgNotify_Event.SMSMemoryFull
        {
            add { add_SMSMemoryFull(value); }
            remove { remove_SMSMemoryFull(value); }
        }

        event IShortMsgNotify_SMSDeletedEventHandler IShortMsgNotify_Event.SMSDeleted
        {
            add { add_SMSDeleted(value); }
            remove { remove_SMSDeleted(value); }
        }

        event IShortMsgNotify_CBMessageReceivedEventHandler IShortMsgNotify_Event.CBMessageReceived
        {
            add { add_CBMessageReceived(value); }
            remove { remove_CBMessageReceived(value); }
        }

        event IShortMsgNotify_CellInfoDisplayChangedEventHandler IShortMsgNotify_Event.CellInfoDisplayChanged
        {
            add { add_CellInfoDisplayChanged(value); }
            remove { remove_CellInfoDisplayChanged(value); }
        }

        event IShortMsgNotify_MessageReceivedEventHandler IShortMsgNotify_Event.MessageReceived
        {
            add { add_MessageReceived(value); }
            remove { remove_MessageReceived(value); }
        }
    }
}
