// Stands for the SMS3A mobile-phone SMS suite (COM), which can't be had here. eHomeServer's Nokia
// gateway (192) only creates its adapter and keeps it; nothing of it is called, so it has no members.
namespace SMS3ASuiteLib
{
    public interface SMS_SuiteAdapter
    {
    }

    public class SMS_SuiteAdapterClass : SMS_SuiteAdapter
    {
    }
}
