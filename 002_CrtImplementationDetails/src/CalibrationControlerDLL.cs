/*
 * Forwards a touch-device count query by reflection to the static GetTouchDeviceCountCLR method on
 * the held Type, and returns -1 when no Type is held; Dispose follows the usual disposable
 * pattern.
 */
using System;
using System.Reflection;
using System.Runtime.InteropServices;

internal class CalibrationControlerDLL: IDisposable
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

public int GetTouchDeviceCountCLR()
	{
		if (this.type == null)
		{
			return -1;
		}
		return (int)this.type.GetMethod("GetTouchDeviceCountCLR").Invoke(null, null);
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
