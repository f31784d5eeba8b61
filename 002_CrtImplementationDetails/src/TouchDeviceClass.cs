/*
 * Reads serial port details by reflection on the held Type: GetPortName passes an index to its
 * static GetComPortDeviceInstancePath, and GetPortNumber passes a managed copy of a native string
 * to GetComPortNo. Both return a fallback value when no Type is held.
 */
using System;
using System.Reflection;
using System.Runtime.InteropServices;

internal class TouchDeviceClass: IDisposable
{
	private Assembly assembly;

	private Type type;

	[return: MarshalAs(UnmanagedType.U1)]
    private unsafe bool checkFile(sbyte* fname)
	{
		return Module1.CheckFile(fname);
	}

	private void Cleanup()
	{
	}

	public string GetPortName(int no)
	{
		object[] arguments;
		MethodInfo method;
		if (this.type == null)
		{
			return string.Empty;
		}
		method = this.type.GetMethod("GetComPortDeviceInstancePath");
		arguments = new object[1];
		arguments[0] = no;
		return (string)method.Invoke(null, arguments);
	}

	public unsafe int GetPortNumber(sbyte* DeviceInstancePath)
	{
		object[] arguments;
		MethodInfo method;
		string str;
		// A non-null DeviceInstancePath is read up to its terminating zero here, before the null
		// check, even when the method then returns -1.
		str = new string(DeviceInstancePath);
		// Like GetPortName, this checks the type for null first and returns -1 when the
		// component is not loaded.
		if (this.type == null)
		{
			return -1;
		}
		method = this.type.GetMethod("GetComPortNo");
		arguments = new object[1];
		arguments[0] = str;
		return (int)method.Invoke(null, arguments);
	}

	protected virtual void Dispose([MarshalAs(UnmanagedType.U1)] bool disposing)
	{
	}

	public void Dispose()
	{
		this.Dispose(true);
		GC.SuppressFinalize(this);
	}
}
