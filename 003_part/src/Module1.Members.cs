using System;
using System.Runtime.InteropServices;

// The other part of Module1: the members that Module1.cs calls and doesn't hold.
internal unsafe partial class Module1
{
	internal static bool perProcessStarted;
	internal static bool nativeStarted;
	internal static bool perProcessTeardownNeeded;
	internal static bool nativeStartupOwned;
	internal static int domainCount;
	// The per-process exit list: begin and end (encoded) and its room. Like the per-domain list's,
	// their type is void*: Mono can't run code that names a pointer to a function pointer.
	internal static void* __onexitbegin_m;
	internal static void* __onexitend_m;
	internal static ulong __exit_list_size;
	internal static uint __native_dllmain_reason = uint.MaxValue;
	internal static __enative_startup_state __native_startup_state;

	// The native half raises its errors through this callback: out of memory, or a COM error with
	// its HRESULT.
	internal delegate void ThrowCallback(int hr);
	private static readonly ThrowCallback thrower = hr => throw (hr == -2147024882 ? new OutOfMemoryException() : (Exception)new COMException(null, hr));

	[DllImport("nativehalf")]
	private static extern void nativehalf_set_thrower(ThrowCallback t);

	static Module1()
	{
		nativehalf_set_thrower(thrower);
	}

	// Each storage is built in place: its slots are allocated and hold a new client of its service,
	// which the base's CloudStorage slot holds too.
	private static CNxStorageBase* ConstructStorageBase(CNxStorageBase* p, NxCloud.Base.ICloudStorage client)
	{
		SetCloudStorage(AllocCloudStorageHandle(&p->CloudStorage), client);
		return p;
	}

	internal static CNxDropbox* ConstructDropbox(CNxDropbox* p)
	{
		var client = new NxCloud.Dropbox.Dropbox();
		ConstructStorageBase(&p->Base, client);
		SetDropbox(AllocDropboxHandle(&p->Dropbox), client);
		return p;
	}

	internal static CNxGoogleDrive* ConstructGoogleDrive(CNxGoogleDrive* p)
	{
		var client = new NxCloud.GoogleDrive.GoogleDrive();
		ConstructStorageBase(&p->Base, client);
		SetGoogleDrive(AllocGoogleDriveHandle(&p->GoogleDrive), client);
		return p;
	}

	internal static CNxSkyDrive* ConstructSkyDrive(CNxSkyDrive* p)
	{
		var client = new NxCloud.SkyDrive.SkyDrive();
		ConstructStorageBase(&p->Base, client);
		SetSkyDrive(AllocSkyDriveHandle(&p->SkyDrive), client);
		return p;
	}

	internal static CNxBoxDrive* ConstructBoxDrive(CNxBoxDrive* p)
	{
		var client = new NxCloud.Box.BoxDrive();
		ConstructStorageBase(&p->Base, client);
		SetBoxDrive(AllocBoxDriveHandle(&p->BoxDrive), client);
		return p;
	}

	internal static CNxHiDrive* ConstructHiDrive(CNxHiDrive* p)
	{
		var client = new NxCloud.HiDrive.HiDrive();
		ConstructStorageBase(&p->Base, client);
		SetHiDrive(AllocHiDriveHandle(&p->HiDrive), client);
		return p;
	}

	internal static CNxWebDav* ConstructWebDav(CNxWebDav* p, tagNX_CLOUDSTORAGE eStorage)
	{
		var client = new NxCloud.WebDav.WebDav();
		ConstructStorageBase(&p->Base, client);
		SetWebDav(AllocWebDavHandle(&p->WebDav), client);
		p->eStorage = eStorage;
		return p;
	}

	// Copies at most cchDest - 1 characters (and no more than cchToCopy) and always terminates;
	// a source cut short gives STRSAFE_E_INSUFFICIENT_BUFFER.
	internal static int StringCopyWorkerW(char* pszDest, ulong cchDest, ulong* pcchNewDestLength, char* pszSrc, ulong cchToCopy)
	{
		int hr = 0;
		ulong copied = 0;
		while (copied < cchDest - 1 && copied < cchToCopy && pszSrc[copied] != '\0')
		{
			pszDest[copied] = pszSrc[copied];
			copied++;
		}
		if (copied == cchDest - 1 && copied < cchToCopy && pszSrc[copied] != '\0')
		{
			hr = -2147024774;
		}
		pszDest[copied] = '\0';
		if (pcchNewDestLength != null)
		{
			*pcchNewDestLength = copied;
		}
		return hr;
	}

	// Undoes a half-built object: runs its deleting destructor.
	internal static void ___CxxCallUnwindDelDtor(delegate*<void*, void> pDtor, void* pThis)
	{
		pDtor(pThis);
	}

