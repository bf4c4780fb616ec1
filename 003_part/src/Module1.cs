/*
 * Connects native code to managed objects through opaque handle structs, each of which holds one
 * 64-bit GCHandle value at its start. For each object kind there is an Alloc, Set, Get or To, and
 * Free helper: Alloc creates a handle with a null target, Set points it at a managed object, Get
 * reads it back with a cast, and Free releases it, in that order. A factory builds a native
 * storage object of the requested kind after registering an assembly resolver, and it reports
 * failure as an int status code. The rest runs module start-up and teardown. A shared domain
 * counter and per-stage progress fields work with a reference-counted lock object that guards the
 * at-exit tables, and unload events drive the reverse steps. Native helpers are declared as extern
 * entry points.
 */
using System;
using System.Diagnostics;
using System.Runtime.CompilerServices;
using System.Runtime.ConstrainedExecution;
using System.Runtime.InteropServices;
using System.Security;
using System.Text.RegularExpressions;
using System.Threading;

internal unsafe partial class Module1
{
#pragma warning disable 649
	/// <summary>
	/// Progress of the vtable stage; ResetInitializedVtables returns it to NotStarted.
	/// FixedAddressValueType gives each such static one fixed address for the life of the domain,
	/// so native code can keep a pointer to it without it moving.
	/// </summary>
	[FixedAddressValueType]
	internal static CrtImplementationDetails.Progress.State initializedVtables;
	/// <summary>
	/// Cleared only by ResetIsDefaultDomain among the members shown.
	/// </summary>
	[FixedAddressValueType]
	internal static bool isDefaultDomain;
	/// <summary>
	/// Progress of the native start-up stage; ResetInitializedNative returns it to NotStarted.
	/// </summary>
	[FixedAddressValueType]
	internal static CrtImplementationDetails.Progress.State initializedNative;
	/// <summary>
	/// Progress of the per-process stage; ResetInitializedPerProcess returns it to NotStarted.
	/// </summary>
	[FixedAddressValueType]
	internal static CrtImplementationDetails.Progress.State initializedPerProcess;
	/// <summary>
	/// DomainUnload swaps this to 1 with Interlocked.Exchange and acts only if the old value was 0,
	/// so teardown runs at most once until ResetUninitialized clears it again.
	/// </summary>
	[FixedAddressValueType]
	internal static int uninitialized;
	/// <summary>
	/// DomainUnload does nothing while this is 0; ResetInitialized sets it back to 0.
	/// </summary>
	[FixedAddressValueType]
	internal static int initialized;
	/// <summary>
	/// Progress of the per-appdomain stage; ResetInitializedPerAppDomain returns it to NotStarted.
	/// </summary>
	[FixedAddressValueType]
	internal static CrtImplementationDetails.Progress.State initializedPerAppDomain;
	/// <summary>
	/// Capacity of the per-domain exit table in entries; _initatexit_app_domain sets it to 32 for a
	/// 256-byte block, that is 8 bytes per pointer entry.
	/// </summary>
	[FixedAddressValueType]
	internal static ulong __exit_list_size_app_domain;
	/// <summary>
	/// Start of the per-domain exit table, stored in EncodePointer form, so it must go through
	/// DecodePointer before it is used as an address.
	/// </summary>
	[FixedAddressValueType]
	internal static void* __onexitbegin_app_domain;
	/// <summary>
	/// End of the used part of the same table, also encoded; when it equals the begin value, the
	/// table is empty.
	/// </summary>
	[FixedAddressValueType]
	internal static void* __onexitend_app_domain;
	/// <summary>
	/// Count of AddLockReference calls not yet matched by RemoveLockReference; when it reaches
	/// zero, the lock handle is freed.
	/// </summary>
	[FixedAddressValueType]
	internal static int lockRefCount;
	/// <summary>
	/// Raw GCHandle value for the lock object, or null when no lock exists; GetLockHandle turns it
	/// back into a boxed GCHandle.
	/// </summary>
	[FixedAddressValueType]
	internal static void* lockHandle;

	/// <summary>
	/// DecodePointer and EncodePointer are Windows functions that mix a pointer with a per-process
	/// value. An encoded pointer is not a usable address until it is decoded in the same process.
	/// </summary>
	[DllImport("KERNEL32.dll", EntryPoint = "DecodePointer")]
	[SuppressUnmanagedCodeSecurity]
	[SecurityCritical]
	[ReliabilityContract(Consistency.WillNotCorruptState, Cer.Success)]
	public static extern void* DecodePointer(void* Ptr);

	/// <summary>
	/// Used by _initatexit_m and _initatexit_app_domain to store the start of each newly allocated
	/// exit table in encoded form.
	/// </summary>
	[DllImport("KERNEL32.dll", EntryPoint = "EncodePointer")]
	[SuppressUnmanagedCodeSecurity]
	[ReliabilityContract(Consistency.WillNotCorruptState, Cer.Success)]
	[SecurityCritical]
	public static extern void* EncodePointer(void* Ptr);
#pragma warning restore 649

