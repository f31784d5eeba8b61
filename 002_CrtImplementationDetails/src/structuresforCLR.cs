/*
 * Declares value types that mirror native structures and handles by size and alignment alone,
 * without exposing any of their fields to managed code. Each type sets its byte count through
 * StructLayout Size and holds one private field whose type fixes the alignment: short gives 2
 * bytes, int gives 4 and long gives 8. Union-shaped types use explicit layout with that field at
 * offset 0. Nested types are only declarations, not fields, so they never add to the size of the
 * type that contains them.
 */
using System.Runtime.InteropServices;
using System.Runtime.CompilerServices;

/// <summary>
/// 36 bytes aligned to 2 by the short field; 36 is 18 shorts. UnsafeValueType asks the runtime to
/// treat locals of this type as possible buffer overruns and add stack checks for them.
/// </summary>
[StructLayout(LayoutKind.Sequential, Size=36), NativeCppClass, UnsafeValueType]
internal struct CORRECTION
{
	private short alignment;
}

/// <summary>
/// 272 bytes aligned to 8; 272 is exactly 34 longs, so the declared Size is already a multiple of
/// the alignment.
/// </summary>
[StructLayout(LayoutKind.Sequential, Size=272), UnsafeValueType, NativeCppClass]
internal struct Device
{
	private long alignment;
}

/// <summary>
/// The handle-named types from here through HWND__ are each 4 bytes with int alignment.
/// </summary>
[StructLayout(LayoutKind.Sequential, Size=4), NativeCppClass]
internal struct HDC__
{
	private int alignment;
}

[StructLayout(LayoutKind.Sequential, Size=4), NativeCppClass]
internal struct HINSTANCE__
{
	private int alignment;
}

[StructLayout(LayoutKind.Sequential, Size=4), NativeCppClass]
internal struct HKEY__
{
	private int alignment;
}

[StructLayout(LayoutKind.Sequential, Size=4), NativeCppClass]
internal struct HWND__
{
	private int alignment;
}

/// <summary>
/// The interface-named types ICLRRuntimeHost, ICorRuntimeHost and IUnknown are each 8 bytes, the
/// size of one long.
/// </summary>
[StructLayout(LayoutKind.Sequential, Size=8), NativeCppClass]
internal struct ICLRRuntimeHost
{
	private long alignment;
}

[StructLayout(LayoutKind.Sequential, Size=8), NativeCppClass]
internal struct ICorRuntimeHost
{
	private long alignment;
}

[StructLayout(LayoutKind.Sequential, Size=8), NativeCppClass]
internal struct IUnknown
{
	private long alignment;
}

/// <summary>
/// 4 bytes with int alignment, like the handle-named types above.
/// </summary>
[StructLayout(LayoutKind.Sequential, Size=4), NativeCppClass]
internal struct PMSIHANDLE
{
	private int alignment;
}

/// <summary>
/// 16 bytes aligned to 8, two longs in size.
/// </summary>
[StructLayout(LayoutKind.Sequential, Size=16), NativeCppClass]
internal struct _CUSTOM_SYSTEM_EVENT_TRIGGER_CONFIG
{
	private long alignment;
}

[StructLayout(LayoutKind.Sequential, Size=16), UnsafeValueType, NativeCppClass]
internal struct _DEVICE_DATA_SET_RANGE
{
	private long alignment;
}

/// <summary>
/// 28 bytes is 7 ints, a multiple of 4 but not of 8, which fits the int field chosen for alignment;
/// the next type has the same size and field.
/// </summary>
[StructLayout(LayoutKind.Sequential, Size=28), NativeCppClass, UnsafeValueType]
internal struct _DEVICE_DSM_DEFINITION
{
	private int alignment;
}

[StructLayout(LayoutKind.Sequential, Size=28), UnsafeValueType, NativeCppClass]
internal struct _DEVICE_MANAGE_DATA_SET_ATTRIBUTES
{
	private int alignment;
}

/// <summary>
/// 36 bytes with int alignment, 9 ints in size.
/// </summary>
[StructLayout(LayoutKind.Sequential, Size=36), NativeCppClass, UnsafeValueType]
internal struct _DEVICE_MANAGE_DATA_SET_ATTRIBUTES_OUTPUT
{
	private int alignment;
}

/// <summary>
/// 32 bytes aligned to 8, four longs.
/// </summary>
[StructLayout(LayoutKind.Sequential, Size=32), UnsafeValueType, NativeCppClass]
internal struct _DEVPROPCOMPKEY
{
	private long alignment;
}

