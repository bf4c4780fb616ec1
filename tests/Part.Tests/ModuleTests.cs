using System;
using System.Reflection;
using System.Runtime.InteropServices;
using Xunit;

// Module1 keeps its state in statics: each test starts from a module that never loaded.
public unsafe class ModuleTests
{
	private const int E_INVALIDARG = -2147024809;
	private static string ran;

	public ModuleTests()
	{
		Module1.initialized = Module1.uninitialized = Module1.domainCount = 0;
		Module1.perProcessStarted = Module1.nativeStarted = Module1.perProcessTeardownNeeded = Module1.nativeStartupOwned = false;
		Module1.__native_startup_state = __enative_startup_state.__uninitialized;
		Module1.__exit_list_size = Module1.__exit_list_size_app_domain = 0;
		Module1.lockRefCount = 1;
		Module1.ReleaseLock();
		ran = "";
	}

	private static void First() => ran += "1";
	private static void Next() => ran += "2";

	[Theory]
	[InlineData(0, typeof(NxCloud.Dropbox.Dropbox))]
	[InlineData(1, typeof(NxCloud.GoogleDrive.GoogleDrive))]
	[InlineData(2, typeof(NxCloud.SkyDrive.SkyDrive))]
	[InlineData(3, typeof(NxCloud.Box.BoxDrive))]
	[InlineData(4, typeof(NxCloud.HiDrive.HiDrive))]
	[InlineData(9, null)]
	public void CreatesAStorageForEachServiceCode(int code, Type client)
	{
		void* storage = (void*)1;
		Assert.Equal(client == null ? E_INVALIDARG : 0, Module1.NxCloudStorageCreate((tagNX_CLOUDSTORAGE)code, &storage));
		Assert.Equal(client, storage == null ? null : Module1.GetCloudStorage(&((CNxStorageBase*)storage)->CloudStorage).GetType());
		Module1.NxCloudStorageCreate((tagNX_CLOUDSTORAGE)code, &storage);
		var resolvers = (Delegate)typeof(AppDomain).GetField("AssemblyResolve", BindingFlags.NonPublic | BindingFlags.Instance).GetValue(AppDomain.CurrentDomain);
		Assert.Single(resolvers.GetInvocationList(), d => d.Method.Name == "MyResolveEventHandler");
	}

	[Fact]
	public void WebDavStorageKeepsItsCodeAndOneClient()
	{
		void* storage;
		Assert.Equal(0, Module1.NxCloudStorageCreate(tagNX_CLOUDSTORAGE.NX_CS_WEBDAV_STRATO, &storage));
		CNxWebDav* webDav = (CNxWebDav*)storage;
		Assert.Equal(tagNX_CLOUDSTORAGE.NX_CS_WEBDAV_STRATO, webDav->eStorage);
		Assert.Same(Module1.GetCloudStorage(&webDav->Base.CloudStorage), Module1.ToWebDav(&webDav->WebDav));
	}

	[Fact]
	public void HandleSlotHoldsItsObjectFromAllocToFree()
	{
		DropboxHandle slot;
		Module1.AllocDropboxHandle(&slot);
		Assert.Null(Module1.GetDropbox(&slot));
		var dropbox = new NxCloud.Dropbox.Dropbox();
		Module1.SetDropbox(&slot, dropbox);
		Assert.Same(dropbox, Module1.ToDropbox(&slot));
		Module1.FreeDropboxHandle(&slot);
		Assert.Equal(0, slot.handle);
	}

	[Theory]
	[InlineData("abc", 4L, 0, "abc")]
	[InlineData("abcd", 4L, -2147024774, "abc")]
	[InlineData("abc", 0L, E_INVALIDARG, "x")]
	[InlineData("abc", 2147483648L, E_INVALIDARG, "")]
	public void StringCchCopyWCopiesWithinItsSize(string source, long size, int hr, string copied)
	{
		char* dest = stackalloc char[8];
		dest[0] = 'x';
		dest[1] = '\0';
		fixed (char* src = source)
		{
			Assert.Equal(hr, Module1.StringCchCopyW(dest, (ulong)size, src));
		}
		Assert.Equal(copied, new string(dest));
	}

