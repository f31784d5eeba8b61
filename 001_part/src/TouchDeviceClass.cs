/*
 * Looks up COM port details through static methods of a type held by reflection. GetPortName maps
 * a port number to a device instance path, and GetPortNumber maps a path back to a number. When no
 * type is held, they return an empty string and -1.
 */
using System;
using System.Reflection;


internal class TouchDeviceClass : IDisposable
{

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
    public string GetPortName(int no)
    {
        if (type == null)
        {
            return string.Empty;
        }

        object ret;
        object[] ParamArray;

        ParamArray = new object[1];
        ParamArray[0] = no;

        var m  = type.GetMethod("GetComPortDeviceInstancePath");
        ret = m.Invoke(null, ParamArray);
        // A null result from the invoked method is returned as null, not as an empty string.
        return (string)ret;
    }
    unsafe public int GetPortNumber(sbyte* DeviceInstancePath)
    {
        object ret;
        object[] ParamArray;
        // The string is built before the type check, so the pointer is read even when -1 is
        // returned.
        var s = new string(DeviceInstancePath);

        // Without the library, -1 is the failure value.
        if (type == null)
        {
            return -1;
        }

        var m = type.GetMethod("GetComPortNo");
        ParamArray = new object[1];
        ParamArray[0] = s;
        ret = m.Invoke(null, ParamArray);
        return (int)ret;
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
