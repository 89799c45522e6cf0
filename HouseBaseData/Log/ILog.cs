/*
 * Declares a one-method contract for passing action text to a log.
 */
namespace HouseBaseData.Log
{
    public interface ILog
    {
        void LogAction(string logText);
    }
}