	// The string's destructor step: a heap buffer is freed after its first newsize characters are
	// kept in the small buffer, which then holds the terminated string.
	internal static void TidyString(std.basic_string* p, bool built, ulong newsize)
	{
		if (built && p->_Myres >= 8)
		{
			char* heap = p->_Ptr;
			Buffer.MemoryCopy(heap, p->_Buf, 16, (long)newsize * 2);
			delete(heap);
		}
		p->_Myres = 7;
		p->_Mysize = newsize;
		p->_Buf[newsize] = '\0';
	}

	// Queues func on the per-process exit list under the module lock; a full list doubles its room.
	// Returns 0, or -1 when the list was never set up.
	internal static int _atexit_m(delegate*<void> func)
	{
		bool locked = TryEnterLock();
		try
		{
			if (__exit_list_size == 0)
			{
				return -1;
			}
			void** begin = (void**)DecodePointer(__onexitbegin_m);
			void** end = (void**)DecodePointer(__onexitend_m);
			ulong count = (ulong)(end - begin);
			if (count == __exit_list_size)
			{
				begin = (void**)Marshal.ReAllocHGlobal((IntPtr)begin, (IntPtr)(long)(__exit_list_size * 16)).ToPointer();
				end = begin + count;
				__exit_list_size *= 2;
				__onexitbegin_m = EncodePointer(begin);
			}
			*end = func;
			__onexitend_m = EncodePointer(end + 1);
			return 0;
		}
		finally
		{
			if (locked)
			{
				TryExitLock();
			}
		}
	}

	// Runs at managed exit: the native half's clean-up.
	internal static void RunNativeCleanup()
	{
		NativeCleanup();
	}

	// Run the per-process and the per-domain exit list.
	internal static void _exit_callback()
	{
		RunExitList(ref __onexitbegin_m, ref __onexitend_m, ref __exit_list_size);
	}

	internal static void _app_exit_callback()
	{
		RunExitList(ref __onexitbegin_app_domain, ref __onexitend_app_domain, ref __exit_list_size_app_domain);
	}

	// Runs a list set up by _initatexit_m or _initatexit_app_domain, last entry first, then frees it
	// and drops the lock reference its set-up took.
	private static void RunExitList(ref void* encodedBegin, ref void* encodedEnd, ref ulong size)
	{
		if (size == 0)
		{
			return;
		}
		void** begin = (void**)DecodePointer(encodedBegin);
		void** end = (void**)DecodePointer(encodedEnd);
		while (--end >= begin)
		{
			((delegate*<void>)*end)();
		}
		Marshal.FreeHGlobal((IntPtr)begin);
		encodedBegin = encodedEnd = null;
		size = 0;
		ReleaseLock();
	}

	// The lock object behind lockHandle: store, read and free it.
	internal static void AllocLockHandle(object value)
	{
		lockHandle = GCHandle.ToIntPtr(GCHandle.Alloc(value)).ToPointer();
	}

	internal static object GetLockObject()
	{
		ValueType handle = GetLockHandle();
		return handle == null ? null : ((GCHandle)handle).Target;
	}

	internal static void FreeLockHandle()
	{
		ValueType handle = GetLockHandle();
		if (handle != null)
		{
			((GCHandle)handle).Free();
			lockHandle = null;
		}
	}

	// This module has per-process start-up (its exit list) and native start-up (the native half).
	internal static bool HasPerProcessStartup()
	{
		return true;
	}

	internal static bool HasNativeStartup()
	{
		return true;
	}

	// Runs DefaultDomainCallback in the default domain, the one domain the module runs in here.
	internal static void CallInDefaultDomain()
	{
		DefaultDomainCallback(null);
	}

	// The start-up stages, each setting its message before its work.
	internal static void RunStartupStages(CrtImplementationDetails.LanguageSupport* p)
	{
		if (NeedsInitialization())
		{
			InitializeDefaultAppDomain(p);
			SetMessage((MessageHandle*)p, "The C++ module failed to load during native initialization.\n");
			if (!IsSafeForManagedCode())
			{
				throw new InvalidOperationException("Managed code can't start while the native loader attaches or detaches the module.");
			}
			nativeStarted = true;
			if (__native_startup_state == __enative_startup_state.__uninitialized)
			{
				__native_startup_state = __enative_startup_state.__initialized;
				nativeStartupOwned = true;
			}
			SetMessage((MessageHandle*)p, "The C++ module failed to load during process initialization.\n");
			_initatexit_m();
			RegisterExitCallback();
			perProcessStarted = true;
			perProcessTeardownNeeded = true;
		}
		SetMessage((MessageHandle*)p, "The C++ module failed to load during appdomain initialization.\n");
		_initatexit_app_domain();
		initialized = 1;
		InitializeUninitializer(p);
	}

	// The per-process teardown, run by the last domain to leave.
	internal static void UninitializePerProcess()
	{
		if (NeedsUninitialization())
		{
			UninitializeDefaultDomain(null);
		}
	}
}