	[Fact]
	public void ErrorsReachTheCallerAsExceptions()
	{
		Assert.Throws<OutOfMemoryException>(() => Module1.ThrowOutOfMemory());
		Assert.Equal(-2147467259, Assert.Throws<COMException>(() => Module1.ThrowHResult(-2147467259)).ErrorCode);
		Assert.Equal(-2147467261, Assert.Throws<COMException>(() => { ComPointer com = default; Module1.IsComPointerSet(1, &com); }).ErrorCode);
		ComPointer set = new ComPointer { pointer = 8 };
		Assert.True(Module1.IsComPointerSet(0, &set));
	}

	[Fact]
	public void LockLivesWhileReferenced()
	{
		Assert.True(Module1.AcquireLock());
		Assert.True(Module1.AcquireLock());
		Module1.ReleaseLock();
		Assert.True(Module1.TryEnterLock());
		Assert.True(Module1.TryExitLock());
		Module1.ReleaseLock();
		Assert.False(Module1.IsLockCreated());
		Assert.False(Module1.TryEnterLock());
	}

	[Fact]
	public void ExitListRunsLastFirstThenReleasesTheLock()
	{
		Assert.Equal(-1, Module1._atexit_m(&First));
		Assert.Equal(1, Module1._initatexit_m());
		Assert.Equal(1, Module1._initatexit_app_domain());
		Module1.RegisterExitCallback();
		Module1._atexit_m(&First);
		for (int n = 0; n < 40; n++)
		{
			Module1._atexit_m(&Next);
		}
		Module1._app_exit_callback();
		Module1._exit_callback();
		Assert.Equal(new string('2', 40) + "1", ran);
		Assert.False(Module1.IsLockCreated());
	}

	[Fact]
	public void LoadsThenUnloadsOnce()
	{
		CrtImplementationDetails.LanguageSupport support;
		Module1.ConstructLanguageSupport(&support);
		Module1.InitializeLanguageSupport(&support);
		Assert.False(Module1.NeedsInitialization());
		Module1._atexit_m(&First);
		Module1.DomainUnload(null, EventArgs.Empty);
		Module1.DomainUnload(null, EventArgs.Empty);
		Assert.Equal("1", ran);
		Assert.Equal(0, Module1.domainCount);
		Assert.True(Module1.NeedsInitialization());
		Assert.False(Module1.IsLockCreated());
		Module1.DestructLanguageSupport(&support);
	}

	[Fact]
	public void FailedStageNamesItselfInModuleLoadException()
	{
		CrtImplementationDetails.LanguageSupport support;
		CrtImplementationDetails.LanguageSupport* p = Module1.ConstructLanguageSupport(&support);
		Module1.__native_dllmain_reason = 1;
		var e = Assert.Throws<CrtImplementationDetails.ModuleLoadException>(() => Module1.InitializeLanguageSupport(p));
		Module1.__native_dllmain_reason = uint.MaxValue;
		Assert.Equal("The C++ module failed to load during native initialization.\n", e.Message);
		Assert.Equal(0, Module1.domainCount);
		Module1.DestructLanguageSupport(&support);
	}

	[Theory]
	[InlineData(false, false, 0, true)]
	[InlineData(true, false, 0, true)]
	[InlineData(true, true, 0, false)]
	[InlineData(true, false, 1, false)]
	public void NeedsInitializationUntilBothStartUpsRan(bool perProcess, bool native, int nativeState, bool needed)
	{
		Module1.perProcessStarted = perProcess;
		Module1.nativeStarted = native;
		Module1.__native_startup_state = (__enative_startup_state)nativeState;
		Assert.Equal(needed, Module1.NeedsInitialization());
	}

	[Theory]
	[InlineData(uint.MaxValue, true)]
	[InlineData(0u, false)]
	[InlineData(2u, true)]
	public void ManagedCodeIsUnsafeDuringLoaderAttachAndDetach(uint reason, bool safe)
	{
		Module1.__native_dllmain_reason = reason;
		Assert.Equal(safe, Module1.IsSafeForManagedCode());
		Module1.__native_dllmain_reason = uint.MaxValue;
	}

	[Fact]
	public void ResolvesAMethodTokenToItsEntryPoint()
	{
		var method = typeof(Module1).GetMethod(nameof(Module1.IsLockCreated), BindingFlags.Static | BindingFlags.NonPublic);
		Assert.Equal(method.MethodHandle.GetFunctionPointer(), (IntPtr)Module1.ResolveFunctionPointer((delegate*<void*>)method.MetadataToken));
	}
}