/// <summary>
/// 20 bytes with int alignment; 20 is 5 ints and would not be a multiple of an 8-byte alignment.
/// </summary>
[StructLayout(LayoutKind.Sequential, Size=20), NativeCppClass, UnsafeValueType]
internal struct _DEVPROPKEY
{
	private int alignment;
}

/// <summary>
/// 16 bytes aligned to 8; the four nested unions below are declarations only and take no space in
/// this struct.
/// </summary>
[StructLayout(LayoutKind.Sequential, Size=16), UnsafeValueType, NativeCppClass]
internal struct _EVENT_DATA_DESCRIPTOR
{
	private long alignment;

	/// <summary>
	/// Explicit layout with the field at offset 0 gives a 4-byte union; its nested 4-byte record,
	/// aligned to 2 by a short, is the same size.
	/// </summary>
	[StructLayout(LayoutKind.Explicit, Size=4), NativeCppClass]
	internal struct ReservedUnion1
	{
		[FieldOffset(0)]
		private int alignment;

		[StructLayout(LayoutKind.Sequential, Size=4), NativeCppClass]
		internal struct ReservedRecord1
		{
			private short alignment;
		}
	}

	/// <summary>
	/// Same 4-byte union and record shape as ReservedUnion1.
	/// </summary>
	[StructLayout(LayoutKind.Explicit, Size=4), NativeCppClass]
	internal struct ReservedUnion2
	{
		[FieldOffset(0)]
		private int alignment;

		[StructLayout(LayoutKind.Sequential, Size=4), NativeCppClass]
		internal struct ReservedRecord2
		{
			private short alignment;
		}
	}

	[StructLayout(LayoutKind.Explicit, Size=4), NativeCppClass]
	internal struct ReservedUnion3
	{
		[FieldOffset(0)]
		private int alignment;

		[StructLayout(LayoutKind.Sequential, Size=4), NativeCppClass]
		internal struct ReservedRecord3
		{
			private short alignment;
		}
	}

	[StructLayout(LayoutKind.Explicit, Size=4), NativeCppClass]
	internal struct ReservedUnion4
	{
		[FieldOffset(0)]
		private int alignment;

		[StructLayout(LayoutKind.Sequential, Size=4), NativeCppClass]
		internal struct ReservedRecord4
		{
			private short alignment;
		}
	}
}

/// <summary>
/// 16 bytes aligned to 8, the same size as the surrounding 16-byte types.
/// </summary>
[StructLayout(LayoutKind.Sequential, Size=16), NativeCppClass, UnsafeValueType]
internal struct _EVENT_DESCRIPTOR
{
	private long alignment;
}

[StructLayout(LayoutKind.Sequential, Size=16), NativeCppClass]
internal struct _EXCEPTION_POINTERS
{
	private long alignment;
}

/// <summary>
/// 16 bytes like the long-aligned types nearby, but aligned to only 4 by its int field; 16 is 4
/// ints.
/// </summary>
[StructLayout(LayoutKind.Sequential, Size=16), UnsafeValueType, NativeCppClass]
internal struct _GUID
{
	private int alignment;
}

/// <summary>
/// 8 bytes with int alignment, two ints in size.
/// </summary>
[StructLayout(LayoutKind.Sequential, Size=8), NativeCppClass]
internal struct _Mbstatet
{
	private int alignment;
}

/// <summary>
/// 32 bytes aligned to 8; the nested OffsetUnion is 8 bytes, and its OffsetRecord is 8 bytes made
/// of two int-aligned slots.
/// </summary>
[StructLayout(LayoutKind.Sequential, Size=32), NativeCppClass]
internal struct _OVERLAPPED
{
	private long alignment;

	[StructLayout(LayoutKind.Explicit, Size=8), NativeCppClass]
	internal struct OffsetUnion
	{
		[FieldOffset(0)]
		private long alignment;

		[StructLayout(LayoutKind.Sequential, Size=8), NativeCppClass]
		internal struct OffsetRecord
		{
			private int alignment;
		}
	}
}

[StructLayout(LayoutKind.Sequential, Size=24), NativeCppClass]
internal struct _SECURITY_ATTRIBUTES
{
	private long alignment;
}

/// <summary>
/// 112 bytes aligned to 8, 14 longs; the nested IconUnion is one 8-byte slot at offset 0.
/// </summary>
[StructLayout(LayoutKind.Sequential, Size=112), NativeCppClass]
internal struct _SHELLEXECUTEINFOW
{
	private long alignment;

