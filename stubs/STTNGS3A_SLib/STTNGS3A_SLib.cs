// Stands for the STTNGS3A phone settings and status suite (COM), which can't be had here. It holds
// the phone-information members eHomeServer's Nokia gateway (192) calls. The phone it reports on is
// the SMS stand-in's loopback phone (stubs/LanriBex), which is always there: its status is ATTACHED.
namespace STTNGS3A_SLib
{
    public interface PhoneInfo_Suite3
    {
        void get_DeviceStatus(out DevNotifyOpt pVal);

        void StartListeningPhoneInfoEvents();
    }

    public class PhoneInfo_Suite3Class : PhoneInfo_Suite3
    {
        public virtual void get_DeviceStatus(out DevNotifyOpt pVal)
        {
            pVal = DevNotifyOpt.ATTACHED;
        }

        /// <summary>
        /// The loopback phone sends no device or battery notifications.
        /// </summary>
        public virtual void StartListeningPhoneInfoEvents()
        {
        }
    }
}
