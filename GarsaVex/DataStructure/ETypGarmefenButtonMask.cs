/*
 * Buttons A–H take bits 0–7, so one byte can mark any subset of the eight buttons.
 */
using System;

namespace GarsaVex.DataStructure
{
    [Flags]
    public enum ETypGarmefenButtonMask : byte
    {
        None = 0,
        ButtonA = 1 << 0,
        ButtonB = 1 << 1,
        ButtonC = 1 << 2,
        ButtonD = 1 << 3,
        ButtonE = 1 << 4,
        ButtonF = 1 << 5,
        ButtonG = 1 << 6,
        ButtonH = 1 << 7
    }
}
