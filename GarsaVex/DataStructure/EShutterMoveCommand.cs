/*
 * Byte values for shutter move states: 0 and 1 are plain, 10–13 carry lock handling, and 20–22
 * repeat the lock states with the FromServer marking.
 */
namespace GarsaVex.DataStructure
{
    #region Kommando in der Byte-Struktur des Telegramms mit ETypTelegram.DiEventFromOblerio

    public enum EShutterMoveCommand : byte
    {
        NonMoving = 0b00000000,
        Moving = 0b00000001,
        MovingAndLock = 0b00001010,
        NonMovingUnLock = 0b00001011,
        MovingUnLock = 0b00001100,
        MovingRestoreUnLock = 0b00001101,
        MovingAndLockFromServer = 0b00010100,
        NonMovingUnLockFromServer = 0b00010101,
        MovingUnLockFromServer = 0b00010110,
        Unbekannt = 0b11111111
    }

    #endregion
}