	[StructLayout(LayoutKind.Explicit, Size=8), NativeCppClass]
	internal struct IconUnion
	{
		[FieldOffset(0)]
		private long alignment;
	}
}

[StructLayout(LayoutKind.Sequential, Size=32), UnsafeValueType, NativeCppClass]
internal struct _SP_DEVINFO_DATA
{
	private long alignment;
}

/// <summary>
/// 72 bytes aligned to 8, 9 longs.
/// </summary>
[StructLayout(LayoutKind.Sequential, Size=72), NativeCppClass]
internal struct _TP_CALLBACK_ENVIRON_V3
{
	private long alignment;
}

[StructLayout(LayoutKind.Sequential, Size=16), NativeCppClass]
internal struct __crt_locale_data_public
{
	private long alignment;
}

[StructLayout(LayoutKind.Sequential, Size=16), NativeCppClass]
internal struct __crt_locale_pointers
{
	private long alignment;
}

/// <summary>
/// Same 16-byte size and int alignment as _GUID.
/// </summary>
[StructLayout(LayoutKind.Sequential, Size=16), UnsafeValueType, NativeCppClass]
internal struct __s_GUID
{
	private int alignment;
}

[StructLayout(LayoutKind.Sequential, Size=8), NativeCppClass]
internal struct _iobuf
{
	private long alignment;
}

/// <summary>
/// 8 bytes as two ints, where _lldiv_t below doubles this to 16 bytes as two longs.
/// </summary>
[StructLayout(LayoutKind.Sequential, Size=8), NativeCppClass]
internal struct _ldiv_t
{
	private int alignment;
}

[StructLayout(LayoutKind.Sequential, Size=16), NativeCppClass, UnsafeValueType]
internal struct _lldiv_t
{
	private long alignment;
}

/// <summary>
/// 48 bytes aligned to 8, 6 longs; stat below has the same size and alignment.
/// </summary>
[StructLayout(LayoutKind.Sequential, Size=48), UnsafeValueType, NativeCppClass]
internal struct _stat64i32
{
	private long alignment;
}

[StructLayout(LayoutKind.Sequential, Size=8), NativeCppClass]
internal struct UnnamedRecord
{
	private long alignment;
}

[StructLayout(LayoutKind.Sequential, Size=48), UnsafeValueType, NativeCppClass]
internal struct stat
{
	private long alignment;
}

[StructLayout(LayoutKind.Sequential, Size=48), NativeCppClass]
internal struct tagMSG
{
	private long alignment;
}

/// <summary>
/// 24 bytes aligned to 8. Each VariantUnion below is a 24-byte explicit union holding a 24-byte
/// record, which in turn declares a 16-byte explicit union; all use long alignment.
/// </summary>
[StructLayout(LayoutKind.Sequential, Size=24), NativeCppClass]
internal struct tagPROPVARIANT
{
	private long alignment;

	[StructLayout(LayoutKind.Explicit, Size=24), UnsafeValueType, NativeCppClass]
	internal struct VariantUnion1
	{
		[FieldOffset(0)]
		private long alignment;
		[StructLayout(LayoutKind.Sequential, Size=24), NativeCppClass]
		internal struct VariantRecord1
		{
			private long alignment;
			[StructLayout(LayoutKind.Explicit, Size=16), NativeCppClass]
			internal struct VariantInnerUnion1
			{
				[FieldOffset(0)]
				private long alignment;
			}
		}
	}

	/// <summary>
	/// Same 24, 24 and 16 byte nesting as VariantUnion1; the unions from here through VariantUnion9
	/// repeat this shape.
	/// </summary>
	[StructLayout(LayoutKind.Explicit, Size=24), UnsafeValueType, NativeCppClass]
	internal struct VariantUnion2
	{
		[FieldOffset(0)]
		private long alignment;

		[StructLayout(LayoutKind.Sequential, Size=24), NativeCppClass]
		internal struct VariantRecord2
		{
			private long alignment;

			[StructLayout(LayoutKind.Explicit, Size=16), NativeCppClass]
			internal struct VariantInnerUnion2
			{
				[FieldOffset(0)]
				private long alignment;
			}
		}
	}

	[StructLayout(LayoutKind.Explicit, Size=24), UnsafeValueType, NativeCppClass]
	internal struct VariantUnion3
	{
		[FieldOffset(0)]
		private long alignment;

		[StructLayout(LayoutKind.Sequential, Size=24), NativeCppClass]
		internal struct VariantRecord3
		{
			private long alignment;

