/*
 * Abstract base for a datapoint type: subclasses supply the numbers, value range, unit and byte
 * length and convert between values and EibData, while the base offers range and length checks.
 */
using System;

namespace EibDevice.DPT;

public abstract class DptBase
{
    public abstract int DptMainNumber { get; }

    public abstract int DptSubNumber { get; }
    
    public abstract object MinValue { get; }
    
    public abstract object MaxValue { get; }

    public abstract string Unit { get; }

    public abstract string ValueTypeName { get; }
    
    public abstract int Resolution { get; }

    // number of bytes for data
    public abstract int DateLength { get; }

    public abstract object FromRawData(Helper.EibData rawData, ValueType? type = null);

    public abstract Helper.EibData ToRawData(object data);

    protected bool TestMinMax(object value)
    {
        // Compares through dynamic, so the types are bound at run time; a value without a matching
        // <= operator throws then, not at compile time.
        return (dynamic)MinValue <= (dynamic)value && (dynamic)value <= (dynamic)MaxValue;
    }

    protected bool TestBytesArray(byte[] value)
    {
        if (DateLength == -1)
            throw new EibDptException("[TestBytesArray] DateLength has to be defined: " + ToString());

        if (value == null || value.Length != DateLength)
            return false;

        if (value.Length != DateLength)
            return false;

        return true;
    }

    public override string ToString()
    {
        return $"DPT{DptMainNumber}.{DptSubNumber} ({ValueTypeName})";
    }
}