	/// <summary>
	/// Every import from this library uses Cdecl, so the caller pops the arguments. SetLastError
	/// makes Marshal.GetLastWin32Error report the native error code right after the call.
	/// </summary>
	[DllImport("nativehalf", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	internal static extern ATL.CStringT* CStringAssign(ATL.CStringT* p0, char* p1);

	[DllImport("nativehalf", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	internal static extern ATL.IAtlStringMgr* AfxGetStringManager();

	[DllImport("nativehalf", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	internal static extern ATL.CSimpleStringT* SimpleStringConstruct(ATL.CSimpleStringT* p0, ATL.IAtlStringMgr* p1);

	[DllImport("nativehalf", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	internal static extern void SimpleStringDestruct(ATL.CSimpleStringT* p0);

	[DllImport("nativehalf", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	internal static extern void CStringDestruct(ATL.CStringT* p0);

	/// <summary>
	/// Overload chosen by pointer type: this one takes another CStringT*, the one above takes a
	/// wide char*, and a later one takes an sbyte* byte string.
	/// </summary>
	[DllImport("nativehalf", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	internal static extern ATL.CStringT* CStringAssign(ATL.CStringT* p0, ATL.CStringT* p1);

	[DllImport("nativehalf", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	internal static extern char* SimpleStringGetString(ATL.CSimpleStringT* p0);

	/// <summary>
	/// MarshalAs U1 reads the native result as a one-byte bool rather than the default four-byte
	/// Win32 BOOL.
	/// </summary>
	[DllImport("nativehalf", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	[return: MarshalAs(UnmanagedType.U1)]
	internal static extern bool SimpleStringIsEmpty(ATL.CSimpleStringT* p0);

	[DllImport("nativehalf", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	internal static extern void DeleteArray(void* p0);

	[DllImport("nativehalf", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	internal static extern void delete(void* A_0);

	[DllImport("nativehalf", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	internal static extern AFX_MODULE_STATE* AfxGetModuleState();

	/// <summary>
	/// Has no DllImport attribute; Unmanaged with PreserveSig marks a body that lives outside
	/// managed code and returns its native value as is.
	/// </summary>
	[MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
	[SuppressUnmanagedCodeSecurity]
	internal static extern HINSTANCE__* GetModuleInstance();

	/// <summary>
	/// Returns an int rather than a bool, so callers compare the value themselves.
	/// </summary>
	[DllImport("nativehalf", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	internal static extern int CStringCompare(ATL.CStringT* p0, char* p1);

	[DllImport("nativehalf", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	internal static extern int CStringFind(ATL.CStringT* p0, char* p1, int p2);

	[DllImport("nativehalf", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	internal static extern ATL.CStringT* CStringMid(ATL.CStringT* p0, ATL.CStringT* p1, int p2);

	[DllImport("nativehalf", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	internal static extern ATL.CStringT* CStringRight(ATL.CStringT* p0, ATL.CStringT* p1, int p2);

	/// <summary>
	/// Takes an unsigned 32-bit id and a 16-bit language value next to the module instance;
	/// AfxGetLangId returns the same 16-bit width.
	/// </summary>
	[DllImport("nativehalf", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	internal static extern int CStringLoadString(ATL.CStringT* p0, HINSTANCE__* p1, uint p2, ushort p3);

	[DllImport("nativehalf", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	internal static extern ATL.CStringT* CStringConstruct(ATL.CStringT* p0, char* p1, ATL.IAtlStringMgr* p2);

	/// <summary>
	/// The byte count is 64-bit unsigned, matching a 64-bit size_t.
	/// </summary>
	[DllImport("nativehalf", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	internal static extern void* NewArray(ulong p0);

	/// <summary>
	/// MarshalAs U2 brings the result back as one 16-bit UTF-16 code unit.
	/// </summary>
	[DllImport("nativehalf", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	[return: MarshalAs(UnmanagedType.U2)]
	internal static extern char SimpleStringGetAt(ATL.CSimpleStringT* p0, int p1);

	/// <summary>
	/// Called by IsComPointerSet with a fixed code when its comparand is not zero.
	/// </summary>
	[DllImport("nativehalf", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
	[SuppressUnmanagedCodeSecurity]
	internal static extern void _com_issue_error(int p0);

	[DllImport("nativehalf", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	internal static extern void SimpleStringReleaseBuffer(ATL.CSimpleStringT* p0, int p1);

	[DllImport("nativehalf", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	internal static extern int FindClose(void* A_0);

	/// <summary>
	/// Both pointers are passed raw; the find-data struct must be allocated by the caller.
	/// </summary>
	[DllImport("nativehalf", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	internal static extern void* FindFirstFileW(char* A_0, _WIN32_FIND_DATAW* A_1);

	[DllImport("nativehalf", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	internal static extern int PathIsUNCW(char* A_0);

	/// <summary>
	/// Overload with an explicit character count in addition to the source pointer and string
	/// manager.
	/// </summary>
	[DllImport("nativehalf", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	internal static extern ATL.CStringT* CStringConstruct(ATL.CStringT* p0, char* p1, int p2, ATL.IAtlStringMgr* p3);

	[DllImport("nativehalf", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	internal static extern int ReleaseDC(HWND__* A_0, HDC__* A_1);

	[DllImport("nativehalf", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	internal static extern int GetDeviceCaps(HDC__* A_0, int A_1);

	[DllImport("nativehalf", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	internal static extern HDC__* GetDC(HWND__* A_0);

	[DllImport("nativehalf", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	internal static extern int DeleteFileW(char* A_0);

	[DllImport("nativehalf", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	internal static extern int PathMatchSpecW(char* A_0, char* A_1);

	[DllImport("nativehalf", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	internal static extern int PathRemoveFileSpecW(char* A_0);

	[DllImport("nativehalf", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	internal static extern ATL.CStringData* CStringGetData(ATL.CStringT* p0);

	[DllImport("nativehalf", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	internal static extern ATL.CStringT* CStringConstruct(ATL.CStringT* p0, ATL.IAtlStringMgr* p1);

	[DllImport("nativehalf", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	internal static extern void SimpleStringTruncate(ATL.CSimpleStringT* p0, int p1);

	/// <summary>
	/// Both the limit and the result are 64-bit unsigned counts of wide characters.
	/// </summary>
	[DllImport("nativehalf", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	internal static extern ulong wcsnlen(char* A_0, ulong A_1);

	[DllImport("nativehalf", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	internal static extern ATL.CStringT* CStringAppend(ATL.CStringT* p0, char* p1);

	/// <summary>
	/// The char argument is sent as a 16-bit value, one wide character; the overload at 117 takes a
	/// pointer instead.
	/// </summary>
	[DllImport("nativehalf", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	internal static extern int CStringFind(ATL.CStringT* p0, [MarshalAs(UnmanagedType.U2)] char p1, int p2);

	/// <summary>
	/// Both characters are sent as 16-bit values.
	/// </summary>
	[DllImport("nativehalf", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	internal static extern int CStringReplace(ATL.CStringT* p0, [MarshalAs(UnmanagedType.U2)] char p1, [MarshalAs(UnmanagedType.U2)] char p2);

	[DllImport("nativehalf", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	internal static extern int InternetSetOptionW(void* A_0, uint A_1, void* A_2, uint A_3);

	[DllImport("nativehalf", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	internal static extern ATL.CStringT* CStringConstruct(ATL.CStringT* p0);

	[DllImport("nativehalf", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	internal static extern ushort AfxGetLangId();

	[DllImport("nativehalf", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	internal static extern void AfxThrowInvalidArgException();

	[DllImport("nativehalf", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	internal static extern void SimpleStringEmpty(ATL.CSimpleStringT* p0);

	[DllImport("nativehalf", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	internal static extern int SimpleStringGetLength(ATL.CSimpleStringT* p0);

	[DllImport("nativehalf", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	internal static extern char* SimpleStringGetBuffer(ATL.CSimpleStringT* p0);

	/// <summary>
	/// The int argument sets a length as it fetches the buffer pointer.
	/// </summary>
	[DllImport("nativehalf", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	internal static extern char* SimpleStringGetBufferSetLength(ATL.CSimpleStringT* p0, int p1);

	[DllImport("nativehalf", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	internal static extern ATL.CStringT* CStringConstruct(ATL.CStringT* p0, char* p1);

	[DllImport("nativehalf", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	internal static extern void AfxThrowMemoryException();

	[DllImport("nativehalf", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	internal static extern void AfxThrowOleException(int A_0);

	/// <summary>
	/// Sizes are 64-bit unsigned byte counts, the destination size first.
	/// </summary>
	[DllImport("nativehalf", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	internal static extern int memcpy_s(void* A_0, ulong A_1, void* A_2, ulong A_3);

	[DllImport("nativehalf", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	internal static extern ATL.CStringT* CStringConstruct(ATL.CStringT* p0, ATL.CStringT* p1);

	/// <summary>
	/// The @ prefix lets the C# keyword new serve as a method name; Allocate is a thin wrapper
	/// around it.
	/// </summary>
	[DllImport("nativehalf", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	internal static extern void* @new(ulong A_0);

	/// <summary>
	/// Byte-string overload of CStringAssign, taking sbyte* rather than char*.
	/// </summary>
	[DllImport("nativehalf", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	internal static extern ATL.CStringT* CStringAssign(ATL.CStringT* p0, sbyte* p1);

	/// <summary>
	/// Bound outside managed code like the other Unmanaged, PreserveSig declarations with no
	/// DllImport.
	/// </summary>
	[MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
	[SuppressUnmanagedCodeSecurity]
	internal static extern int InitializeCriticalSectionEx(_RTL_CRITICAL_SECTION* p0, uint p1, uint p2);

	[MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
	[SuppressUnmanagedCodeSecurity]
	internal static extern ATL.CAtlComModule* AtlComModuleConstruct(ATL.CAtlComModule* p0);

	[MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
	[SuppressUnmanagedCodeSecurity]
	internal static extern void AtlComModuleDestruct(ATL.CAtlComModule* p0);

	[MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
	[SuppressUnmanagedCodeSecurity]
	internal static extern void AtlComModuleTerm(ATL.CAtlComModule* p0);

	/// <summary>
	/// Builds a locale id in place at the given address with a 64-bit value, and returns that
	/// address.
	/// </summary>
	[DllImport("nativehalf", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	internal static extern std.locale.id* LocaleIdConstruct(std.locale.id* p0, ulong p1);

	[DllImport("nativehalf", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	internal static extern void* LocalFree(void* A_0);

	[DllImport("nativehalf", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	internal static extern int __CxxQueryExceptionSize();

	[DllImport("nativehalf", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	internal static extern int __CxxDetectRethrow(void* A_0);

	[DllImport("nativehalf", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	internal static extern void _CxxThrowException(void* A_0, _s__ThrowInfo* A_1);

	[DllImport("nativehalf", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	internal static extern void __CxxUnregisterExceptionObject(void* A_0, int A_1);

	[DllImport("nativehalf", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	internal static extern int __CxxExceptionFilter(void* A_0, void* A_1, int A_2, void* A_3);

	[DllImport("nativehalf", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	internal static extern int __CxxRegisterExceptionObject(void* A_0, void* A_1);

	[DllImport("nativehalf", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	internal static extern void free(void* A_0);

	/// <summary>
	/// Byte count is a 64-bit unsigned size.
	/// </summary>
	[DllImport("nativehalf", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	internal static extern void* memmove(void* A_0, void* A_1, ulong A_2);

	[DllImport("nativehalf", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	internal static extern void NativeStringRelease(sbyte* p0);

	[DllImport("nativehalf", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	internal static extern void NativeStringFree(sbyte* p0);

	[DllImport("nativehalf", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	internal static extern void NativeCleanup();

	[DllImport("nativehalf", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	internal static extern sbyte* GetErrorMessage(int p0);

	[DllImport("nativehalf", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	internal static extern sbyte* GetRuntimeErrorMessage(int p0);

	/// <summary>
	/// Bound outside managed code, without DllImport.
	/// </summary>
	[MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
	[SuppressUnmanagedCodeSecurity]
	internal static extern void* _getFiberPtrId();

	[DllImport("nativehalf", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	internal static extern void _amsg_exit(int A_0);

	[MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
	[SuppressUnmanagedCodeSecurity]
	internal static extern void __security_init_cookie();

	/// <summary>
	/// Takes a 32-bit unsigned millisecond-style count as a plain uint.
	/// </summary>
	[DllImport("nativehalf", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	internal static extern void Sleep(uint A_0);

	[DllImport("nativehalf", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	internal static extern void _cexit();

	[DllImport("nativehalf", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	internal static extern int __FrameUnwindFilter(_EXCEPTION_POINTERS* A_0);

	[DllImport("nativehalf", CallingConvention = CallingConvention.Cdecl, SetLastError = true)]
	[MethodImpl(MethodImplOptions.Unmanaged)]
	[SuppressUnmanagedCodeSecurity]
	internal static extern void terminate();

	/// <summary>
	/// The first eight bytes at p hold a GCHandle value written by AllocCloudStorageHandle.
	/// Changing Target swaps the managed object behind an existing handle, so the native slot keeps
	/// the same value.
	/// </summary>
	[SecurityCritical]
	[DebuggerStepThrough]
	internal static unsafe CloudStorageHandle* SetCloudStorage(CloudStorageHandle* p, NxCloud.Base.ICloudStorage t)
	{
		// Reading through long* takes exactly eight bytes, so the handle struct must begin with
		// that 64-bit field.
		System.IntPtr ptr = new System.IntPtr(*(long*)p);
		GCHandle handle = (GCHandle)ptr;
		handle.Target = t;
		return p;
	}

	[SecuritySafeCritical]
	internal static unsafe NxCloud.Base.ICloudStorage GetCloudStorage(CloudStorageHandle* p)
	{
		// Returns null while the target is still the null set at allocation. A target of another
		// type makes the cast throw InvalidCastException.
		System.IntPtr ptr = new System.IntPtr(*(long*)p);
		GCHandle handle = (GCHandle)ptr;
		return (NxCloud.Base.ICloudStorage)handle.Target;
	}

	[SecuritySafeCritical]
	internal static unsafe NxCloud.Authentication.OAuthWinformsPanel GetAuthPanel(AuthPanelHandle* p)
	{
		// Reads the slot the same way ToAuthPanel does.
		System.IntPtr ptr = new System.IntPtr(*(long*)p);
		GCHandle handle = (GCHandle)ptr;
		return (NxCloud.Authentication.OAuthWinformsPanel)handle.Target;
	}

	[SecuritySafeCritical]
	internal static unsafe NxAntiFreeze GetAntiFreeze(AntiFreezeHandle* p)
	{
		// Once the slot has been zeroed by FreeAntiFreezeHandle, converting the zero IntPtr back
		// to a GCHandle throws InvalidOperationException.
		System.IntPtr ptr = new System.IntPtr(*(long*)p);
		GCHandle handle = (GCHandle)ptr;
		return (NxAntiFreeze)handle.Target;
	}

	[DebuggerStepThrough]
	[SecuritySafeCritical]
	internal static unsafe BoxDriveHandle* AllocBoxDriveHandle(BoxDriveHandle* p)
	{
		// GCHandle.Alloc(null) makes a normal, strong handle with no target yet. Its IntPtr is
		// written into the slot, and it stays allocated until FreeBoxDriveHandle, so each Alloc
		// needs exactly one matching Free.
		System.IntPtr ptr = (System.IntPtr)GCHandle.Alloc(null);
		*(long*)p = (long)ptr.ToPointer();
		return p;
	}

	[SecurityCritical]
	[DebuggerStepThrough]
	internal static unsafe void FreeBoxDriveHandle(BoxDriveHandle* p)
	{
		// Frees the handle and then zeroes the slot. Later Get, Set or Free calls on this slot
		// would convert a zero IntPtr and throw instead of reaching a stale handle.
		System.IntPtr ptr = new System.IntPtr(*(long*)p);
		GCHandle handle = (GCHandle)ptr;
		handle.Free();
		*(long*)p = 0;
	}

	[DebuggerStepThrough]
	[SecurityCritical]
	internal static unsafe BoxDriveHandle* SetBoxDrive(BoxDriveHandle* p, NxCloud.Box.BoxDrive t)
	{
		// A strong handle keeps the assigned object reachable until the target is replaced or the
		// handle is freed.
		System.IntPtr ptr = new System.IntPtr(*(long*)p);
		GCHandle handle = (GCHandle)ptr;
		handle.Target = t;
		return p;
	}

	[SecuritySafeCritical]
	internal static unsafe NxCloud.Box.BoxDrive GetBoxDrive(BoxDriveHandle* p)
	{
		// Same read as ToBoxDrive.
		System.IntPtr ptr = new System.IntPtr(*(long*)p);
		GCHandle handle = (GCHandle)ptr;
		return (NxCloud.Box.BoxDrive)handle.Target;
	}

	[SecuritySafeCritical]
	internal static unsafe NxCloud.Box.BoxDrive ToBoxDrive(BoxDriveHandle* p)
	{
		// Same read as GetBoxDrive; both cast the target to the same type.
		System.IntPtr ptr = new System.IntPtr(*(long*)p);
		GCHandle handle = (GCHandle)ptr;
		return (NxCloud.Box.BoxDrive)handle.Target;
	}

	[DebuggerStepThrough]
	[SecurityCritical]
	internal static unsafe StorageDelegateHandle* SetStorageDelegate(StorageDelegateHandle* p, CNxStorageBase.delegate_proxy_type t)
	{
		// Holding the delegate in a strong handle keeps it from being collected while native code
		// may still call through it.
		System.IntPtr ptr = new System.IntPtr(*(long*)p);
		GCHandle handle = (GCHandle)ptr;
		handle.Target = t;
		return p;
	}

	[SecuritySafeCritical]
	internal static unsafe CNxStorageBase.delegate_proxy_type GetStorageDelegate(StorageDelegateHandle* p)
	{
		// Same read as ToStorageDelegate; a null target comes back as a null delegate.
		System.IntPtr ptr = new System.IntPtr(*(long*)p);
		GCHandle handle = (GCHandle)ptr;
		return (CNxStorageBase.delegate_proxy_type)handle.Target;
	}

	internal static unsafe void DumpObject(CObject* p, CDumpContext* dc)
	{
	}

	internal static unsafe void AssertValidObject(CObject* p)
	{
	}

	internal static unsafe void SerializeObject(CObject* p, CArchive* ar)
	{
	}

	/// <summary>
	/// Its void* signature lets NxCloudStorageCreate pass its address to ___CxxCallUnwindDelDtor to
	/// free a half-built object.
	/// </summary>
	internal static unsafe void DeletePointer(void* p)
	{
		delete(p);
	}

	[DebuggerStepThrough]
	[SecuritySafeCritical]
	internal static unsafe GoogleDriveHandle* AllocGoogleDriveHandle(GoogleDriveHandle* p)
	{
		// Same pattern as AllocBoxDriveHandle: a strong handle with a null target, written as a
		// 64-bit value at p.
		System.IntPtr ptr = (System.IntPtr)GCHandle.Alloc(null);
		*(long*)p = (long)ptr.ToPointer();
		return p;
	}

	[DebuggerStepThrough]
	[SecurityCritical]
	internal static unsafe void FreeGoogleDriveHandle(GoogleDriveHandle* p)
	{
		// Zeroing after Free means a second Free on this slot throws rather than releasing a
		// handle twice.
		System.IntPtr ptr = new System.IntPtr(*(long*)p);
		GCHandle handle = (GCHandle)ptr;
		handle.Free();
		*(long*)p = 0;
	}

	[DebuggerStepThrough]
	[SecurityCritical]
	internal static unsafe GoogleDriveHandle* SetGoogleDrive(GoogleDriveHandle* p, NxCloud.GoogleDrive.GoogleDrive t)
	{
		// Sets the target of the existing handle; AllocGoogleDriveHandle must have run first, or
		// the slot holds no handle.
		System.IntPtr ptr = new System.IntPtr(*(long*)p);
		GCHandle handle = (GCHandle)ptr;
		handle.Target = t;
		return p;
	}

	[SecuritySafeCritical]
	internal static unsafe NxCloud.GoogleDrive.GoogleDrive GetGoogleDrive(GoogleDriveHandle* p)
	{
		// Same read as ToGoogleDrive.
		System.IntPtr ptr = new System.IntPtr(*(long*)p);
		GCHandle handle = (GCHandle)ptr;
		return (NxCloud.GoogleDrive.GoogleDrive)handle.Target;
	}

	[SecuritySafeCritical]
	internal static unsafe NxCloud.GoogleDrive.GoogleDrive ToGoogleDrive(GoogleDriveHandle* p)
	{
		System.IntPtr ptr = new System.IntPtr(*(long*)p);
		GCHandle handle = (GCHandle)ptr;
		return (NxCloud.GoogleDrive.GoogleDrive)handle.Target;
	}

	[DebuggerStepThrough]
	[SecuritySafeCritical]
	internal static unsafe HiDriveHandle* AllocHiDriveHandle(HiDriveHandle* p)
	{
		// Same allocation pattern as the other Alloc helpers.
		System.IntPtr ptr = (System.IntPtr)GCHandle.Alloc(null);
		*(long*)p = (long)ptr.ToPointer();
		return p;
	}

	[SecurityCritical]
	[DebuggerStepThrough]
	internal static unsafe void FreeHiDriveHandle(HiDriveHandle* p)
	{
		// Releases the handle, then clears the slot so that it no longer names it.
		System.IntPtr ptr = new System.IntPtr(*(long*)p);
		GCHandle handle = (GCHandle)ptr;
		handle.Free();
		*(long*)p = 0;
	}

	[DebuggerStepThrough]
	[SecurityCritical]
	internal static unsafe HiDriveHandle* SetHiDrive(HiDriveHandle* p, NxCloud.HiDrive.HiDrive t)
	{
		// Requires a slot filled by AllocHiDriveHandle and not yet freed.
		System.IntPtr ptr = new System.IntPtr(*(long*)p);
		GCHandle handle = (GCHandle)ptr;
		handle.Target = t;
		return p;
	}

	[SecuritySafeCritical]
	internal static unsafe NxCloud.HiDrive.HiDrive GetHiDrive(HiDriveHandle* p)
	{
		// Same read as ToHiDrive.
		System.IntPtr ptr = new System.IntPtr(*(long*)p);
		GCHandle handle = (GCHandle)ptr;
		return (NxCloud.HiDrive.HiDrive)handle.Target;
	}

	[SecuritySafeCritical]
	internal static unsafe NxCloud.HiDrive.HiDrive ToHiDrive(HiDriveHandle* p)
	{
		System.IntPtr ptr = new System.IntPtr(*(long*)p);
		GCHandle handle = (GCHandle)ptr;
		return (NxCloud.HiDrive.HiDrive)handle.Target;
	}

	[SecuritySafeCritical]
	[DebuggerStepThrough]
	internal static unsafe SkyDriveHandle* AllocSkyDriveHandle(SkyDriveHandle* p)
	{
		// Same allocation pattern as the other Alloc helpers.
		System.IntPtr ptr = (System.IntPtr)GCHandle.Alloc(null);
		*(long*)p = (long)ptr.ToPointer();
		return p;
	}

	[DebuggerStepThrough]
	[SecurityCritical]
	internal static unsafe void FreeSkyDriveHandle(SkyDriveHandle* p)
	{
		// Releases the handle, then clears the slot.
		System.IntPtr ptr = new System.IntPtr(*(long*)p);
		GCHandle handle = (GCHandle)ptr;
		handle.Free();
		*(long*)p = 0;
	}

	[DebuggerStepThrough]
	[SecurityCritical]
	internal static unsafe SkyDriveHandle* SetSkyDrive(SkyDriveHandle* p, NxCloud.SkyDrive.SkyDrive t)
	{
		// Requires a slot filled by AllocSkyDriveHandle and not yet freed.
		System.IntPtr ptr = new System.IntPtr(*(long*)p);
		GCHandle handle = (GCHandle)ptr;
		handle.Target = t;
		return p;
	}

	[SecuritySafeCritical]
	internal static unsafe NxCloud.SkyDrive.SkyDrive GetSkyDrive(SkyDriveHandle* p)
	{
		// Same read as ToSkyDrive.
		System.IntPtr ptr = new System.IntPtr(*(long*)p);
		GCHandle handle = (GCHandle)ptr;
		return (NxCloud.SkyDrive.SkyDrive)handle.Target;
	}

	[SecuritySafeCritical]
	internal static unsafe NxCloud.SkyDrive.SkyDrive ToSkyDrive(SkyDriveHandle* p)
	{
		System.IntPtr ptr = new System.IntPtr(*(long*)p);
		GCHandle handle = (GCHandle)ptr;
		return (NxCloud.SkyDrive.SkyDrive)handle.Target;
	}

	internal static unsafe void OnEventHandled(CNxStorageBase* p, object pSender, ref bool fHandled)
	{
	}

	internal static unsafe void OnEvent(CNxStorageBase* p, object pSender)
	{
	}

	internal static unsafe void OnHttpRequestHandled(CNxStorageBase* p, object pSender, NxCloud.Base.HttpRequestContext pRequestContext, ref bool fHandled)
	{
	}

	internal static unsafe void OnHttpRequest(CNxStorageBase* p, object pSender, NxCloud.Base.HttpRequestContext pRequestContext)
	{
	}

	internal static unsafe void OnNavigating(CNxStorageBase* p, object pSender, string strUrl)
	{
	}

	internal static unsafe void OnNavigated(CNxStorageBase* p, object pSender, string strUrl)
	{
	}

	[DebuggerStepThrough]
	[SecuritySafeCritical]
	internal static unsafe CloudStorageHandle* AllocCloudStorageHandle(CloudStorageHandle* p)
	{
		// The handle starts with a null target, so GetCloudStorage returns null until
		// SetCloudStorage runs.
		System.IntPtr ptr = (System.IntPtr)GCHandle.Alloc(null);
		*(long*)p = (long)ptr.ToPointer();
		return p;
	}

	[DebuggerStepThrough]
	[SecurityCritical]
	internal static unsafe void FreeCloudStorageHandle(CloudStorageHandle* p)
	{
		// Releases the handle; the object that was its target no longer has this handle keeping it
		// reachable.
		System.IntPtr ptr = new System.IntPtr(*(long*)p);
		GCHandle handle = (GCHandle)ptr;
		handle.Free();
		*(long*)p = 0;
	}

	[SecuritySafeCritical]
	[DebuggerStepThrough]
	internal static unsafe AuthPanelHandle* AllocAuthPanelHandle(AuthPanelHandle* p)
	{
		// Same allocation pattern as the other Alloc helpers.
		System.IntPtr ptr = (System.IntPtr)GCHandle.Alloc(null);
		*(long*)p = (long)ptr.ToPointer();
		return p;
	}

	[SecurityCritical]
	[DebuggerStepThrough]
	internal static unsafe void FreeAuthPanelHandle(AuthPanelHandle* p)
	{
		// Releases the handle, then clears the slot.
		System.IntPtr ptr = new System.IntPtr(*(long*)p);
		GCHandle handle = (GCHandle)ptr;
		handle.Free();
		*(long*)p = 0;
	}

	[DebuggerStepThrough]
	[SecurityCritical]
	internal static unsafe AuthPanelHandle* SetAuthPanel(AuthPanelHandle* p, NxCloud.Authentication.OAuthWinformsPanel t)
	{
		// Requires a slot filled by AllocAuthPanelHandle and not yet freed.
		System.IntPtr ptr = new System.IntPtr(*(long*)p);
		GCHandle handle = (GCHandle)ptr;
		handle.Target = t;
		return p;
	}

	[SecuritySafeCritical]
	internal static unsafe NxCloud.Authentication.OAuthWinformsPanel ToAuthPanel(AuthPanelHandle* p)
	{
		System.IntPtr ptr = new System.IntPtr(*(long*)p);
		GCHandle handle = (GCHandle)ptr;
		return (NxCloud.Authentication.OAuthWinformsPanel)handle.Target;
	}

	[SecuritySafeCritical]
	[DebuggerStepThrough]
	internal static unsafe AntiFreezeHandle* AllocAntiFreezeHandle(AntiFreezeHandle* p)
	{
		// Same allocation pattern as the other Alloc helpers.
		System.IntPtr ptr = (System.IntPtr)GCHandle.Alloc(null);
		*(long*)p = (long)ptr.ToPointer();
		return p;
	}

	[SecurityCritical]
	[DebuggerStepThrough]
	internal static unsafe void FreeAntiFreezeHandle(AntiFreezeHandle* p)
	{
		// Releases the handle, then clears the slot.
		System.IntPtr ptr = new System.IntPtr(*(long*)p);
		GCHandle handle = (GCHandle)ptr;
		handle.Free();
		*(long*)p = 0;
	}

	[DebuggerStepThrough]
	[SecurityCritical]
	internal static unsafe AntiFreezeHandle* SetAntiFreeze(AntiFreezeHandle* p, NxAntiFreeze t)
	{
		// Requires a slot filled by AllocAntiFreezeHandle and not yet freed.
		System.IntPtr ptr = new System.IntPtr(*(long*)p);
		GCHandle handle = (GCHandle)ptr;
		handle.Target = t;
		return p;
	}

	[SecuritySafeCritical]
	[DebuggerStepThrough]
	internal static unsafe RegexHandle* AllocRegexHandle(RegexHandle* p)
	{
		// Keeps a Regex reachable for native code through the same strong-handle pattern.
		System.IntPtr ptr = (System.IntPtr)GCHandle.Alloc(null);
		*(long*)p = (long)ptr.ToPointer();
		return p;
	}

	[SecurityCritical]
	[DebuggerStepThrough]
	internal static unsafe void FreeRegexHandle(RegexHandle* p)
	{
		// Releases the handle, then clears the slot.
		System.IntPtr ptr = new System.IntPtr(*(long*)p);
		GCHandle handle = (GCHandle)ptr;
		handle.Free();
		*(long*)p = 0;
	}

	[DebuggerStepThrough]
	[SecurityCritical]
	internal static unsafe RegexHandle* SetRegex(RegexHandle* p, Regex t)
	{
		// Requires a slot filled by AllocRegexHandle and not yet freed.
		System.IntPtr ptr = new System.IntPtr(*(long*)p);
		GCHandle handle = (GCHandle)ptr;
		handle.Target = t;
		return p;
	}

	[SecuritySafeCritical]
	internal static unsafe Regex GetRegex(RegexHandle* p)
	{
		// Returns null until SetRegex has stored an instance.
		System.IntPtr ptr = new System.IntPtr(*(long*)p);
		GCHandle handle = (GCHandle)ptr;
		return (Regex)handle.Target;
	}

	[SecuritySafeCritical]
	[DebuggerStepThrough]
	internal static unsafe StorageDelegateHandle* AllocStorageDelegateHandle(StorageDelegateHandle* p)
	{
		// Same allocation pattern as the other Alloc helpers.
		System.IntPtr ptr = (System.IntPtr)GCHandle.Alloc(null);
		*(long*)p = (long)ptr.ToPointer();
		return p;
	}

	[DebuggerStepThrough]
	[SecurityCritical]
	internal static unsafe void FreeStorageDelegateHandle(StorageDelegateHandle* p)
	{
		// After this, the delegate is no longer held by the handle.
		System.IntPtr ptr = new System.IntPtr(*(long*)p);
		GCHandle handle = (GCHandle)ptr;
		handle.Free();
		*(long*)p = 0;
	}

	[SecuritySafeCritical]
	internal static unsafe CNxStorageBase.delegate_proxy_type ToStorageDelegate(StorageDelegateHandle* p)
	{
		// Same read as GetStorageDelegate.
		System.IntPtr ptr = new System.IntPtr(*(long*)p);
		GCHandle handle = (GCHandle)ptr;
		return (CNxStorageBase.delegate_proxy_type)handle.Target;
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal static unsafe bool IsComPointerSet(int comparand, ComPointer* p)
	{
		// A nonzero comparand is reported through _com_issue_error with a fixed code before the
		// pointer is tested.
		if (comparand != 0)
		{
			_com_issue_error(-2147467261);
		}
		// The ComPointer is read as one 64-bit value, so the result is true for any nonzero
		// pointer and false only for null.
		return *(long*)p != 0L;
	}

	internal static unsafe int StringCchCopyW(char* pszDest, ulong cchDest, char* pszSrc)
	{
		// The count is checked first; for example, cchDest 0 or 3,000,000,000 sets a failure code,
		// and 10 passes.
		int hr = 0;
		if (cchDest == 0uL || cchDest > int.MaxValue)
		{
			hr = -2147024809;
		}
		int result = hr;
		// The copy runs only for a count in range, with a length cap of int.MaxValue - 1 handed to
		// StringCopyWorkerW.
		if (hr >= 0)
		{
			result = StringCopyWorkerW(pszDest, cchDest, null, pszSrc, int.MaxValue - 1);
		}
		else if (cchDest > 0uL)
		{
			*pszDest = '\0';
		}
		// Either the range failure code or the worker's result; a non-negative value means the
		// count was accepted.
		return result;
	}

	internal static void ThrowOutOfMemory()
	{
		// ThrowHResult matches this same value and sends it to AfxThrowMemoryException instead of
		// AfxThrowOleException.
		ThrowHResult(-2147024882);
	}

	internal static unsafe void DestroyObject(CObject* p)
	{
	}

	internal static void ThrowHResult(int hr)
	{
		// Only the exact out-of-memory value from ThrowOutOfMemory takes this branch; every other
		// code goes to AfxThrowOleException with the code unchanged.
		if (hr == -2147024882)
		{
			AfxThrowMemoryException();
		}
		AfxThrowOleException(hr);
	}

	internal static unsafe int NxCloudStorageCreate(tagNX_CLOUDSTORAGE eStorage, void** hStorage)
	{
		// value stays 0 on success; it becomes the failure code for an unsupported kind, or the
		// exception's HResult.
		int value = 0;
		*(long*)hStorage = 0;
		// Remains null for the unsupported kinds, so *hStorage is set to null on that path too.
		CNxStorageBase* cNxStorageBase;
		try
		{
			// Takes the resolver off before adding it, so that it stays registered once.
			AppDomain.CurrentDomain.AssemblyResolve -= new ResolveEventHandler(AssemblyResolver.MyResolveEventHandler);
			AppDomain.CurrentDomain.AssemblyResolve += new ResolveEventHandler(AssemblyResolver.MyResolveEventHandler);
			cNxStorageBase = null;
			// Each supported case allocates 136 bytes with Allocate and constructs the object in
			// place, then casts the result to CNxStorageBase*.
			switch (eStorage)
			{
			case tagNX_CLOUDSTORAGE.NX_CS_DROPBOX:
				{
					// A null allocation skips the constructor and leaves the result null.
					CNxDropbox* pDropbox = (CNxDropbox*)Allocate(136uL);
					// Set only after the constructor returns; if it throws, the finally still sees
					// false and frees the raw block, so nothing leaks and no half-built object is
					// returned.
					bool constructed = false;
					try
					{
						// ConstructDropbox is called only on a non-null block.
						cNxStorageBase = (CNxStorageBase*)((pDropbox != null) ? ConstructDropbox(pDropbox) : null);
						constructed = true;
					}
					finally
					{
						if (!constructed)
						{
							// DeletePointer is passed by address so that the unwind helper can
							// free the memory while the exception is still on its way out.
							___CxxCallUnwindDelDtor(&DeletePointer, pDropbox);
						}
					}
					break;
				}
			case tagNX_CLOUDSTORAGE.NX_CS_GOOGLEDRIVE:
				{
					CNxGoogleDrive* pGoogleDrive = (CNxGoogleDrive*)Allocate(136uL);
					bool constructed = false;
					try
					{
						// Same allocate, construct, free-on-throw pattern as the case above.
						cNxStorageBase = (CNxStorageBase*)((pGoogleDrive != null) ? ConstructGoogleDrive(pGoogleDrive) : null);
						constructed = true;
					}
					finally
					{
						if (!constructed)
						{
							___CxxCallUnwindDelDtor(&DeletePointer, pGoogleDrive);
						}
					}
					break;
				}
			case tagNX_CLOUDSTORAGE.NX_CS_SKYDRIVE:
				{
					CNxSkyDrive* pSkyDrive = (CNxSkyDrive*)Allocate(136uL);
					bool constructed = false;
					try
					{
						// Same pattern; only the construct call differs.
						cNxStorageBase = (CNxStorageBase*)((pSkyDrive != null) ? ConstructSkyDrive(pSkyDrive) : null);
						constructed = true;
					}
					finally
					{
						if (!constructed)
						{
							___CxxCallUnwindDelDtor(&DeletePointer, pSkyDrive);
						}
					}
					break;
				}
			case tagNX_CLOUDSTORAGE.NX_CS_BOXDRIVE:
				{
					CNxBoxDrive* pBoxDrive = (CNxBoxDrive*)Allocate(136uL);
					bool constructed = false;
					try
					{
						// Same pattern; only the construct call differs.
						cNxStorageBase = (CNxStorageBase*)((pBoxDrive != null) ? ConstructBoxDrive(pBoxDrive) : null);
						constructed = true;
					}
					finally
					{
						if (!constructed)
						{
							___CxxCallUnwindDelDtor(&DeletePointer, pBoxDrive);
						}
					}
					break;
				}
			case tagNX_CLOUDSTORAGE.NX_CS_HIDRIVE:
				{
					CNxHiDrive* pHiDrive = (CNxHiDrive*)Allocate(136uL);
					bool constructed = false;
					try
					{
						// Same pattern; only the construct call differs.
						cNxStorageBase = (CNxStorageBase*)((pHiDrive != null) ? ConstructHiDrive(pHiDrive) : null);
						constructed = true;
					}
					finally
					{
						if (!constructed)
						{
							___CxxCallUnwindDelDtor(&DeletePointer, pHiDrive);
						}
					}
					break;
				}
			// The four WebDAV kinds share one object type; eStorage is passed to ConstructWebDav
			// so the built object can still tell them apart.
			case tagNX_CLOUDSTORAGE.NX_CS_WEBDAV:
			case tagNX_CLOUDSTORAGE.NX_CS_WEBDAV_OWNCLOUD:
			case tagNX_CLOUDSTORAGE.NX_CS_WEBDAV_STRATO:
			case tagNX_CLOUDSTORAGE.NX_CS_WEBDAV_GENERIC:
				{
					CNxWebDav* pWebDav = (CNxWebDav*)Allocate(136uL);
					bool constructed = false;
					try
					{
						// Only this constructor receives the storage kind.
						cNxStorageBase = (CNxStorageBase*)((pWebDav != null) ? ConstructWebDav(pWebDav, eStorage) : null);
						constructed = true;
					}
					finally
					{
						if (!constructed)
						{
							___CxxCallUnwindDelDtor(&DeletePointer, pWebDav);
						}
					}
					break;
				}
			// NX_CS_MEDIAFIRE and any value not listed fall here and return a failure code with no
			// allocation.
			case tagNX_CLOUDSTORAGE.NX_CS_MEDIAFIRE:
			default:
				value = -2147024809;
				break;
			}
			*hStorage = cNxStorageBase;
		}
		catch (Exception ex)
		{
			// An exception from the resolver registration or a constructor ends up here. The early
			// write of 0 at the top leaves *hStorage null unless the assignment after the switch
			// had already run.
			value = ex.HResult;
		}
		// 0 means a storage object was built, or that the allocation yielded null; callers must
		// still check *hStorage.
		return value;
	}

	internal static unsafe void* Allocate(ulong nSize)
	{
		// Allocation goes through the native @new import, so the block belongs to native memory
		// management and is freed with delete, not by the garbage collector.
		return @new(nSize);
	}

	[DebuggerStepThrough]
	[SecuritySafeCritical]
	internal static unsafe DropboxHandle* AllocDropboxHandle(DropboxHandle* p)
	{
		// Same allocation pattern as the other Alloc helpers.
		System.IntPtr ptr = (System.IntPtr)GCHandle.Alloc(null);
		*(long*)p = (long)ptr.ToPointer();
		return p;
	}

	[SecurityCritical]
	[DebuggerStepThrough]
	internal static unsafe void FreeDropboxHandle(DropboxHandle* p)
	{
		// Releases the handle, then clears the slot.
		System.IntPtr ptr = new System.IntPtr(*(long*)p);
		GCHandle handle = (GCHandle)ptr;
		handle.Free();
		*(long*)p = 0;
	}

	[DebuggerStepThrough]
	[SecurityCritical]
	internal static unsafe DropboxHandle* SetDropbox(DropboxHandle* p, NxCloud.Dropbox.Dropbox t)
	{
		// Requires a slot filled by AllocDropboxHandle and not yet freed.
		System.IntPtr ptr = new System.IntPtr(*(long*)p);
		GCHandle handle = (GCHandle)ptr;
		handle.Target = t;
		return p;
	}

	[SecuritySafeCritical]
	internal static unsafe NxCloud.Dropbox.Dropbox GetDropbox(DropboxHandle* p)
	{
		// Same read as ToDropbox.
		System.IntPtr ptr = new System.IntPtr(*(long*)p);
		GCHandle handle = (GCHandle)ptr;
		return (NxCloud.Dropbox.Dropbox)handle.Target;
	}

	[SecuritySafeCritical]
	internal static unsafe NxCloud.Dropbox.Dropbox ToDropbox(DropboxHandle* p)
	{
		System.IntPtr ptr = new System.IntPtr(*(long*)p);
		GCHandle handle = (GCHandle)ptr;
		return (NxCloud.Dropbox.Dropbox)handle.Target;
	}

	internal static unsafe void SetTokens(CNxWebDav* p, ATL.CStringT* strTokens)
	{
	}

	[DebuggerStepThrough]
	[SecuritySafeCritical]
	internal static unsafe WebDavHandle* AllocWebDavHandle(WebDavHandle* p)
	{
		// Same allocation pattern as the other Alloc helpers.
		System.IntPtr ptr = (System.IntPtr)GCHandle.Alloc(null);
		*(long*)p = (long)ptr.ToPointer();
		return p;
	}

	[DebuggerStepThrough]
	[SecurityCritical]
	internal static unsafe void FreeWebDavHandle(WebDavHandle* p)
	{
		// Releases the handle, then clears the slot.
		System.IntPtr ptr = new System.IntPtr(*(long*)p);
		GCHandle handle = (GCHandle)ptr;
		handle.Free();
		*(long*)p = 0;
	}

	[DebuggerStepThrough]
	[SecurityCritical]
	internal static unsafe WebDavHandle* SetWebDav(WebDavHandle* p, NxCloud.WebDav.WebDav t)
	{
		// Requires a slot filled by AllocWebDavHandle and not yet freed.
		System.IntPtr ptr = new System.IntPtr(*(long*)p);
		GCHandle handle = (GCHandle)ptr;
		handle.Target = t;
		return p;
	}

	[SecuritySafeCritical]
	internal static unsafe NxCloud.WebDav.WebDav GetWebDav(WebDavHandle* p)
	{
		// Same read as ToWebDav.
		System.IntPtr ptr = new System.IntPtr(*(long*)p);
		GCHandle handle = (GCHandle)ptr;
		return (NxCloud.WebDav.WebDav)handle.Target;
	}

	[SecuritySafeCritical]
	internal static unsafe NxCloud.WebDav.WebDav ToWebDav(WebDavHandle* p)
	{
		System.IntPtr ptr = new System.IntPtr(*(long*)p);
		GCHandle handle = (GCHandle)ptr;
		return (NxCloud.WebDav.WebDav)handle.Target;
	}

	internal static unsafe void delete(void* A_0, void* A_1)
	{
	}

	internal static unsafe void RegisterExitCallback()
	{
		// RunNativeCleanup is queued to run at managed exit.
		_atexit_m(&RunNativeCleanup);
	}

	internal static unsafe void DestroyString(std.basic_string* p)
	{
		// Passes true and a zero length to TidyString for the whole teardown.
		TidyString(p, true, 0uL);
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal static bool IsSafeForManagedCode()
	{
		// uint.MaxValue returns true straight away.
		if (__native_dllmain_reason == uint.MaxValue)
		{
			return true;
		}
		// The Windows DllMain reasons 0 (process detach) and 1 (process attach) give false; any
		// other recorded reason, such as 2, gives true.
		return __native_dllmain_reason != 1u && __native_dllmain_reason != 0u;
	}

	internal static void ThrowNestedModuleLoadException(Exception innerException, Exception nestedException)
	{
		// Carries both the first failure and the one raised while cleaning up after it, so neither
		// is lost.
		throw new CrtImplementationDetails.ModuleLoadExceptionHandlerException("A nested exception occurred after the primary exception that caused the C++ module to fail to load.\n", innerException, nestedException);
	}

	internal static void ThrowModuleLoadException(string errorMessage)
	{
		throw new CrtImplementationDetails.ModuleLoadException(errorMessage);
	}

	internal static void ThrowModuleLoadException(string errorMessage, Exception innerException)
	{
		throw new CrtImplementationDetails.ModuleLoadException(errorMessage, innerException);
	}

	internal static void RegisterUninitializer(EventHandler handler)
	{
		// The handler is kept by ModuleUninitializer; DomainUnload is registered this way by
		// InitializeUninitializer.
		CrtImplementationDetails.ModuleUninitializer._ModuleUninitializer.AddHandler(handler);
	}

	[SecuritySafeCritical]
	internal static unsafe int DefaultDomainCallback(void* cookie)
	{
		// The cookie is ignored and the result is always 0.
		GC.KeepAlive(int.MaxValue);
		return 0;
	}

	[SecuritySafeCritical]
	[return: MarshalAs(UnmanagedType.U1)]
	internal static bool NeedsInitialization()
	{
		// Initialization is needed when the first condition holds and perProcessStarted is clear, or
		// when the second holds, nativeStarted is clear and native start-up has not begun.
		return (HasPerProcessStartup() && !perProcessStarted) || (HasNativeStartup() && !nativeStarted && __native_startup_state == __enative_startup_state.__uninitialized);
	}

	[return: MarshalAs(UnmanagedType.U1)]
	internal static bool NeedsUninitialization()
	{
		// Reads a flag set elsewhere in the class; UninitializeDefaultDomain does not change it.
		return perProcessTeardownNeeded;
	}

	internal static void ResetInitialized()
	{
		// Lets DomainUnload act again only after initialization sets this flag once more.
		initialized = 0;
	}

	internal static void ResetUninitialized()
	{
		// Re-arms the once-only guard in DomainUnload.
		uninitialized = 0;
	}

	internal static void ResetIsDefaultDomain()
	{
		isDefaultDomain = false;
	}

	internal static void ResetInitializedVtables()
	{
		initializedVtables = CrtImplementationDetails.Progress.State.NotStarted;
	}

	internal static void ResetInitializedPerProcess()
	{
		initializedPerProcess = CrtImplementationDetails.Progress.State.NotStarted;
	}

	internal static void ResetInitializedPerAppDomain()
	{
		initializedPerAppDomain = CrtImplementationDetails.Progress.State.NotStarted;
	}

	internal static void ResetInitializedNative()
	{
		initializedNative = CrtImplementationDetails.Progress.State.NotStarted;
	}

	[SecurityCritical]
	internal static unsafe void InitializeDefaultAppDomain(CrtImplementationDetails.LanguageSupport* p)
	{
		// The message is stored before the call, so a failure inside CallInDefaultDomain is
		// reported with this text by InitializeLanguageSupport.
		SetMessage((MessageHandle*)p, "The C++ module failed to load while attempting to initialize the default appdomain.\n");
		CallInDefaultDomain();
	}

	[SecurityCritical]
	[DebuggerStepThrough]
	internal static unsafe void InitializeUninitializer(CrtImplementationDetails.LanguageSupport* p)
	{
		// Same message-first order, so a failed registration reports this text.
		SetMessage((MessageHandle*)p, "The C++ module failed to load during registration for the unload events.\n");
		RegisterUninitializer(new EventHandler(DomainUnload));
	}

	[SecurityCritical]
	internal static void UninitializeAppDomain()
	{
		// Runs the per-domain exit callbacks; DomainUnload and Cleanup call it before any
		// per-process teardown.
		_app_exit_callback();
	}

	[SecurityCritical]
	internal static unsafe int UninitializeDefaultDomain(void* cookie)
	{
		// Exit callbacks run before the flags are cleared, so they still see the module as
		// started.
		_exit_callback();
		perProcessStarted = false;
		// Native C runtime exit runs only when nativeStartupOwned is set, and that step puts the native
		// start-up state back to uninitialized so a later load can start again.
		if (nativeStartupOwned)
		{
			_cexit();
			__native_startup_state = __enative_startup_state.__uninitialized;
			nativeStartupOwned = false;
		}
		// Cleared last, after any native exit, whether or not nativeStartupOwned was set.
		nativeStarted = false;
		return 0;
	}

	[PrePrepareMethod]
	[ReliabilityContract(Consistency.WillNotCorruptState, Cer.Success)]
	[SecurityCritical]
	internal static void DomainUnload(object source, EventArgs arguments)
	{
		// Both guards matter: nothing runs if initialization never completed, and the exchange
		// stops a second unload event from decrementing domainCount again.
		if (initialized != 0 && Interlocked.Exchange(ref uninitialized, 1) == 0)
		{
			// The decrement happens before per-domain teardown, and only the domain that takes the
			// count to zero also runs per-process teardown. With two domains loaded, the first
			// unload gives 1 and the second gives 0.
			bool lastDomain = Interlocked.Decrement(ref domainCount) == 0;
			UninitializeAppDomain();
			if (lastDomain)
			{
				UninitializePerProcess();
			}
		}
	}

	[ReliabilityContract(Consistency.WillNotCorruptState, Cer.Success)]
	[DebuggerStepThrough]
	[SecurityCritical]
	internal static unsafe void Cleanup(CrtImplementationDetails.LanguageSupport* p, Exception innerException)
	{
		try
		{
			// Same order as DomainUnload but without its guard; InitializeLanguageSupport calls
			// this only after its own increment, which keeps the count balanced.
			bool lastDomain = Interlocked.Decrement(ref domainCount) == 0;
			UninitializeAppDomain();
			if (lastDomain)
			{
				UninitializePerProcess();
			}
		}
		catch (Exception ex)
		{
			// A failure during cleanup is wrapped together with the start-up failure instead of
			// replacing it.
			ThrowNestedModuleLoadException(innerException, ex);
		}
		catch
		{
			// Handles anything that the typed catch above does not, with no nested exception to
			// attach.
			ThrowNestedModuleLoadException(innerException, null);
		}
	}

	[SecurityCritical]
	internal static unsafe CrtImplementationDetails.LanguageSupport* ConstructLanguageSupport(CrtImplementationDetails.LanguageSupport* p)
	{
		// The language-support block starts with a message handle, which is why it can be cast to
		// MessageHandle* and used with SetMessage and GetMessage.
		AllocMessageHandle((MessageHandle*)p);
		// Returns the same pointer so that construction can be chained.
		return p;
	}

	[SecurityCritical]
	internal static unsafe void DestructLanguageSupport(CrtImplementationDetails.LanguageSupport* p)
	{
		// Frees the message handle made in ConstructLanguageSupport; the slot is zeroed after
		// this.
		FreeMessageHandle((MessageHandle*)p);
	}

	[SecurityCritical]
	[DebuggerStepThrough]
	[ReliabilityContract(Consistency.WillNotCorruptState, Cer.Success)]
	internal static unsafe void InitializeLanguageSupport(CrtImplementationDetails.LanguageSupport* p)
	{
		bool counted = false;
		RuntimeHelpers.PrepareConstrainedRegions();
		try
		{
			// Each start-up stage overwrites this message first, so the text read in the catch
			// names the last stage that began.
			SetMessage((MessageHandle*)p, "The C++ module failed to load.\n");
			RuntimeHelpers.PrepareConstrainedRegions();
			try
			{
			}
			finally
			{
				// The increment sits in the finally of a constrained region, so a thread abort
				// cannot separate it from setting counted; Cleanup then decrements only when this
				// increment really happened, keeping the counter balanced.
				Interlocked.Increment(ref domainCount);
				counted = true;
			}
			// Any failure in the start-up stages reaches the handlers below.
			RunStartupStages(p);
		}
		catch (Exception innerException)
		{
			// If the failure came before the increment, counted is false and no decrement is made,
			// so domainCount cannot go below its true value.
			if (counted)
			{
				Cleanup(p, innerException);
			}
			// The message is read after Cleanup, so it still holds the text of the stage that
			// failed.
			ThrowModuleLoadException(GetMessage((MessageHandle*)p), innerException);
		}
		catch
		{
			// Same rule for anything the typed handler does not take.
			if (counted)
			{
				Cleanup(p, null);
			}
			ThrowModuleLoadException(GetMessage((MessageHandle*)p), null);
		}
	}

	[DebuggerStepThrough]
	[SecuritySafeCritical]
	internal static unsafe MessageHandle* AllocMessageHandle(MessageHandle* p)
	{
		// The language-support block stores its message through this handle; SetMessage and
		// GetMessage work on it until FreeMessageHandle runs.
		System.IntPtr ptr = (System.IntPtr)GCHandle.Alloc(null);
		*(long*)p = (long)ptr.ToPointer();
		return p;
	}

	[SecurityCritical]
	[DebuggerStepThrough]
	internal static unsafe void FreeMessageHandle(MessageHandle* p)
	{
		// Releases the message handle, then clears the slot.
		System.IntPtr ptr = new System.IntPtr(*(long*)p);
		GCHandle handle = (GCHandle)ptr;
		handle.Free();
		*(long*)p = 0;
	}

	[DebuggerStepThrough]
	[SecurityCritical]
	internal static unsafe MessageHandle* SetMessage(MessageHandle* p, string t)
	{
		// Replaces the stored string in place; each start-up stage calls this before it runs.
		System.IntPtr ptr = new System.IntPtr(*(long*)p);
		GCHandle handle = (GCHandle)ptr;
		handle.Target = t;
		return p;
	}

	[SecuritySafeCritical]
	internal static unsafe string GetMessage(MessageHandle* p)
	{
		System.IntPtr ptr = new System.IntPtr(*(long*)p);
		GCHandle handle = (GCHandle)ptr;
		// Returns null if no message was ever set after allocation.
		return (string)handle.Target;
	}

	[SecurityCritical]
	[DebuggerStepThrough]
	internal static unsafe ValueType GetLockHandle()
	{
		// A null lockHandle means no lock exists, and the method returns null instead of a boxed
		// handle.
		if (lockHandle != null)
		{
			System.IntPtr ptr = new System.IntPtr(lockHandle);
			// FromIntPtr rebuilds the GCHandle from the stored raw value, and it is returned boxed
			// as a ValueType.
			return (ValueType)GCHandle.FromIntPtr(ptr);
		}
		return null;
	}

	[DebuggerStepThrough]
	[SecurityCritical]
	internal static unsafe void SetLockObject(object value)
	{
		// The stored handle is cleared before AllocLockHandle stores the new value, so nothing is left
		// pointing at the previous lock.
		lockHandle = null;
		AllocLockHandle(value);
	}

	[SecuritySafeCritical]
	[DebuggerStepThrough]
	[return: MarshalAs(UnmanagedType.U1)]
	internal static bool IsLockCreated()
	{
		// A lock exists exactly when GetLockObject returns a non-null object.
		return GetLockObject() != null;
	}

	[SecurityCritical]
	[DebuggerStepThrough]
	internal static void AddLockReference()
	{
		if (!IsLockCreated())
		{
			// The first reference creates the lock object and sets the count to 0, so the
			// increment below leaves it at 1.
			SetLockObject(new object());
			lockRefCount = 0;
		}
		// Each call adds one; for example, three calls in a row give 3.
		lockRefCount = lockRefCount + 1;
	}

	[SecurityCritical]
	[DebuggerStepThrough]
	internal static void RemoveLockReference()
	{
		// Every RemoveLockReference must be paired with an earlier AddLockReference; when the
		// count drops to zero the lock is released through FreeLockHandle.
		lockRefCount = lockRefCount - 1;
		// Freed only on the exact step down to zero; with a count of 3, the third
		// RemoveLockReference frees it.
		if (lockRefCount == 0)
		{
			FreeLockHandle();
		}
	}

	[DebuggerStepThrough]
	[SecurityCritical]
	internal static void EnterLock()
	{
		// Both Monitor calls lock the object returned by GetLockObject, so that object must stay the same
		// from enter to exit.
		Monitor.Enter(GetLockObject());
	}

	[SecurityCritical]
	[DebuggerStepThrough]
	internal static void ExitLock()
	{
		// Must be called by the thread that entered, on the same object EnterLock used, or
		// Monitor.Exit throws.
		Monitor.Exit(GetLockObject());
	}

	[SecurityCritical]
	[DebuggerStepThrough]
	[return: MarshalAs(UnmanagedType.U1)]
	internal static bool TryEnterLock()
	{
		bool result = false;
		// With no lock object, nothing is entered and false is returned, so the caller must not
		// call TryExitLock or ExitLock then.
		if (IsLockCreated())
		{
			EnterLock();
			result = true;
		}
		return result;
	}

	[SecurityCritical]
	[DebuggerStepThrough]
	[return: MarshalAs(UnmanagedType.U1)]
	internal static bool TryExitLock()
	{
		bool result = false;
		// Exits only when a lock object exists; returns false otherwise.
		if (IsLockCreated())
		{
			ExitLock();
			result = true;
		}
		return result;
	}

	[SecurityCritical]
	[DebuggerStepThrough]
	[return: MarshalAs(UnmanagedType.U1)]
	internal static bool AcquireLock()
	{
		// Adds a reference, creating the lock on first use; the result reports whether a lock
		// object now exists.
		AddLockReference();
		return IsLockCreated();
	}

	[DebuggerStepThrough]
	[SecurityCritical]
	internal static void ReleaseLock()
	{
		// Each successful AcquireLock must be paired with one ReleaseLock to keep lockRefCount
		// balanced.
		RemoveLockReference();
	}

	[DebuggerStepThrough]
	[SecurityCritical]
	internal static unsafe int _initatexit_m()
	{
		int result = 0;
		// The table is set up only when the lock is acquired; otherwise the method returns 0 and
		// nothing is allocated.
		if (AcquireLock())
		{
			// Unmanaged block of 256 bytes, enough for the 32 eight-byte entries recorded below.
			System.IntPtr source = Marshal.AllocHGlobal(256);
			// The start is stored encoded, so readers must decode it before use.
			__onexitbegin_m = EncodePointer(source.ToPointer());
			// End equal to begin marks an empty table before any callback is added.
			__onexitend_m = __onexitbegin_m;
			__exit_list_size = 32uL;
			// 1 reports that the table was created.
			result = 1;
		}
		return result;
	}

	[SecurityCritical]
	[DebuggerStepThrough]
	internal static unsafe int _initatexit_app_domain()
	{
		// Same set-up as _initatexit_m, but for the per-domain table.
		if (AcquireLock())
		{
			System.IntPtr source = Marshal.AllocHGlobal(256);
			__onexitbegin_app_domain = EncodePointer(source.ToPointer());
			__onexitend_app_domain = __onexitbegin_app_domain;
			__exit_list_size_app_domain = 32uL;
		}
		// Returns 1 even when the lock could not be acquired and no table was created.
		return 1;
	}

	[DebuggerStepThrough]
	internal static ModuleHandle GetThisModuleHandle()
	{
		// ThisModule is used only to find this assembly's module; its members are not used.
		return typeof(CrtImplementationDetails.ThisModule).Module.ModuleHandle;
	}

	[SecurityCritical]
	[DebuggerStepThrough]
	internal static unsafe delegate*<void*> ResolveFunctionPointer(delegate*<void*> methodToken)
	{
		// The method token is looked up in this assembly's own module.
		ModuleHandle moduleHandle = GetThisModuleHandle();
		// The pointer value is never called; its low 32 bits are read as a metadata method token
		// and resolved to a runtime method.
		RuntimeMethodHandle runtimeMethodHandle = moduleHandle.ResolveMethodHandle((int)(void*)methodToken);
		System.IntPtr functionPointer = runtimeMethodHandle.GetFunctionPointer();
		// GetFunctionPointer gives the resolved method's callable entry point, returned with the
		// same function-pointer type as the input.
		return (delegate*<void*>)functionPointer.ToPointer();
	}
}