			[StructLayout(LayoutKind.Explicit, Size=16), NativeCppClass]
			internal struct VariantInnerUnion3
			{
				[FieldOffset(0)]
				private long alignment;
			}
		}
	}

	[StructLayout(LayoutKind.Explicit, Size=24), UnsafeValueType, NativeCppClass]
	internal struct VariantUnion4
	{
		[FieldOffset(0)]
		private long alignment;

		[StructLayout(LayoutKind.Sequential, Size=24), NativeCppClass]
		internal struct VariantRecord4
		{
			private long alignment;

			[StructLayout(LayoutKind.Explicit, Size=16), NativeCppClass]
			internal struct VariantInnerUnion4
			{
				[FieldOffset(0)]
				private long alignment;
			}
		}
	}

	[StructLayout(LayoutKind.Explicit, Size=24), NativeCppClass, UnsafeValueType]
	internal struct VariantUnion5
	{
		[FieldOffset(0)]
		private long alignment;

		[StructLayout(LayoutKind.Sequential, Size=24), NativeCppClass]
		internal struct VariantRecord5
		{
			private long alignment;

			[StructLayout(LayoutKind.Explicit, Size=16), NativeCppClass]
			internal struct VariantInnerUnion5
			{
				[FieldOffset(0)]
				private long alignment;
			}
		}
	}

	[StructLayout(LayoutKind.Explicit, Size=24), NativeCppClass, UnsafeValueType]
	internal struct VariantUnion6
	{
		[FieldOffset(0)]
		private long alignment;

		[StructLayout(LayoutKind.Sequential, Size=24), NativeCppClass]
		internal struct VariantRecord6
		{
			private long alignment;

			[StructLayout(LayoutKind.Explicit, Size=16), NativeCppClass]
			internal struct VariantInnerUnion6
			{
				[FieldOffset(0)]
				private long alignment;
			}
		}
	}

	[StructLayout(LayoutKind.Explicit, Size=24), NativeCppClass, UnsafeValueType]
	internal struct VariantUnion7
	{
		[FieldOffset(0)]
		private long alignment;

		[StructLayout(LayoutKind.Sequential, Size=24), NativeCppClass]
		internal struct VariantRecord7
		{
			private long alignment;

			[StructLayout(LayoutKind.Explicit, Size=16), NativeCppClass]
			internal struct VariantInnerUnion7
			{
				[FieldOffset(0)]
				private long alignment;
			}
		}
	}

	[StructLayout(LayoutKind.Explicit, Size=24), UnsafeValueType, NativeCppClass]
	internal struct VariantUnion8
	{
		[FieldOffset(0)]
		private long alignment;

		[StructLayout(LayoutKind.Sequential, Size=24), NativeCppClass]
		internal struct VariantRecord8
		{
			private long alignment;

			[StructLayout(LayoutKind.Explicit, Size=16), NativeCppClass]
			internal struct VariantInnerUnion8
			{
				[FieldOffset(0)]
				private long alignment;
			}
		}
	}

	[StructLayout(LayoutKind.Explicit, Size=24), UnsafeValueType, NativeCppClass]
	internal struct VariantUnion9
	{
		[FieldOffset(0)]
		private long alignment;

		[StructLayout(LayoutKind.Sequential, Size=24), NativeCppClass]
		internal struct VariantRecord9
		{
			private long alignment;

			[StructLayout(LayoutKind.Explicit, Size=16), NativeCppClass]
			internal struct VariantInnerUnion9
			{
				[FieldOffset(0)]
				private long alignment;
			}
		}
	}
}

/// <summary>
/// 16 bytes aligned to 8, two longs.
/// </summary>
[StructLayout(LayoutKind.Sequential, Size=16), NativeCppClass]
internal struct tagRAWINPUTDEVICE
{
	private long alignment;
}

/// <summary>
/// 16 bytes with int alignment, four ints.
/// </summary>
[StructLayout(LayoutKind.Sequential, Size=16), NativeCppClass, UnsafeValueType]
internal struct tagRECT
{
	private int alignment;
}

/// <summary>
/// 56 bytes with int alignment, 14 ints.
/// </summary>
[StructLayout(LayoutKind.Sequential, Size=56), NativeCppClass, UnsafeValueType]
internal struct tagTEXTMETRICA
{
	private int alignment;
}

/// <summary>
/// 60 bytes with int alignment, 15 ints; 60 is not a multiple of 8, which matches the int field.
/// </summary>
[StructLayout(LayoutKind.Sequential, Size=60), NativeCppClass, UnsafeValueType]
internal struct tagTEXTMETRICW
{
	private int alignment;
}
