/*
 * Wraps static methods of a type held by reflection for touch device queries, and returns -1 when
 * no type is held. GetMouseMappingCLR passes a managed string and an 8-byte array to the invoked
 * method, then copies that array back through the caller's native pointer.
 */
using System;
using System.Reflection;


internal class CalibrationControlerDLL : IDisposable
{

    const string exGetTouchDeviceCountName = "GetTouchDeviceCountCLR";
    const string exGetMouseMappingName = "GetMouseMappingCLR";

    unsafe private bool checkFile(sbyte* fname)
    {
        return Module1.CheckFile(fname);
    }

    Assembly assembly;
    Type type;
    void check_dll_file()
    {
        return;
    }
    public int GetTouchDeviceCountCLR()
    {
        if (type == null)
        {
            return -1;
        }

        object ret;
        // Invoke with a null target calls a static method with no arguments, and the boxed result
        // is unboxed to int.
        ret = type.GetMethod(exGetTouchDeviceCountName).Invoke(null, null);
        return (int)ret;
    }
    unsafe public int GetMouseMappingCLR(sbyte* monitorSymbol, byte* mouseMap)
    {
        if (type == null)
        {
            return -1;
        }

        object ret;
        byte[] value;
        object[] ParamArray;

        // Reads the native characters up to the terminating null.
        string s = new string(monitorSymbol);
        value = new byte[8];
        ParamArray = new object[2];
        ParamArray[0] = s;
        ParamArray[1] = value;
        ret = type.GetMethod(exGetMouseMappingName).Invoke(null, ParamArray);

        // Any nonzero result returns -1 and leaves mouseMap untouched.
        if (0 != (int)ret)
        {
            return -1;
        }
        // The caller's buffer must hold at least 8 bytes.
        for (int i = 0; i < 8; i++)
        {
            *(mouseMap + i) = value[i];
        }
        return 0;
    }

    protected virtual void Dispose(bool disposing)
    {
    }

    #region IDisposable Members

    public void Dispose()
    {
        Dispose(true);
        GC.SuppressFinalize(this);
    }

    #endregion


}
