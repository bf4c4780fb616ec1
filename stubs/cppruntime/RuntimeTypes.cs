// Stand-ins for the C++ runtime's, ATL's, MFC's, std's and Windows' types that Module1 names:
// plain, with only what Module1 reads.
using System;
using System.Runtime.InteropServices;

namespace CrtImplementationDetails
{
	internal class Progress
	{
		internal enum State { NotStarted }
	}

	internal class ModuleLoadException : Exception
	{
		internal ModuleLoadException(string message) : base(message) { }
		internal ModuleLoadException(string message, Exception innerException) : base(message, innerException) { }
	}

	internal class ModuleLoadExceptionHandlerException : ModuleLoadException
	{
		internal ModuleLoadExceptionHandlerException(string message, Exception innerException, Exception nestedException) : base(message, innerException)
		{
		}
	}

	// Runs the module's unload handlers when the domain unloads or the process exits.
	internal class ModuleUninitializer
	{
		internal static readonly ModuleUninitializer _ModuleUninitializer = new ModuleUninitializer();

		internal void AddHandler(EventHandler handler)
		{
			AppDomain.CurrentDomain.DomainUnload += handler;
			AppDomain.CurrentDomain.ProcessExit += handler;
		}
	}

	// Starts with the handle of its message.
	internal struct LanguageSupport { internal MessageHandle message; }

	internal class ThisModule
	{
	}
}

internal enum __enative_startup_state { __uninitialized, __initialized }

namespace ATL
{
	internal struct CStringT { }
	internal struct CSimpleStringT { }
	internal struct CStringData { }
	internal struct IAtlStringMgr { }
	internal struct CAtlComModule { }
}

namespace std
{
	internal struct locale
	{
		internal struct id { }
	}

	// A wide string: a small buffer of 8 characters or a pointer to a heap buffer, its length and
	// its capacity.
	[StructLayout(LayoutKind.Explicit, Size = 32)]
	internal unsafe struct basic_string
	{
		[FieldOffset(0)] internal fixed char _Buf[8];
		[FieldOffset(0)] internal char* _Ptr;
		[FieldOffset(16)] internal ulong _Mysize;
		[FieldOffset(24)] internal ulong _Myres;
	}
}

internal struct CObject { }
internal struct CDumpContext { }
internal struct CArchive { }
internal struct AFX_MODULE_STATE { }
internal struct HDC__ { }
internal struct HWND__ { }
internal struct HINSTANCE__ { }
internal struct _s__ThrowInfo { }
internal struct _WIN32_FIND_DATAW { }
internal struct _RTL_CRITICAL_SECTION { }
internal struct _EXCEPTION_POINTERS { }
